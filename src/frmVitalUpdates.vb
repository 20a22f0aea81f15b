''' <summary>
''' Asks whether a person's birth, marriage or death date is to be overwritten by the date of the
''' document being saved (CSyncExport.AskVitalOverride). The caller sets lblMessage and the two
''' button captions; btnChange answers Yes (use the document's date), btnKeep No (keep the date).
''' </summary>
Public Class frmVitalUpdates

End Class
