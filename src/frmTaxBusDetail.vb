' Runs a modal dialog that loads one business document record, shows its tax, property, name and
' street fields for editing, and writes the edits back through CBLDoc. ShowModal drives the flow:
' it sets limits and dictionary-bound combos on the controls, fills them from the fetched record,
' can overlay a few fields from a second record, and then blocks in ShowDialog. Saving goes
' through FormDataGet, which copies the controls into the same structure that DetailData and
' Detail return. mblnValueChange is reset after loading, saving and cancelling, and Closing checks
' it to offer a save of pending edits. The RequireName and RequireCompanyName flags gate both save
' paths.
Imports Clooz.CBLDoc
Imports Clooz.CBLCensus
Imports System.ComponentModel

Public Class frmTaxBusDetail
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' When True, a save needs a non-blank surname or given name; btnExit_Click and Closing both
  ''' check it.
  ''' </summary>
  Dim mbRequireName As Boolean = False
  Dim mbRequireCompanyName As Boolean = False

  ''' <summary>
  ''' ShowModal replaces this with the TryCast result, so it is Nothing when the opener is not a
  ''' frmDirectory.
  ''' </summary>
  Private mclsForm As New frmDirectory

  ''' <summary>
  ''' Holds the loaded record. FormDataGet writes the edits into it, and DetailData and Detail both
  ''' return it, so the caller sees the saved values after the dialog closes.
  ''' </summary>
  Private mudtPFLBusinessDocument As BusinessDocumentDetail

  Private mclsDict As New CBLDictionary

  ''' <summary>
  ''' ControlsInit fills the surname, given and street datasets from the dictionary and binds them
  ''' to their combos.
  ''' </summary>
  Public mdsSurname, mdsGiven, mdsStreetName, mdsMonth As New DataSet

  Public mblnValueChange As Boolean

  Public ReadOnly Property DetailData() As BusinessDocumentDetail
    Get

      Return mudtPFLBusinessDocument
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

  Public Property RequireCompanyName() As Boolean
    Get
      Return mbRequireCompanyName
    End Get
    Set(ByVal Value As Boolean)
      mbRequireCompanyName = Value
    End Set
  End Property

  ''' <summary>
  ''' ID selects the record to load. A CopyDataID of -1 means no copy. Form is the frmDirectory or
  ''' frmDocument that opens the detail.
  ''' </summary>
  Public Sub ShowModal(ByRef Form As Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
    Dim clsBusinessDocument As CBLDoc
    Dim udtBusinessDocument As BusinessDocumentDetail

    ' TryCast gives Nothing instead of throwing when Form is a frmDocument.
    mclsForm = TryCast(Form, frmDirectory)

    ' Closing detaches these handlers with False only when the close is not cancelled.
    AddHandlerToComboEditBox(Me, True)

    ' Must run before FormDataFill, because the combos need their data sources before
    ' SelectedValue can match a stored ID.
    ControlsInit()

    clsBusinessDocument = New CBLDoc
    mudtPFLBusinessDocument = clsBusinessDocument.DocumentBusinessDetailsGet(DocTypeEnum.dtDeed, CInt(ID))

    FormDataFill(mudtPFLBusinessDocument)

    ' When a copy is asked for, the whole form is cleared after the fill, so only day, page, year,
    ' surname and month show. mudtPFLBusinessDocument still holds record ID, so a save writes into
    ' that record, taking every other field from the blank controls.
    If CopyDataID <> -1 Then
      MCommon.FormDataClear(Me)
      udtBusinessDocument = clsBusinessDocument.DocumentBusinessDetailsGet(DocTypeEnum.dtDeed, CopyDataID)
      FormDataFillCopy(udtBusinessDocument)
    End If

    ' Clears any change flag raised while the controls were being filled, so Closing prompts only
    ' for later edits.
    mblnValueChange = False

    Me.ShowDialog()
  End Sub

  Public ReadOnly Property Detail() As BusinessDocumentDetail
    Get
      Return mudtPFLBusinessDocument
    End Get
  End Property

  Private Sub FormDataClear()
    MCommon.FormDataClear(Me)
  End Sub

  ''' <summary>
  ''' An ID of 0 means no entry. It becomes Nothing so the combo shows no selection: StreetID 0
  ''' leaves the combo empty, while StreetID 42 selects the item whose StreetID value is 42.
  ''' </summary>
  Private Sub FormDataFill(ByVal Detail As BusinessDocumentDetail)

    txtBlockNo.Text = Detail.BlockNo
    txtDay.Text = Detail.Day
    txtDescription.Text = Detail.Description
    ' FormDataGet stores LineNo and Page through PaddedStr with width 5, and Trim strips that
    ' padding for display.
    txtLine.Text = Detail.LineNo.Trim
    txtLotNo.Text = Detail.LotNo
    txtPage.Text = Detail.Page.Trim
    txtPropPers.Text = Detail.PropPers
    txtPropPersCash.Text = Detail.PropPersCash
    txtPropReal.Text = Detail.PropReal
    txtPropRealCash.Text = Detail.PropRealCash
    txtRangeNo.Text = Detail.RangeNo
    txtRemarks.Text = Detail.Remarks
    txtSectionNo.Text = Detail.SectionNo
    txtSize.Text = Detail.LotSize
    txtTaxElec.Text = Detail.TaxElec
    txtTaxGen.Text = Detail.TaxGen
    txtTaxHigh.Text = Detail.TaxHigh
    txtTaxOther1.Text = Detail.TaxOther1
    txtTaxOther2.Text = Detail.TaxOther2
    txtTaxOther3.Text = Detail.TaxOther3
    txtTaxTotal.Text = Detail.TaxTotal
    txtTownshipNo.Text = Detail.TownshipNo
    txtYear.Text = Detail.Year
    txtBusinessName.Text = Detail.AKA
    cboStreetName.SelectedValue = IIf(Detail.StreetID = 0, Nothing, Detail.StreetID)
    txtStreetNumber.Text = Detail.Street
    cboGiven.SelectedValue = IIf(Detail.GivenID = 0, Nothing, Detail.GivenID)
    cboSurname.SelectedValue = IIf(Detail.SurnameID = 0, Nothing, Detail.SurnameID)
    cboMonth.SelectedValue = IIf(Detail.MonthID = 0, Nothing, Detail.MonthID)

  End Sub


  ''' <summary>
  ''' Copies only the date, page, surname and month fields, so a new entry can reuse them from an
  ''' earlier record.
  ''' </summary>
  Private Sub FormDataFillCopy(ByVal CensusDetail As BusinessDocumentDetail)
    txtDay.Text = CensusDetail.Day

    txtPage.Text = CensusDetail.Page.Trim
    txtYear.Text = CensusDetail.Year

    cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
    cboMonth.SelectedValue = IIf(CensusDetail.MonthID = 0, Nothing, CensusDetail.MonthID)

  End Sub

  Private Function FormDataGet() As BusinessDocumentDetail
    mudtPFLBusinessDocument.BlockNo = txtBlockNo.Text
    mudtPFLBusinessDocument.Day = txtDay.Text
    mudtPFLBusinessDocument.Description = txtDescription.Text
    mudtPFLBusinessDocument.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
    mudtPFLBusinessDocument.LotNo = txtLotNo.Text
    mudtPFLBusinessDocument.Page = MCommon.PaddedStr(txtPage.Text, 5)
    mudtPFLBusinessDocument.PropPers = txtPropPers.Text
    mudtPFLBusinessDocument.PropPersCash = txtPropPersCash.Text
    mudtPFLBusinessDocument.PropReal = txtPropReal.Text
    mudtPFLBusinessDocument.PropRealCash = txtPropRealCash.Text
    mudtPFLBusinessDocument.RangeNo = txtRangeNo.Text
    mudtPFLBusinessDocument.Remarks = txtRemarks.Text
    mudtPFLBusinessDocument.SectionNo = txtSectionNo.Text
    mudtPFLBusinessDocument.LotSize = txtSize.Text
    mudtPFLBusinessDocument.TaxElec = txtTaxElec.Text
    mudtPFLBusinessDocument.TaxGen = txtTaxGen.Text
    mudtPFLBusinessDocument.TaxHigh = txtTaxHigh.Text
    mudtPFLBusinessDocument.TaxOther1 = txtTaxOther1.Text
    mudtPFLBusinessDocument.TaxOther2 = txtTaxOther2.Text
    mudtPFLBusinessDocument.TaxOther3 = txtTaxOther3.Text
    mudtPFLBusinessDocument.TaxTotal = txtTaxTotal.Text
    mudtPFLBusinessDocument.TownshipNo = txtTownshipNo.Text
    mudtPFLBusinessDocument.Year = txtYear.Text
    mudtPFLBusinessDocument.AKA = txtBusinessName.Text
    ' Empty combo text stores 0, the same "no entry" value FormDataFill reads back. Typed text
    ' with no matching item leaves SelectedValue as Nothing, and CType turns that into 0 as well.
    mudtPFLBusinessDocument.StreetID = CType(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue), Integer)
    mudtPFLBusinessDocument.Street = txtStreetNumber.Text
    mudtPFLBusinessDocument.SurnameID = CType(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue), Integer)
    mudtPFLBusinessDocument.GivenID = CType(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue), Integer)
    mudtPFLBusinessDocument.MonthID = CType(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue), Integer)

    ' The update date and user are stamped only when the form holds data. Otherwise they are reset
    ' to the default date and an empty name.
    If MCommon.IsFormDataFilled(Me) Then
      mudtPFLBusinessDocument.UpdateDate = Now.Date
      mudtPFLBusinessDocument.UpdatedBy = MCommon.gstrUserName
    Else
      mudtPFLBusinessDocument.UpdateDate = MCommon.GetDefDate
      mudtPFLBusinessDocument.UpdatedBy = String.Empty
    End If

    Return mudtPFLBusinessDocument

  End Function

  ''' <summary>
  ''' Clears the form, then caps each input to its field size and binds the lookup combos.
  ''' </summary>
  Private Sub ControlsInit()
    MCommon.FormDataClear(Me)

    txtBlockNo.MaxLength = 10
    txtDay.MaxLength = 2
    txtDescription.MaxLength = 255
    txtLine.MaxLength = 10
    txtLotNo.MaxLength = 10
    txtPage.MaxLength = 100
    txtPropPers.MaxLength = 10
    txtPropPersCash.MaxLength = 10
    txtPropReal.MaxLength = 10
    txtPropRealCash.MaxLength = 10
    txtRangeNo.MaxLength = 10
    txtRemarks.MaxLength = 65535
    txtSectionNo.MaxLength = 10
    txtSize.MaxLength = 100
    txtStreetNumber.MaxLength = 10
    txtTaxElec.MaxLength = 10
    txtTaxGen.MaxLength = 10
    txtTaxHigh.MaxLength = 10
    txtTaxOther1.MaxLength = 10
    txtTaxOther2.MaxLength = 10
    txtTaxOther3.MaxLength = 10
    txtTaxTotal.MaxLength = 10
    txtTownshipNo.MaxLength = 10
    txtYear.MaxLength = 10
    cboGiven.TextBox.MaxLength = 100
    cboStreetName.TextBox.MaxLength = 100

    mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
    mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
    mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
    MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
    MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
    MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
    MCommon.MonthComboFill(cboMonth)

    ' Set after ComboInit has bound the surname combo.
    cboSurname.TextBox.MaxLength = 255
  End Sub

  ''' <summary>
  ''' Checks the name requirements before anything is written, so a failed check keeps the dialog
  ''' open with the edits intact.
  ''' </summary>
  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Dim lngReturn As Integer
    Dim clsBusinessCensus As CBLDoc

    If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
      MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    If mbRequireCompanyName And txtBusinessName.Text.Trim = String.Empty Then
      MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    Try
      mudtPFLBusinessDocument = FormDataGet()

      clsBusinessCensus = New CBLDoc
      ' Saves under dtTaxRecord, using the structure FormDataGet just refreshed.
      lngReturn = clsBusinessCensus.DocumentBusinessUpdate(DocTypeEnum.dtTaxRecord, mudtPFLBusinessDocument)

      ' Cleared before the close so that Closing does not offer to save the same data again.
      mblnValueChange = False
      ' DialogResult is set to OK once saved (setting it runs Closing at once on a modal form), so
      ' the name checks in Closing run on this path.
      DialogResult = Windows.Forms.DialogResult.OK

    Catch ex As Exception
      ' Names the failing method through TargetSite, so the message points at where the exception
      ' came from.
      MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    Finally
      ' The close runs whether or not the save succeeded.
      Me.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Handles every close: the Exit button, the Cancel button and the window's own close box.
  ''' </summary>
  Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Try
      ' True only when edits made since loading or saving have not been written.
      If mblnValueChange Then
        If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & _
                  "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

          mudtPFLBusinessDocument = Me.FormDataGet
          Dim clsBusinessCensus As New CBLDoc
          Dim lngReturn As Integer
          ' Writes only when the name requirements are met. DialogResult is still set to OK below,
          ' so the checks that follow show the message and cancel the close instead of discarding
          ' the edits.
          If Not ((mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Or (mbRequireCompanyName And txtBusinessName.Text.Trim = String.Empty)) Then lngReturn = clsBusinessCensus.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtPFLBusinessDocument)
          DialogResult = Windows.Forms.DialogResult.OK
        End If
      End If

      ' Runs only when DialogResult is OK. A close without saving skips it, so the user can leave
      ' without a name.
      If (DialogResult = Windows.Forms.DialogResult.OK) And mbRequireName And (cboSurname.Text.Trim = String.Empty) And (cboGiven.Text.Trim = String.Empty) Then
        MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
      End If

      If (DialogResult = Windows.Forms.DialogResult.OK) And mbRequireCompanyName And (txtBusinessName.Text.Trim = String.Empty) Then
        MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
      End If

      ' Detaches the combo handlers only when the close goes ahead, so a cancelled close leaves
      ' the form fully working.
      If e.Cancel = False Then
        AddHandlerToComboEditBox(Me, False)
      End If


    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Clears the change flag first so Closing closes without prompting or saving.
  ''' </summary>
  Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    mblnValueChange = False
    Me.Close()
  End Sub

End Class
