' Writes GEDCOM links from an individual to a family: FAMS where the person is a spouse, FAMC
' where they are a child. Each writes its tagged line, then appends the output of the inherited
' note base.
Imports System.Text

Public Class cGedcomSpouseToFamilyLink
    Inherits cGedcomObject_Note

    Public Property FamilyID() As String = ""

    Public Sub New(ByVal pfamilyid As Object)
        FamilyID = pfamilyid
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        ' With FamilyID " 12 " the value becomes @F12@, because the ID is trimmed and then wrapped
        ' with the F prefix.
        sb.Append(_printLabelValue(_level, "FAMS", "@" & "F" & FamilyID.Trim & "@"))

        sb.Append(MyBase.Print())

        Return sb

    End Function

End Class


Public Class cGedcomChildToFamilyLink
    Inherits cGedcomObject_Note

    Public Property FamilyID() As String = ""

    Public Sub New(ByVal pfamilyid As Object)
        FamilyID = pfamilyid
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        sb.Append(_printLabelValue(_level, "FAMC", "@" & "F" & FamilyID.Trim & "@"))

        sb.Append(MyBase.Print())

        Return sb

    End Function

End Class
