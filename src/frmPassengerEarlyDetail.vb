' Lets the user edit one passenger record in a modal dialog and save it. ShowModal binds the combo
' boxes to dictionary data, loads the record by ID and fills the controls. When a copy ID is
' given, it clears the form and shows place, country, surname, page and cabin taken from that
' second record. On Exit, FormDataGet copies the controls back into mudtPFLDocument and
' DataFromFormSaved writes it through CBLDoc. The closing handler then enforces the name rule and
' removes the combo edit handlers that ShowModal added; DetailData returns the held record
' afterwards.
Imports System.ComponentModel
Public Class frmPassengerEarlyDetail
    ''' <summary>
    ''' When True, both Exit and closing refuse to finish while the surname and given name are both
    ''' blank after trimming.
    ''' </summary>
    Dim mbRequireName As Boolean = False

    Const MODULE_NAME As String = "frmPassengerEarlyDetail"

    ''' <summary>
    ''' Cleared before the dialog opens, after a successful save and on Cancel; if it is True at
    ''' closing, the user is asked about unsaved data.
    ''' </summary>
    Public mblnValueChange As Boolean

    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    Private mclsForm As New frmDocument
    Private mclsDict As New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

    Public mdsCountry As DataSet
    Public mdsGiven As DataSet
    Public mdsOccupation As DataSet
    Public mdsSurname As DataSet
    Public mdsPlace As DataSet


    ''' <summary>
    ''' The record loaded by ShowModal and overwritten by FormDataGet, so after the dialog closes it
    ''' holds whatever values were last gathered from the form.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' Combos must be bound by ControlsInit before FormDataFill assigns SelectedValue. A CopyDataID
    ''' of -1 means no copy. With any other value the form is cleared and only the copied fields are
    ''' shown, while the record being edited is still the one for iID.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = iForm

        ' Removed in the closing handler, but only when the close goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        Dim lclsDB As New CBLDoc


        mudtPFLDocument = lclsDB.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)

        FormDataFill(mudtPFLDocument)

        If CopyDataID <> -1 Then
            Dim udtCopy As CBLDoc.PeopleFileLinkDocument

            MCommon.FormDataClear(Me)
            udtCopy = lclsDB.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtCopy)
        End If

        mblnValueChange = False
        ShowDialog()

    End Sub

    ''' <summary>
    ''' Each combo is bound with its ID column as the value and its name column as the display text.
    ''' The given-name combo displays AlternateGiven.
    ''' </summary>
    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        txtAge.MaxLength = 20
        txtM.MaxLength = 50
        txtBaggage.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtDied.MaxLength = 50
        txtSex.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 100
        txtCabin.MaxLength = 50

        cboPlace.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        txtRemarks.MaxLength = 65535

    End Sub


    ''' <summary>
    ''' IIf evaluates both branches. An ID equal to its type's default gives SelectedValue Nothing,
    ''' which leaves the combo with no item selected.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        'Set Values
        '-------------------------------------------------------------
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboOccupation.SelectedValue = IIf(iPFLDocument.OccupationID = Nothing, Nothing, iPFLDocument.OccupationID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtM.Text = iPFLDocument.M
        txtBaggage.Text = iPFLDocument.Baggage
        txtRemarks.Text = iPFLDocument.Remarks
        txtDied.Text = iPFLDocument.Died
        txtSex.Text = iPFLDocument.Sex
        txtAge.Text = iPFLDocument.Age
        ' Trimming removes the padding that FormDataGet adds with PaddedStr, so the box shows only
        ' the typed value.
        txtLine.Text = iPFLDocument.Line.Trim
        txtPage.Text = iPFLDocument.Page.Trim
        txtCabin.Text = iPFLDocument.Cabin

    End Sub

    ''' <summary>
    ''' Given name, occupation, age and the other fields are not copied, so they stay as
    ''' FormDataClear left them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)


        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtPage.Text = iPFLDocument.Page.Trim
        txtCabin.Text = iPFLDocument.Cabin


    End Sub


    ''' <summary>
    ''' A combo whose text is empty stores Nothing as its ID even if an item was selected before.
    ''' Surname and GivenName take the displayed text, so a typed name is kept even when it matches
    ''' no dictionary entry.
    ''' </summary>
    Private Sub FormDataGet()

        mudtPFLDocument.PlaceID = IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue)
        mudtPFLDocument.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.OccupationID = IIf(cboOccupation.Text.Length = 0, Nothing, cboOccupation.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text

        mudtPFLDocument.M = txtM.Text
        mudtPFLDocument.Baggage = txtBaggage.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        mudtPFLDocument.Died = txtDied.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Age = txtAge.Text
        ' Line and Page are stored through PaddedStr with a width of 5, and FormDataFill trims
        ' them again when loading.
        mudtPFLDocument.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtPFLDocument.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Cabin = txtCabin.Text

        ' The current date and user are stamped only when IsFormDataFilled reports that the form
        ' holds data. Otherwise GetDefDate's value and an empty user name are stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = MCommon.GetDefDate()
            mudtPFLDocument.UpdatedBy = String.Empty
        End If


    End Sub

    ''' <summary>
    ''' Setting DialogResult to None keeps the dialog open after the name warning. Otherwise the
    ''' save runs, and the result becomes OK unless DataFromFormSaved set Cancel. Finally closes the
    ''' form in either case, which runs the closing handler.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If

        Try

            DataFromFormSaved()

            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception

            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        Finally
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Answering Yes to the unsaved-data prompt cancels the close and keeps the form open;
    ''' answering No lets it close.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If

            ' Repeats the Exit check for an OK result, so the dialog cannot close as OK without a
            ' name.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' A cancelled close keeps the combo handlers attached, so a form that stays open still
            ' has them.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag first stops the closing handler from prompting. Nothing is written to the
    ''' record or the database.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False

        Me.Close()

    End Sub

    ''' <summary>
    ''' Gathers the form into mudtPFLDocument, then writes it as a dtPassengerListEarly document.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Dim lclsDoc As CBLDoc
        Dim Value As Integer

        Try

            lclsDoc = New CBLDoc

            FormDataGet()

            Value = lclsDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtPassengerListEarly, mudtPFLDocument)

            ' Reached only when the update did not throw.
            mblnValueChange = False

        Catch ex As Exception

            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Tells btnExit_Click not to set OK, so the caller sees Cancel after a failed save.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

End Class
