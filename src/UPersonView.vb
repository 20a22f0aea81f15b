' A user control that shows one person's record in text boxes and hands an edited copy back to its
' host through events. Fill loads a record and remembers its three sort dates, while Clear empties
' the boxes and sets those dates to "00000000". Every button except Cancel builds a record through
' PersonGet and raises the matching event with it. PersonGet compares newly computed sort dates
' with the remembered ones to report whether any date changed.
Option Strict On
Public Class UPersonView

    Public Event ClickOK(ByVal Person As CBLPeople.Person)
    Public Event ClickCancel()
    Public Event ClickDelete(ByVal Person As CBLPeople.Person)
    Public Event ClickFind(ByVal Person As CBLPeople.Person)
    Public Event ClickReport(ByVal Person As CBLPeople.Person)
    ''' <summary>
    ''' Sort keys of the last loaded record, which PersonGet compares against to detect date edits.
    ''' </summary>
    Private sortbdate As String
    Private sortmdate As String
    Private sortddate As String

    Public Sub Clear()
        txtPersonID.Text = ""
        txtAltID.Text = ""
        txtSurname.Text = ""
        txtGiven.Text = ""
        txtPrefix.Text = ""
        txtSuffix.Text = ""
        txtBirth.Text = ""
        txtDeath.Text = ""
        txtMarriage.Text = ""
        txtMarriedNames.Text = ""
        txtRemarks.Text = ""
        sortbdate = "00000000"
        sortmdate = "00000000"
        sortddate = "00000000"
    End Sub

    Public Sub Fill(ByVal Person As CBLPeople.Person)
        Dim ppsn As New CBLPeople()

        txtPersonID.Text = Person.PersonID
        txtAltID.Text = Person.AlternatePersonID
        txtSurname.Text = Person.Surname
        ' The given name is shown without titles because prefix and suffix have their own boxes,
        ' and PersonGet adds them back before returning.
        txtGiven.Text = ppsn.GivenNameSansTitles(Person)
        txtPrefix.Text = Person.Prefix
        txtSuffix.Text = Person.Suffix
        txtBirth.Text = Person.BirthYear
        txtDeath.Text = Person.DeathYear
        txtMarriage.Text = Person.MarriageYear
        txtMarriedNames.Text = Person.MarriedNames
        txtRemarks.Text = Person.Remarks
        sortbdate = Person.SortBirth
        sortmdate = Person.SortMarriage
        sortddate = Person.SortDeath
    End Sub

    ''' <summary>
    ''' bChange is only ever set to True here and never reset, so the caller must start it as False.
    ''' It turns True when any of the birth, death or marriage sort dates differs from the loaded
    ''' one. For example, after Clear with the birth box left empty, newdate is "00000000", which
    ''' matches sortbdate, so no change is flagged.
    ''' </summary>
    Public Function PersonGet(ByRef bChange As Boolean) As CBLPeople.Person
        Dim Person As New CBLPeople()
        Dim pers As CBLPeople.Person

        Dim newdate As String
        pers.PersonID = txtPersonID.Text
        pers.AlternatePersonID = txtAltID.Text
        pers.Surname = txtSurname.Text
        pers.Given = txtGiven.Text
        pers.Prefix = txtPrefix.Text
        pers.Suffix = txtSuffix.Text
        pers.BirthYear = txtBirth.Text
        ' IIf evaluates both branches, so getSortDate runs even for an empty box, and its result
        ' is then replaced by "00000000".
        newdate = CType(IIf(txtBirth.Text = String.Empty, "00000000", getSortDate(pers.BirthYear)), String)
        If newdate <> sortbdate Then bChange = True
        pers.SortBirth = newdate
        pers.DeathYear = txtDeath.Text
        newdate = CType(IIf(txtDeath.Text = String.Empty, "00000000", getSortDate(pers.DeathYear)), String)
        If newdate <> sortddate Then bChange = True
        pers.SortDeath = newdate
        pers.MarriageYear = txtMarriage.Text
        newdate = CType(IIf(txtMarriage.Text = String.Empty, "00000000", getSortDate(pers.MarriageYear)), String)
        If newdate <> sortmdate Then bChange = True
        pers.SortMarriage = newdate
        pers.MarriedNames = txtMarriedNames.Text
        pers.Remarks = txtRemarks.Text
        pers.UpdatedBy = gstrUserName
        ' Now.Date keeps only the date part, so the stamp carries no time of day.
        pers.UpdateDate = Now.Date

        ' To store in database, add titles as was in CBLPeople.PeopleFind
        pers.Given = Person.GivenNameAddTitles(pers.Given, pers.Prefix, pers.Suffix)
        PersonGet = pers
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The change flag goes into a throwaway field, since the event handlers receive only the
        ' record.
        RaiseEvent ClickDelete(PersonGet(mbChangeValueDummy))
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RaiseEvent ClickOK(PersonGet(mbChangeValueDummy))
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        RaiseEvent ClickFind(PersonGet(mbChangeValueDummy))
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent ClickCancel()
    End Sub

    Private Sub butReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReport.Click
        RaiseEvent ClickReport(PersonGet(mbChangeValueDummy))
    End Sub

    Private Sub UPersonView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MaxLength limits only what the user types, so text set by Fill is not cut to these
        ' lengths.
        txtAltID.MaxLength = 50
        txtBirth.MaxLength = 75
        txtDeath.MaxLength = 75
        txtGiven.MaxLength = 100
        txtPrefix.MaxLength = 100
        txtSuffix.MaxLength = 100
        txtMarriage.MaxLength = 75
        txtMarriedNames.MaxLength = 255
        txtPersonID.MaxLength = 50
        txtRemarks.MaxLength = 65535
        txtSurname.MaxLength = 100
    End Sub

    ''' <summary>
    ''' The ByRef target shared by all button handlers. It is never reset or read.
    ''' </summary>
    Private mbChangeValueDummy As Boolean
End Class
