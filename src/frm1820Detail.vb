' Shows one 1820 US census detail record in a modal dialog, lets the user edit it, and writes it
' back through CBLCensus. ShowModal is the entry point. It wires the combo edit handlers, resets
' the controls and binds the name combos to dictionary data, loads the record, fills the controls,
' and optionally overlays values from a second record before showing the dialog. btnExit_Click and
' the Closing handler both gather the controls through FormDataGet into the shared
' mudtUSCensusDetail and then save it. Both skip the save when RequireName is set and both names
' are blank. Closing also offers to save when mblnValueChange is true, and it refuses an OK close
' that has no name.
#Region " Namespaces "

Imports Infralution.Controls.VirtualTree
Imports System.Drawing
Imports System.Windows.Forms

#End Region 'Namespaces

Public Class frm1820Detail
#Region " Form ReDesign "

    ''' <summary>
    ''' Holds the loaded record until FormDataGet runs, and after that the values it gathered, so a
    ''' caller reading it after ShowModal returns sees the edited data.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Must be set before ShowModal, because ShowDialog blocks. When it is True, a record with
    ''' blank surname and given name is not saved and an OK close is cancelled.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

#End Region 'Form ReDesign

#Region " Private Members "
    ' the DataSet for the entire form
    Private dsCensus As New DataSet

    Private mbRequireName As Boolean = False
    'A flag to let exit know if we have changes
    Public mblnValueChange As Boolean
    ' defines data to be manipulated in form controls
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails ' CENSUS DETAIL DATA for one Person

    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmUSCensus


    Private daCensus1 As OleDb.OleDbDataAdapter
    Public mdsGiven As DataSet = New DataSet
    Public mdsSurname As DataSet = New DataSet
#End Region 'Private Members

#Region " Form Code "
    ''' <summary>
    ''' The order matters: handlers first, then the control reset and combo binding, then the fills
    ''' that set combo SelectedValue against the bound lists. CopyDataID of -1 means no copy.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        'Get form
        mclsForm = Form
        ' sure cboSurname and cboGiven columns contain only displayed characters.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' initialize controls
        ControlsInit()

        'Declare a censusBusinessLayer object
        Dim censusBLObject As New CBLCensus

        ' fill form with data from mudtUSCensusDetail
        mudtUSCensusDetail = censusBLObject.USCensusGet(CBLDoc.DocTypeEnum.dtUS1820Census, ID, 15)
        ' Fills the controls from the record identified by ID.
        FormDataFill(mudtUSCensusDetail)

        ' In copy mode the controls are cleared again and refilled from the other record, while
        ' mudtUSCensusDetail still holds the ID record, so a save writes the copied values under
        ' ID. FormDataFillCopy leaves Line and the given name blank.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim udtUSCensusDetailToCopyFrom As CBLCensus.USCensusDetails
            udtUSCensusDetailToCopyFrom = censusBLObject.USCensusGet(CBLDoc.DocTypeEnum.dtUS1820Census, CopyDataID, 15)
            FormDataFillCopy(udtUSCensusDetailToCopyFrom)
        End If

        ' Reset after every fill so that only later edits can trigger the save prompt on close.
        mblnValueChange = False

        ' Blocks until the form closes; DetailData is meaningful only after this returns.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps input lengths, loads the given and surname dictionaries and binds them
    ''' to their combos, then fills the month list.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' Every count box, plus page, line and day, is capped at 10 characters.
        Me.txtFreeColoredFemales_Over45.MaxLength = 10
        Me.txtFreeColoredMales_Over45.MaxLength = 10
        Me.txtFreeColoredFemales_2645.MaxLength = 10
        Me.txtFreeColoredMales_2645.MaxLength = 10
        Me.txtFreeColoredFemales_1426.MaxLength = 10
        Me.txtFreeColoredMales_1426.MaxLength = 10
        Me.txtFreeColoredFemales_Under14.MaxLength = 10
        Me.txtFreeColoredMales_Under14.MaxLength = 10
        Me.txtFemaleSlaves_Over45.MaxLength = 10
        Me.txtMaleSlaves_Over45.MaxLength = 10
        Me.txtFemaleSlaves_2645.MaxLength = 10
        Me.txtMaleSlaves_2645.MaxLength = 10
        Me.txtFemaleSlaves_1426.MaxLength = 10
        Me.txtMaleSlaves_1426.MaxLength = 10
        Me.txtAllOther.MaxLength = 10
        Me.txtFemaleSlaves_Under14.MaxLength = 10
        Me.txtMaleSlaves_Under14.MaxLength = 10
        Me.txtManufactures.MaxLength = 10
        Me.txtCommerce.MaxLength = 10
        Me.txtAgriculture.MaxLength = 10
        Me.txtForeignersNotNaturalized.MaxLength = 10
        Me.txtFreeWhiteMales_Over45.MaxLength = 10
        Me.txtFreeWhiteFemales_Over45.MaxLength = 10
        Me.txtFreeWhiteMales_2645.MaxLength = 10
        Me.txtFreeWhiteFemales_2645.MaxLength = 10
        Me.txtFreeWhiteMales_1626.MaxLength = 10
        Me.txtFreeWhiteFemales_1626.MaxLength = 10
        Me.txtFreeWhiteMales_1618.MaxLength = 10
        Me.txtFreeWhiteFemales_1016.MaxLength = 10
        Me.txtFreeWhiteMales_1016.MaxLength = 10
        Me.txtFreeWhiteFemales_Under10.MaxLength = 10
        Me.txtFreeWhiteMales_Under10.MaxLength = 10
        Me.txtPage.MaxLength = 10
        Me.txtLine.MaxLength = 10
        Me.txtDay.MaxLength = 10
        ' UShort.MaxValue allows remarks of up to 65535 characters.
        Me.txtRemarks.MaxLength = UShort.MaxValue
        Me.cboSurname.TextBox.MaxLength = 100
        Me.cboGiven.TextBox.MaxLength = 100
        '0.4.037 surname max length = 100, given max length = 100

        'get records to dictionary
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        ' Both dictionary DataSets are kept in public fields as well as bound to the combos.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        ' attached the data to the combo boxes
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The ID columns are the value members, so SelectedValue holds the IDs that FormDataFill
        ' sets and FormDataGet reads. The given combo displays AlternateGiven.
        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        'Fill Months Combo
        MCommon.MonthComboFill(Me.cboMonth)


    End Sub

    ''' <summary>
    ''' Page and Line are trimmed because FormDataGet passes them through PaddedStr with width 5,
    ''' and the stored form would otherwise come back with its padding.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtLine.Text = USCensusDetail.Line.Trim
        ' The year label is fixed; FormDataGet writes it back into Year, so each saved record
        ' carries "1820".
        Me.lblDate.Text = "1820"

        txtForeignersNotNaturalized.Text = USCensusDetail.ForeignersNotNaturalized
        txtAgriculture.Text = USCensusDetail.Agriculture
        txtCommerce.Text = USCensusDetail.Commerce
        txtManufactures.Text = USCensusDetail.Manufactures

        txtFreeWhiteMales_Under10.Text = USCensusDetail.FreeWhiteMales_Under10
        txtFreeWhiteMales_1016.Text = USCensusDetail.FreeWhiteMales_1016
        txtFreeWhiteMales_1618.Text = USCensusDetail.FreeWhiteMales_1618
        txtFreeWhiteMales_1626.Text = USCensusDetail.FreeWhiteMales_1626
        txtFreeWhiteMales_2645.Text = USCensusDetail.FreeWhiteMales_2645
        txtFreeWhiteMales_Over45.Text = USCensusDetail.FreeWhiteMales_Over45

        txtFreeWhiteFemales_Under10.Text = USCensusDetail.FreeWhiteFemales_Under10
        txtFreeWhiteFemales_1016.Text = USCensusDetail.FreeWhiteFemales_1016
        txtFreeWhiteFemales_1626.Text = USCensusDetail.FreeWhiteFemales_1626
        txtFreeWhiteFemales_2645.Text = USCensusDetail.FreeWhiteFemales_2645
        txtFreeWhiteFemales_Over45.Text = USCensusDetail.FreeWhiteFemales_Over45

        txtMaleSlaves_Under14.Text = USCensusDetail.MaleSlaves_Under14
        txtMaleSlaves_1426.Text = USCensusDetail.MaleSlaves_1426
        txtMaleSlaves_2645.Text = USCensusDetail.MaleSlaves_2645
        txtMaleSlaves_Over45.Text = USCensusDetail.MaleSlaves_Over45

        txtFemaleSlaves_Under14.Text = USCensusDetail.FemaleSlaves_Under14
        txtFemaleSlaves_1426.Text = USCensusDetail.FemaleSlaves_1426
        txtFemaleSlaves_2645.Text = USCensusDetail.FemaleSlaves_2645
        txtFemaleSlaves_Over45.Text = USCensusDetail.FemaleSlaves_Over45

        txtFreeColoredMales_Under14.Text = USCensusDetail.FreeColoredMales_Under14
        txtFreeColoredMales_1426.Text = USCensusDetail.FreeColoredMales_1426
        txtFreeColoredMales_2645.Text = USCensusDetail.FreeColoredMales_2645
        txtFreeColoredMales_Over45.Text = USCensusDetail.FreeColoredMales_Over45

        txtFreeColoredFemales_Under14.Text = USCensusDetail.FreeColoredFemales_Under14
        txtFreeColoredFemales_1426.Text = USCensusDetail.FreeColoredFemales_1426
        txtFreeColoredFemales_2645.Text = USCensusDetail.FreeColoredFemales_2645
        txtFreeColoredFemales_Over45.Text = USCensusDetail.FreeColoredFemales_Over45

        txtAllOther.Text = USCensusDetail.AllOther
        txtRemarks.Text = USCensusDetail.Remarks

        'Fill GivenID and SurnameID
        Me.cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        ' An ID of 0 means no name. Assigning Nothing clears the selection instead of searching
        ' the list for ID 0.
        Me.cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)

        'Fill Month
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub

    ''' <summary>
    ''' Same mapping as FormDataFill, but Line and the given name are left as cleared, so only
    ''' shared page, day, counts, remarks, surname and month carry over.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        Me.lblDate.Text = "1820"
        txtFreeWhiteMales_Under10.Text = USCensusDetail.FreeWhiteMales_Under10
        txtFreeWhiteMales_1016.Text = USCensusDetail.FreeWhiteMales_1016
        txtFreeWhiteMales_1618.Text = USCensusDetail.FreeWhiteMales_1618
        txtFreeWhiteMales_1626.Text = USCensusDetail.FreeWhiteMales_1626
        txtFreeWhiteMales_2645.Text = USCensusDetail.FreeWhiteMales_2645
        txtFreeWhiteMales_Over45.Text = USCensusDetail.FreeWhiteMales_Over45

        txtFreeWhiteFemales_Under10.Text = USCensusDetail.FreeWhiteFemales_Under10
        txtFreeWhiteFemales_1016.Text = USCensusDetail.FreeWhiteFemales_1016
        txtFreeWhiteFemales_1626.Text = USCensusDetail.FreeWhiteFemales_1626
        txtFreeWhiteFemales_2645.Text = USCensusDetail.FreeWhiteFemales_2645
        txtFreeWhiteFemales_Over45.Text = USCensusDetail.FreeWhiteFemales_Over45

        txtForeignersNotNaturalized.Text = USCensusDetail.ForeignersNotNaturalized
        txtAgriculture.Text = USCensusDetail.Agriculture
        txtCommerce.Text = USCensusDetail.Commerce
        txtManufactures.Text = USCensusDetail.Manufactures

        txtMaleSlaves_Under14.Text = USCensusDetail.MaleSlaves_Under14
        txtMaleSlaves_1426.Text = USCensusDetail.MaleSlaves_1426
        txtMaleSlaves_2645.Text = USCensusDetail.MaleSlaves_2645
        txtMaleSlaves_Over45.Text = USCensusDetail.MaleSlaves_Over45

        txtFreeColoredMales_Under14.Text = USCensusDetail.FreeColoredMales_Under14
        txtFreeColoredMales_1426.Text = USCensusDetail.FreeColoredMales_1426
        txtFreeColoredMales_2645.Text = USCensusDetail.FreeColoredMales_2645
        txtFreeColoredMales_Over45.Text = USCensusDetail.FreeColoredMales_Over45

        txtFemaleSlaves_Under14.Text = USCensusDetail.FemaleSlaves_Under14
        txtFemaleSlaves_1426.Text = USCensusDetail.FemaleSlaves_1426
        txtFemaleSlaves_2645.Text = USCensusDetail.FemaleSlaves_2645
        txtFemaleSlaves_Over45.Text = USCensusDetail.FemaleSlaves_Over45

        txtFreeColoredFemales_Under14.Text = USCensusDetail.FreeColoredFemales_Under14
        txtFreeColoredFemales_1426.Text = USCensusDetail.FreeColoredFemales_1426
        txtFreeColoredFemales_2645.Text = USCensusDetail.FreeColoredFemales_2645
        txtFreeColoredFemales_Over45.Text = USCensusDetail.FreeColoredFemales_Over45

        txtAllOther.Text = USCensusDetail.AllOther
        txtRemarks.Text = USCensusDetail.Remarks

        'Fill SurnameID
        Me.cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)

        'Fill Month
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub

    ''' <summary>
    ''' Gathers and saves, then sets DialogResult OK. On a modal form that starts the close, so
    ''' Closing still runs the name check afterwards.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Try
            'fill data from form to mudtUSCensusDetail
            mudtUSCensusDetail = FormDataGet()

            Dim censusBLObject As New CBLCensus
            ' This save happens before Closing runs the name check, and is skipped while that
            ' check would cancel the close.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then censusBLObject.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1820Census, mudtUSCensusDetail)
            ' Cleared before DialogResult triggers Closing, so the just-saved data does not cause
            ' a second save prompt.
            mblnValueChange = False
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Any failure in gathering or saving is reported, and the form closes with Cancel,
            ' which the name check in Closing does not block.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                   ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the control values into the shared mudtUSCensusDetail and returns it, so callers
    ''' assign the result back to the same field.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        ' Page and Line are stored at width 5 through PaddedStr; FormDataFill trims them on load.
        mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Year = Me.lblDate.Text

        mudtUSCensusDetail.ForeignersNotNaturalized = Me.txtForeignersNotNaturalized.Text
        mudtUSCensusDetail.Agriculture = Me.txtAgriculture.Text
        mudtUSCensusDetail.Commerce = Me.txtCommerce.Text
        mudtUSCensusDetail.Manufactures = Me.txtManufactures.Text

        mudtUSCensusDetail.FreeWhiteMales_Under10 = Me.txtFreeWhiteMales_Under10.Text
        mudtUSCensusDetail.FreeWhiteMales_1016 = Me.txtFreeWhiteMales_1016.Text
        mudtUSCensusDetail.FreeWhiteMales_1618 = Me.txtFreeWhiteMales_1618.Text
        mudtUSCensusDetail.FreeWhiteMales_1626 = Me.txtFreeWhiteMales_1626.Text
        mudtUSCensusDetail.FreeWhiteMales_2645 = Me.txtFreeWhiteMales_2645.Text
        mudtUSCensusDetail.FreeWhiteMales_Over45 = Me.txtFreeWhiteMales_Over45.Text

        mudtUSCensusDetail.FreeWhiteFemales_Under10 = Me.txtFreeWhiteFemales_Under10.Text
        mudtUSCensusDetail.FreeWhiteFemales_1016 = Me.txtFreeWhiteFemales_1016.Text
        mudtUSCensusDetail.FreeWhiteFemales_1626 = Me.txtFreeWhiteFemales_1626.Text
        mudtUSCensusDetail.FreeWhiteFemales_2645 = Me.txtFreeWhiteFemales_2645.Text
        mudtUSCensusDetail.FreeWhiteFemales_Over45 = Me.txtFreeWhiteFemales_Over45.Text

        mudtUSCensusDetail.MaleSlaves_Under14 = Me.txtMaleSlaves_Under14.Text
        mudtUSCensusDetail.MaleSlaves_1426 = Me.txtMaleSlaves_1426.Text
        mudtUSCensusDetail.MaleSlaves_2645 = Me.txtMaleSlaves_2645.Text
        mudtUSCensusDetail.MaleSlaves_Over45 = Me.txtMaleSlaves_Over45.Text

        mudtUSCensusDetail.FemaleSlaves_Under14 = Me.txtFemaleSlaves_Under14.Text
        mudtUSCensusDetail.FemaleSlaves_1426 = Me.txtFemaleSlaves_1426.Text
        mudtUSCensusDetail.FemaleSlaves_2645 = Me.txtFemaleSlaves_2645.Text
        mudtUSCensusDetail.FemaleSlaves_Over45 = Me.txtFemaleSlaves_Over45.Text

        mudtUSCensusDetail.FreeColoredMales_Under14 = Me.txtFreeColoredMales_Under14.Text
        mudtUSCensusDetail.FreeColoredMales_1426 = Me.txtFreeColoredMales_1426.Text
        mudtUSCensusDetail.FreeColoredMales_2645 = Me.txtFreeColoredMales_2645.Text
        mudtUSCensusDetail.FreeColoredMales_Over45 = Me.txtFreeColoredMales_Over45.Text

        mudtUSCensusDetail.FreeColoredFemales_Under14 = Me.txtFreeColoredFemales_Under14.Text
        mudtUSCensusDetail.FreeColoredFemales_1426 = Me.txtFreeColoredFemales_1426.Text
        mudtUSCensusDetail.FreeColoredFemales_2645 = Me.txtFreeColoredFemales_2645.Text
        mudtUSCensusDetail.FreeColoredFemales_Over45 = Me.txtFreeColoredFemales_Over45.Text

        mudtUSCensusDetail.AllOther = Me.txtAllOther.Text

        mudtUSCensusDetail.Remarks = txtRemarks.Text

        'Fill Ids
        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUSCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))

        ' The visible name text is stored next to the IDs, so the business layer also receives the
        ' name as typed.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text


        ' When IsFormDataFilled reports entered data, the record is stamped with today's date and
        ' the current user. Otherwise it gets the default date and an empty user.
        If MCommon.IsFormDataFilled(Me) Then
            'fill data from form to mudtUSCensusDetail
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function

    ''' <summary>
    ''' Clears the flag so Closing skips the save prompt. Closing a modal dialog this way leaves a
    ''' result other than OK, so the name check never blocks a cancel.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

#End Region 'Form Code

    ''' <summary>
    ''' Runs for every close: the Exit and Cancel buttons, the error path in btnExit_Click, and any
    ''' other close of the window.
    ''' </summary>
    Private Sub frm1820Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange Then
                ' Reached only when mblnValueChange is still true, which cannot happen after the
                ' Exit or Cancel buttons because both clear it first.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtUSCensusDetail = FormDataGet()

                    Dim censusBLObject As New CBLCensus
                    Dim intReturn As Integer

                    ' Uses the same name rule as btnExit_Click. intReturn receives the update
                    ' result.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intReturn = censusBLObject.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1820Census, mudtUSCensusDetail)
                    ' OK is set even when the save was skipped, so the check below then cancels
                    ' the close and asks for a name.
                    DialogResult = Windows.Forms.DialogResult.OK

                End If
            End If

            ' Blocks the close only for an OK result with RequireName set and both trimmed names
            ' blank. Cancel and error closes pass through.
            If Me.DialogResult = Windows.Forms.DialogResult.OK = True _
             And Me.mbRequireName And Me.cboSurname.Text.Trim() = String.Empty And Me.cboGiven.Text.Trim() = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person." _
                    , "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                'set it to not close
                e.Cancel = True
            End If
            ' The combo handlers are removed only when the form really closes. A cancelled close
            ' keeps them, because the form stays open for further editing.
            If e.Cancel = False Then

                'remove handler from cbo's if the form is not closing due to an error
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                   ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error during closing keeps the form open.
            e.Cancel = True
        End Try

    End Sub

End Class
