' Shows one person's entry from an 1860 US census document as a modal editing dialog and writes it
' back through CBLCensus. ShowModal must run first: it calls AddHandlerToComboEditBox with True,
' clears and sets up the controls with dictionary lists, loads the record by ID, and can overlay
' field values from a second record. FormDataGet reads the edits back into that record. Both the
' Exit button and the unsaved-data prompt on closing call it before CensusUpdate. The Closing
' handler keeps the dialog open when a name is required but absent, and otherwise calls
' AddHandlerToComboEditBox with False.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class frm1860Detail

#Region " Form Level Variables "

    ''' <summary>
    ''' When True, saving is skipped and an OK close is refused while both surname and given name
    ''' are blank. It is set through RequireName before ShowModal.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Cleared after loading, on exit and on cancel. The Closing handler offers to save only when
    ''' this is True at close.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded by ID in ShowModal. FormDataGet overwrites its fields from the
    ''' controls, so after a save DetailData returns the edited values.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Replaced in ShowModal by the calling form; CType throws InvalidCastException if that form is
    ''' not a frmUSCensus.
    ''' </summary>
    Private mclsForm As New frmUSCensus

#End Region 'Form Level Variables

#Region " Managed Layer "

#Region " Manage Data in Combo Box "
    ''' <summary>
    ''' Dictionary lists bound to the given, surname and occupation combos by ControlsInit, reloaded
    ''' each time ShowModal runs.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet

#End Region 'Manage Data in Combo Box

#End Region 'Managed Layer

#Region " Properties "

    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

#End Region 'Properties

#Region " Form Functions and Sub Routines "

    ''' <summary>
    ''' ID is narrowed with CInt, so a value beyond Integer range throws OverflowException. A
    ''' CopyDataID of -1 means no copy. Any other value shows that record's fields on a cleared
    ''' form, while saving still writes into the record loaded by ID.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = CType(Form, frmUSCensus)
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' The combo lists must be bound before FormDataFill sets SelectedValue, or the stored ids
        ' could not select items.
        ControlsInit()

        Dim clsCensus As New CBLCensus

        mudtUSCensusDetail = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1860Census, CInt(ID), 15), CBLCensus.USCensusDetails)
        FormDataFill(mudtUSCensusDetail)

        If CopyDataID <> -1 Then
            ' Clearing after the fill discards the ID record's values on screen. Fields that
            ' FormDataFillCopy does not set stay empty.
            MCommon.FormDataClear(Me)
            Dim udtUSDetail As CBLCensus.USCensusDetails = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1860Census, CopyDataID, 15), CBLCensus.USCensusDetails)

            FormDataFillCopy(udtUSDetail)
        End If

        ' Reset after all filling, so the Closing handler does not prompt unless the flag is set
        ' again while the dialog is open.
        mblnValueChange = False

        ' Blocks until the dialog closes.
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' Setup max text allowed in each text box
        txtPersonalEstate.MaxLength = 10
        txtRealEstate.MaxLength = 10
        txtColor.MaxLength = 50
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtPage.MaxLength = 100
        txtDay.MaxLength = 10
        txtStatus.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboOccupation.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        ' Get dictionary data
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        ' Initialize all combo boxes on the form
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' The given-name combo displays the AlternateGiven column while its value is GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.MonthComboFill(cboMonth)
    End Sub

    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        ' House Keeping Area - no database field to map back to this control(s)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1860"

        ' Fill controls
        '   property value ------------ USCensusDetail value -------- type conversion if needed
        txtLine.Text = USCensusDetail.Line.Trim
        txtDw.Text = USCensusDetail.Dw
        txtFam.Text = USCensusDetail.Fam
        txtAge.Text = USCensusDetail.Age
        txtSex.Text = USCensusDetail.Sex
        txtColor.Text = USCensusDetail.Color
        txtRealEstate.Text = USCensusDetail.RealEstate
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        chkMarried.Checked = USCensusDetail.Married
        chkSchool.Checked = USCensusDetail.School
        chkRead.Checked = USCensusDetail.ReadWrite
        txtStatus.Text = USCensusDetail.Status
        txtPersonalEstate.Text = USCensusDetail.PersonalEstate
        txtRemarks.Text = USCensusDetail.Remarks

        ' fill combo values
        '   property value ------ ID -------------------------------- Surname
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub

    ''' <summary>
    ''' Copies only part of a record: line, age, sex, both estate values and the given name are left
    ''' as cleared, while page, dwelling, family, color, birthplace, status, remarks, surname,
    ''' occupation and month are carried over.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        ' House Keeping Area - no database field to map back to this control(s)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1860"

        ' copy all controls
        '   property value ------------ USCensusDetail value -------- type conversion if needed
        txtDw.Text = USCensusDetail.Dw
        txtFam.Text = USCensusDetail.Fam
        txtColor.Text = USCensusDetail.Color
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        chkMarried.Checked = USCensusDetail.Married
        chkSchool.Checked = USCensusDetail.School
        chkRead.Checked = USCensusDetail.ReadWrite
        txtStatus.Text = USCensusDetail.Status
        txtRemarks.Text = USCensusDetail.Remarks

        ' copy combo values
        '   property value ------ ID -------------------------------- Surname
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)

        ' The month list is filled again before selecting; ControlsInit has already filled it
        ' once.
        MCommon.MonthComboFill(cboMonth)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub

#End Region 'Form Functions and Sub Routines

#Region " Button, LinkLable Functions, Menu and ToolBar Actions "
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUSCensusDetail = FormDataGet()

            Dim clsCensus As New CBLCensus
            Dim intCensusID As Integer

            ' When the guard skips the save, nothing is written, but the next steps still mark the
            ' result OK.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intCensusID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1860Census, mudtUSCensusDetail)

            mblnValueChange = False
            ' Setting DialogResult on a modal form starts closing, so the Closing handler runs
            ' next with OK and the flag already cleared, skipping the save prompt.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' The message names the failing method from ex.TargetSite. The dialog is then closed
            ' as cancelled, so no OK result reaches the Closing check.
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                   & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
                   & "Description: " & ex.Message _
                   , MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes every control into mudtUSCensusDetail and returns it. Both save paths call this just
    ''' before CensusUpdate.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        '   USCensusDetail value ------------ Form value(s) if needed
        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Dw = txtDw.Text
        mudtUSCensusDetail.Fam = txtFam.Text
        mudtUSCensusDetail.Age = txtAge.Text
        mudtUSCensusDetail.Sex = txtSex.Text
        mudtUSCensusDetail.Color = txtColor.Text
        mudtUSCensusDetail.RealEstate = txtRealEstate.Text
        mudtUSCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtUSCensusDetail.Married = chkMarried.Checked
        mudtUSCensusDetail.School = chkSchool.Checked
        mudtUSCensusDetail.ReadWrite = chkRead.Checked
        mudtUSCensusDetail.Status = txtStatus.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.PersonalEstate = txtPersonalEstate.Text
        '   USCensusDetail value ------------ Form value(s)

        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        ' The typed name text is stored alongside the ids, so a name with id 0 still keeps its
        ' text.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        mudtUSCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtUSCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))

        ' Only a form with data gets today's date and the current user as its update stamp; an
        ' empty one gets GetDefDate and a blank user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUSCensusDetail.UpdatedBy = ""
        End If


        Return mudtUSCensusDetail
    End Function

    ''' <summary>
    ''' Calling Close on a modal form sets DialogResult to Cancel. The Closing handler therefore
    ''' skips both the save prompt and the required-name check.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs after btnExit_Click, which saves only when a required name is present; a close
    ''' cancelled here keeps the dialog open.
    ''' </summary>
    Private Sub frm1860Detail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            ' Yes saves with the same name guard as btnExit_Click and marks the result OK; No lets
            ' the close go ahead without saving.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf _
                              & "Would you like to save data?" _
                              , MsgBoxStyle.YesNo, "Attention!" _
                              ) = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = FormDataGet()

                    Dim clsCensus As New CBLCensus
                    Dim intCensusID As Integer

                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intCensusID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1860Census, mudtUSCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            ' With an OK result and both names blank under RequireName, the close is cancelled.
            ' And evaluates all four operands, not stopping at the first False.
            If Me.DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If Not e.Cancel Then
                ' Only a close that goes through calls AddHandlerToComboEditBox with False, the
                ' counterpart of the True call in ShowModal. A cancelled close leaves it as set.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                   & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
                   & "Description: " & ex.Message _
                   , MsgBoxStyle.Critical, "Error")
            ' Any error keeps the dialog open, so the entered values are not lost.
            e.Cancel = True
        End Try
    End Sub

#End Region 'Button, LinkLable Functions, Menu and ToolBar Actions

End Class
