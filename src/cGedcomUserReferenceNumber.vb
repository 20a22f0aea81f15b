' Writes a user reference number as a REFN line at the given level, with a TYPE line one level
' below it. It then adds whatever the cGEDObject base Print produces.
Imports System.Text

Public Class cGedcomUserReferenceNumber
    Inherits cGEDObject

    Public Property ID() As String = ""
    Public Property Type() As String = ""

    Public Sub New(ByVal pLevel As Integer, ByVal pID As String, Optional ByVal pType As String = "")
        _level = pLevel
        ID = pID
        Type = pType
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        sb.Append(_printLabelValue(_level, "REFN", ID))
        sb.Append(_printLabelValue(_level + 1, "TYPE", Type))

        sb.Append(MyBase.Print())

        Return sb

    End Function

End Class
