' Modal dialog that edits one building business-link detail record. ShowModal loads the record
' through CBLBuilding into mudtBLBuilding, fills the text boxes, may overwrite them from a second
' record, and then blocks in ShowDialog. On exit, btnExit_Click enforces the company-name rule.
' DataFromFormSaved then copies the boxes back through FormDataGet and writes the record with
' BLDetailUpdate, and DialogResult tells the caller whether the save succeeded. The Closing
' handler can veto any close, and mblnValueChange decides whether it asks about unsaved data.
Imports VB = Microsoft.VisualBasic

Public Class frmBuildingBusinessDetail
    Inherits System.Windows.Forms.Form

  Private mbRequireCompanyName As Boolean = False
  Private Const MODULE_NAME As String = "frmDocumentDetail"
  ''' <summary>
  ''' Reset to False after loading, saving or cancelling. When it is True at closing, the user is
  ''' asked about unsaved data.
  ''' </summary>
  Public mblnValueChange As Boolean
  ''' <summary>
  ''' Loaded in ShowModal and overwritten field by field in FormDataGet. This is the value that is
  ''' saved and that DetailData returns.
  ''' </summary>
  Private mudtBLBuilding As CBLBuilding.BusinessLinkDetails
  Private mclsForm As New frmBuildings
  Private mclsDict As New CBLDictionary
  Private menmDocType = CBLDoc.DocTypeEnum.dtBuilding

  Public ReadOnly Property DetailData() As CBLBuilding.BusinessLinkDetails
    Get
      Return mudtBLBuilding
    End Get
  End Property

  Public Property RequireCompanyName As Boolean
    Get
      Return mbRequireCompanyName
    End Get
    Set(ByVal value As Boolean)
      mbRequireCompanyName = value
    End Set
  End Property
  ''' <summary>
  ''' iForm must be a frmBuildings, or CType throws. A CopyDataID of -1 means no copy. Example:
  ''' ShowModal(f, 12, 30) loads record 12, then shows the fields of record 30. Saving writes those
  ''' values into record 12, because mudtBLBuilding still holds record 12.
  ''' </summary>
  Public Shadows Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
    'take iID and read data from file layout 
    mclsForm = CType(iForm, frmBuildings)
    ' The handler attached here is detached in the Closing handler, but only when the close is not
    ' cancelled.
    MComboFly.AddHandlerToComboEditBox(Me, True)
    ControlsInit()
    Dim cls As New CBLBuilding
    mudtBLBuilding = cls.BLDetailsGet(CBLDoc.DocTypeEnum.dtBuilding, CInt(iID))
    FormDataFill(mudtBLBuilding)
    'handle copy data
    If CopyDataID <> -1 Then
      MCommon.FormDataClear(Me)
      Dim detail As CBLBuilding.BusinessLinkDetails
      detail = cls.BLDetailsGet(CBLDoc.DocTypeEnum.dtBuilding, CopyDataID)
      FormDataFillCopy(detail)
    End If
    ' Cleared after filling so that loaded values do not count as user edits.
    mblnValueChange = False
    Me.ShowDialog()
  End Sub
  ''' <summary>
  ''' Clears every field, then caps input lengths. The prices, O/R and apartment/suite fields are
  ''' limited to 10 characters.
  ''' </summary>
  Private Sub ControlsInit()
    MCommon.FormDataClear(Me)
    txtAKA.MaxLength = 100
    txtSoldTo.MaxLength = 100
    txtSalePrice.MaxLength = 10
    txtDateSold.MaxLength = 100
    txtPurchaseFrom.MaxLength = 100
    txtPurchaseInstr.MaxLength = 100
    txtPurchasePrice.MaxLength = 10
    txtRemarks.MaxLength = 65535
    txtOR.MaxLength = 10
    txtAptSuite.MaxLength = 10
    txtDatePurchased.MaxLength = 100
    txtImprovements.MaxLength = 2000
    txtRemarks.MaxLength = 65535
  End Sub
  Private Sub FormDataFill(ByVal iPFLDocument As CBLBuilding.BusinessLinkDetails)
    txtAKA.Text = iPFLDocument.Name
    txtAptSuite.Text = iPFLDocument.AptSuite
    txtDatePurchased.Text = iPFLDocument.DatePurchased
    txtDateSold.Text = iPFLDocument.DateSold
    txtImprovements.Text = iPFLDocument.Improvments
    txtOR.Text = iPFLDocument.O_R
    txtPurchaseFrom.Text = iPFLDocument.PurchasedFrom
    txtPurchaseInstr.Text = iPFLDocument.PurchasedInstr
    txtPurchasePrice.Text = iPFLDocument.PurchasePrice
    txtRemarks.Text = iPFLDocument.Remarks
    txtSalePrice.Text = iPFLDocument.SalePrice
    txtSoldTo.Text = iPFLDocument.SoldTo
  End Sub
  Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLBuilding.BusinessLinkDetails)
    txtAKA.Text = iPFLDocument.Name
    txtAptSuite.Text = iPFLDocument.AptSuite
    txtDatePurchased.Text = iPFLDocument.DatePurchased
    txtDateSold.Text = iPFLDocument.DateSold
    txtImprovements.Text = iPFLDocument.Improvments
    txtOR.Text = iPFLDocument.O_R
    txtPurchaseFrom.Text = iPFLDocument.PurchasedFrom
    txtPurchaseInstr.Text = iPFLDocument.PurchasedInstr
    txtPurchasePrice.Text = iPFLDocument.PurchasePrice
    txtRemarks.Text = iPFLDocument.Remarks
    txtSalePrice.Text = iPFLDocument.SalePrice
    txtSoldTo.Text = iPFLDocument.SoldTo
    ''''''''''''''''''we will not copy link data ''''''''''''''
  End Sub
  Private Sub FormDataGet()
    mudtBLBuilding.Name = txtAKA.Text
    mudtBLBuilding.AptSuite = txtAptSuite.Text
    mudtBLBuilding.DatePurchased = txtDatePurchased.Text
    mudtBLBuilding.DateSold = txtDateSold.Text
    mudtBLBuilding.Improvments = txtImprovements.Text
    mudtBLBuilding.O_R = txtOR.Text
    mudtBLBuilding.PurchasedFrom = txtPurchaseFrom.Text
    mudtBLBuilding.PurchasedInstr = txtPurchaseInstr.Text
    mudtBLBuilding.PurchasePrice = txtPurchasePrice.Text
    mudtBLBuilding.Remarks = txtRemarks.Text
    mudtBLBuilding.SalePrice = txtSalePrice.Text
    mudtBLBuilding.SoldTo = txtSoldTo.Text
    ' If MCommon reports the form as filled, today's date and the current user are stamped.
    ' Otherwise the default date and an empty user are stored.
    If MCommon.IsFormDataFilled(Me) Then
      mudtBLBuilding.UpdateDate = Now.Date
      mudtBLBuilding.UpdatedBy = MCommon.gstrUserName
    Else
      mudtBLBuilding.UpdateDate = MCommon.GetDefDate
      mudtBLBuilding.UpdatedBy = ""
    End If
  End Sub

  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
    ' A name that is blank or only whitespace blocks the save when the name is required, and the
    ' dialog stays open.
    If mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
      MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    ' Setting DialogResult closes the dialog, and the Closing handler may still cancel it; a
    ' further Close would close it unchecked where setting DialogResult runs the Closing handler
    ' at once (Mono). DataFromFormSaved shows its own errors and leaves DialogResult as Cancel
    ' after a failed save.
    Try
      DataFromFormSaved()
      If DialogResult <> DialogResult.Cancel Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbNewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try

  End Sub

  Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Try
      ' Answering Yes cancels the close, which keeps the form open so the user can save. Answering
      ' No lets it close.
      If mblnValueChange Then
        If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", _
                  MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
          e.Cancel = True
        End If
      End If
      ' btnExit_Click checks the name before it saves, so nothing is written without one.
      If DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
        MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
      End If
      ' Runs only when the close goes ahead, so a vetoed close keeps the combo handlers attached.
      If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbNewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub
  ''' <summary>
  ''' Close the form
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' Clearing the flag first keeps the unsaved-data prompt from showing. Close still passes
    ' through the Closing handler.
    mblnValueChange = False
    Me.Close()
  End Sub
  Private Sub DataFromFormSaved()
    Try
      Dim cls As New CBLBuilding
      Dim li_ind_id As Integer

      ' This must run before the update so that mudtBLBuilding holds the current text box values.
      FormDataGet()
      li_ind_id = cls.BLDetailUpdate(CBLDoc.DocTypeEnum.dtBuilding, mudtBLBuilding)
      mblnValueChange = False
      ' Setting OK on a modal form ends ShowDialog once the Closing handler allows it.
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Catch ex As Exception
      MsgBox("Project Name: CLOOZ." & vbNewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
      DialogResult = DialogResult.Cancel
    End Try

  End Sub
End Class
