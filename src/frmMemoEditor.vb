''' <summary>
''' A form class with no code of its own in this file.
''' </summary>
Public Class frmMemoEditor


End Class
