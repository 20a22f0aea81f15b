' A modal dialog for adding, editing and deleting one business record, and for linking that
' business to censuses, census substitutes, documents, images, buildings and research logs shown
' on separate tabs. BusinessManage is the entry point. In add mode it inserts a blank record at
' once, so the business already has an ID that links can point to, and after the dialog closes it
' hands mudtBusiness back through its ByRef argument. Three fields steer saving and the closing
' logic: mudtBusiness, the mode in menmActionType and the unsaved-edit flag mblnValueChange. The
' link, unlink and edit handlers call the business-layer classes and then re-run tabBusiness_Click
' to refill the active tab's grid.
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.OleDb

Public Class frmBaseBusiness

  Private Const MODULE_NAME As String = "frmBaseBusiness"
  ''' <summary>
  ''' Marks unsaved edits. UpdateBusiness writes only while it is True and clears it afterwards.
  ''' AddBusiness also inserts only while it is True, which is why the add sequences set it True
  ''' just around that call.
  ''' </summary>
  Public mblnValueChange As Boolean
  Private mblnCancel As Boolean
  ''' <summary>
  ''' Current mode of the form. Frm_Closing branches on it. ExitClick and DeleteBusiness set it to
  ''' atDelete so that closing skips every prompt and delete branch.
  ''' </summary>
  Private menmActionType As frmMain.enmActionTypes
  ''' <summary>
  ''' The record being worked on. Its BusinessID keys every grid fill, link and report in this form.
  ''' </summary>
  Private mudtBusiness As CBLBusiness.Business
  ''' <summary>
  ''' Tells CBLCommon.BaseGridFill which set of related rows to load for this business.
  ''' </summary>
  Public Enum BaseBusinessModesEnum
    bmInfo
    bmCensuses
    bmCensusSubt
    bmDocuments
    bmImages
    bmBuildings
    bmResearchLogs
  End Enum

  ''' <summary>
  ''' The form is opened in one of three modes. Add mode inserts a placeholder record straight away.
  ''' Update and delete modes show the given record. ShowDialog blocks, and afterwards the caller's
  ''' Business receives whatever mudtBusiness holds at close.
  ''' </summary>
  Public Sub BusinessManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Business As CBLBusiness.Business)
    menmActionType = ActionType
    mudtBusiness = Business
    ' Attached here and detached in the Closing handler, but only once the close actually goes
    ' ahead.
    AddHandlerToComboEditBox(ucBusinessView, True)
    Select Case ActionType
      Case frmMain.enmActionTypes.atAdd
        ' The map and photo buttons stay off while a new record is being created.
        btnAddMap.Enabled = False
        btnAddPhoto.Enabled = False
        ucBusinessView.Clear()
        ' The blank record comes from the cleared view. The flag is forced True so that
        ' AddBusiness really inserts it. It is then reset at the end, so that closing with no
        ' further edits deletes the placeholder.
        mudtBusiness = ucBusinessView.BusinessGet
        mblnValueChange = True
        AddBusiness(mudtBusiness)
        ucBusinessView.Fill(mudtBusiness)
        Me.Text = "New Business"
        mblnValueChange = False
      Case frmMain.enmActionTypes.atUpdate, frmMain.enmActionTypes.atDelete
        btnBusiness.Enabled = True
        ucBusinessView.Clear()
        ' The "last updated" label is shown only when UpdatedBy is non-empty, so records with no
        ' editor on file leave the label as it is.
        If Business.UpdatedBy.Length > 0 Then
          lblUpdated.Text = "Last updated by: " & Business.UpdatedBy & " " & Business.UpdateDate
        End If
        ucBusinessView.Fill(Business)
        Me.Text = Business.BusinessName
        mblnValueChange = False
    End Select
    Me.ShowDialog()
    ' Runs only after the dialog has closed. The caller gets the new, updated or view-captured
    ' record, depending on how the form was left.
    Business = mudtBusiness
  End Sub

  ''' <summary>
  ''' Refills the grid on the selected tab with the rows linked to mudtBusiness.BusinessID. Other
  ''' handlers call it with dummy arguments to refresh the grid after they change links. The Info
  ''' tab has no grid, so nothing is loaded for it.
  ''' </summary>
  Private Sub tabBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabBusiness.Click
    Dim objCommon As New CBLCommon
    Select Case tabBusiness.SelectedTab.Name
      Case tpInfo.Name
      Case tpCensuses.Name
        objCommon.BaseGridFill(grdCensus, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmCensuses, mudtBusiness.BusinessID)
        ' Drops the first selected row after the fill. The unlink and edit handlers check
        ' SelectedItems, so the user has to pick a row before acting on it.
        If grdCensus.SelectedItems.Count > 0 Then grdCensus.SelectedItems.Remove(grdCensus.SelectedItems(0))
      Case tpSubst.Name
        objCommon.BaseGridFill(grdCenSubst, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmCensusSubt, mudtBusiness.BusinessID)
        If grdCenSubst.SelectedItems.Count > 0 Then grdCenSubst.SelectedItems.Remove(grdCenSubst.SelectedItems(0))
      Case tpDocuments.Name
        objCommon.BaseGridFill(grdDoc, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmDocuments, mudtBusiness.BusinessID)
        If grdDoc.SelectedItems.Count > 0 Then grdDoc.SelectedItems.Remove(grdDoc.SelectedItems(0))
      Case tpImages.Name
        objCommon.BaseGridFill(grdImage, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmImages, mudtBusiness.BusinessID)
        ' Image rows are put in ascending "Image #" order after every fill.
        SortGridByColumn(grdImage, "Image #", Janus.Windows.GridEX.SortOrder.Ascending)
        If grdImage.SelectedItems.Count > 0 Then grdImage.SelectedItems.Remove(grdImage.SelectedItems(0))
      Case tpBuildings.Name
        objCommon.BaseGridFill(grdBuilding, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmBuildings, mudtBusiness.BusinessID)
        If grdBuilding.SelectedItems.Count > 0 Then grdBuilding.SelectedItems.Remove(grdBuilding.SelectedItems(0))
      Case tpResearch.Name
        objCommon.BaseGridFill(grdResearch, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmResearchLogs, mudtBusiness.BusinessID)
        ' Research rows are likewise put in ascending "Log ID" order.
        SortGridByColumn(grdResearch, "Log ID", Janus.Windows.GridEX.SortOrder.Ascending)
        If grdResearch.SelectedItems.Count > 0 Then grdResearch.SelectedItems.Remove(grdResearch.SelectedItems(0))
    End Select
  End Sub

  ''' <summary>
  ''' Saves the current business and then starts a fresh one, using the same sequence as add mode in
  ''' BusinessManage. Errors are shown in a message box and the form stays open.
  ''' </summary>
  Private Sub BusinessClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnBusiness.Click
    Try
      ' An add-mode placeholder that was never edited is deleted before moving on, so untouched
      ' blank records do not pile up.
      If menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
        Dim objOldBusiness As New CBLBusiness
        objOldBusiness.BusinessDelete(mudtBusiness.BusinessID)
      End If
      UpdateBusiness(ucBusinessView.BusinessGet)
      menmActionType = frmMain.enmActionTypes.atAdd
      ucBusinessView.Clear()
      mudtBusiness = ucBusinessView.BusinessGet
      mblnValueChange = True
      ' AddBusiness receives a second, fresh BusinessGet and stores it in mudtBusiness with its
      ' new ID. The Fill call below therefore shows the record that was actually inserted.
      AddBusiness(ucBusinessView.BusinessGet)
      ucBusinessView.Fill(mudtBusiness)
      ' Turns the controls back on in case an earlier delete turned them off.
      ControlsEnabled(True)
      Me.Text = "New Business"
      mblnValueChange = False
    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Inserts NewBusiness only while mblnValueChange is True. The new ID is one more than the
  ''' current maximum in tblBusiness, stored as a string; for example, a maximum of 41 gives "42".
  ''' The date is stamped with Now.Date, so the time is dropped. The record is then published to
  ''' mudtBusiness and gintLastAddedRecordId.
  ''' </summary>
  Private Sub AddBusiness(ByVal NewBusiness As CBLBusiness.Business)
    If mblnValueChange Then
      Dim objBusiness As New CBLBusiness
      Dim intRetVal As Integer
      'Fill the NewBusiness variable
      NewBusiness.BusinessID = CStr(MaxIDGet("tblBusiness", "BusinessID") + 1)
      NewBusiness.UpdateDate = Now.Date
      NewBusiness.UpdatedBy = gstrUserName
      intRetVal = objBusiness.BusinessAdd(NewBusiness)
      mudtBusiness = NewBusiness
      gintLastAddedRecordId = CInt(NewBusiness.BusinessID)
    End If
  End Sub

  ''' <summary>
  ''' After a Yes/No confirmation, deletes the business through CBLBusiness and closes the form.
  ''' Answering No leaves everything unchanged.
  ''' </summary>
  Private Sub DeleteBusiness(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
    Try
      Dim objBusiness As New CBLBusiness
      Dim intRetVal As Integer
      If MsgBox("If you delete this business, you will delete all associated information." & ControlChars.CrLf & _
                                          "Continue? ", MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
        intRetVal = objBusiness.BusinessDelete(mudtBusiness.BusinessID)
        ' The global is set to the ID that was just deleted.
        gintLastAddedRecordId = CInt(mudtBusiness.BusinessID)
        ucBusinessView.Clear()
        ucBusinessView.btnDelete.Enabled = False
        lblUpdated.Text = ""
        ' atDelete matches no branch in the Closing handler, so closing after the delete neither
        ' prompts nor deletes a second time.
        menmActionType = frmMain.enmActionTypes.atDelete
        ControlsEnabled(False)
        btnBusiness.Enabled = True
        btnCancel.Enabled = True
        Me.Close()
      End If
    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Writes the edited record only when there are unsaved edits, then adopts it as mudtBusiness and
  ''' clears the flag. Exceptions go back to the caller. That lets ExitClick single out OLE DB
  ''' errors, and lets the Closing handler keep the form open.
  ''' </summary>
  Private Sub UpdateBusiness(ByVal Business As CBLBusiness.Business)
    Try
      If mblnValueChange Then
        Dim objBusiness As New CBLBusiness
        Dim intRetVal As Integer
        intRetVal = objBusiness.BusinessUpdate(Business)
        mudtBusiness = Business
        mblnValueChange = False
      End If
    Catch excError As Exception
      Throw excError
    End Try
  End Sub

  ''' <summary>
  ''' Decides what closing means for each mode. In update mode with edits, it offers to save. In add
  ''' mode with edits, Yes deletes the placeholder record inserted at the start and No cancels the
  ''' close. In add mode without edits, it deletes the placeholder silently. In atDelete mode, which
  ''' Exit and Delete set, nothing is done.
  ''' </summary>
  Private Sub frmBase_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Try
      If menmActionType = frmMain.enmActionTypes.atUpdate Then
        If mblnValueChange Then
          If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
            UpdateBusiness(ucBusinessView.BusinessGet)
          End If
        End If
      ElseIf (menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = True) Then
        If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
          Dim objFamily As New CBLBusiness
          objFamily.BusinessDelete(mudtBusiness.BusinessID)
        Else : e.Cancel = True
        End If
      ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
        Dim objBusiness As New CBLBusiness
        objBusiness.BusinessDelete(mudtBusiness.BusinessID)
        'Make sure that for adding we delete the record if nothing has been changed
      End If
      ' The edit-box handlers stay attached when the user chose to stay on the form, so later
      ' edits are still tracked.
      If e.Cancel = False Then
        AddHandlerToComboEditBox(ucBusinessView, False)
      End If
    Catch excError As Exception
      ' If saving fails in update mode with edits pending, the form stays open so the edits are
      ' not lost.
      If menmActionType = frmMain.enmActionTypes.atUpdate And mblnValueChange Then e.Cancel = True
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Shared by the Exit button on every tab. It saves pending edits in add or update mode;
  ''' UpdateBusiness writes only when the flag is set. It then switches to atDelete, so the Closing
  ''' handler takes none of its branches and a record added in add mode is kept.
  ''' </summary>
  Private Sub ExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnExitBuilding.Click, _
                                btnExitDoc.Click, btnExitSubst.Click, _
                                btnExitCensus.Click, btnExitImage.Click, btnExitResearch.Click, _
                                btnExit.Click
    Try
      Select Case menmActionType
        Case frmMain.enmActionTypes.atAdd
          UpdateBusiness(ucBusinessView.BusinessGet)
        Case frmMain.enmActionTypes.atUpdate
          UpdateBusiness(ucBusinessView.BusinessGet)
      End Select
      menmActionType = frmMain.enmActionTypes.atDelete
      ' Close is reached only when the save succeeded. On any exception below, the form stays
      ' open.
      Me.Close()
    Catch oleError As OleDb.OleDbException
      If oleError.ErrorCode = -2147467259 Then   'used an existing ID number
        MsgBox("Please choose another Alternate ID. The number that you have entered is already in use in this database.", MsgBoxStyle.Critical, "Invalid Entry")
      Else
        MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
               "Source: " & oleError.TargetSite.ReflectedType.Name & "." & oleError.TargetSite.Name & ControlChars.CrLf & _
               "Description: " & oleError.Message, MsgBoxStyle.Critical, "Error")
      End If
    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Shared by the Cancel button on every tab. It copies the view's current contents into
  ''' mudtBusiness without saving them, so the caller receives them through BusinessManage. The mode
  ''' is left as it is, so the Closing handler still applies its prompts or deletes.
  ''' </summary>
  Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel6.Click, _
                                                                btnCancel5.Click, btnCancel4.Click, _
                                                                btnCancel3.Click, btnCancel2.Click, btnCancel1.Click, _
                                                                btnCancel.Click
    mudtBusiness = ucBusinessView.BusinessGet()
    mblnCancel = True
    Me.Close()
  End Sub

  ''' <summary>
  ''' Shared by the Link button on every tab. The button's name picks the view type and the title.
  ''' The view's rows are filtered to document types that can relate to a business, and frmLink lets
  ''' the user pick one. The chosen record is then linked to this business by the class that handles
  ''' that kind of record. The active grid is refreshed afterwards, whether or not anything was
  ''' linked.
  ''' </summary>
  Private Sub btnLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLinkBuilding.Click, _
                                btnLinkDoc.Click, btnLinkCensusSubst.Click, btnLinkCensus.Click, _
                                btnLinkImage.Click, btnLinkResearch.Click
    Try
      Dim objCommon As New CBLCommon
      Dim objLink As CBLLink
      Dim objDataSet As New DataSet
      Dim dstResult As DataSet
      Dim intType As CBLCommon.enmViewTypes
      Dim frmLink As frmLink
      Dim strTitle As String
      Dim dtpType As CBLDoc.DocTypeEnum
      Dim drwCopy As DataRow
      Dim objCensus As CBLCensus
      Dim doctypeDB As CBLDoc.DocTypeEnum
      Dim objImage As CBLImage
      Dim linkType As CBLDoc.DocTypeEnum
      ' sender.name is resolved late-bound. A sender not listed here leaves intType and strTitle
      ' unset.
      Select Case sender.name
        Case btnLinkBuilding.Name
          intType = CBLCommon.enmViewTypes.vtBuildings
          strTitle = "Buildings"
        Case btnLinkCensus.Name
          intType = CBLCommon.enmViewTypes.vtAllCensuses
          strTitle = "Censuses"
        Case btnLinkCensusSubst.Name
          intType = CBLCommon.enmViewTypes.vtCensusSubst
          strTitle = "Substs"
        Case btnLinkDoc.Name
          intType = CBLCommon.enmViewTypes.vtDocuments
          strTitle = "Documents"
        Case btnLinkImage.Name
          intType = CBLCommon.enmViewTypes.vtImages
          strTitle = "Image"
        Case btnLinkResearch.Name
          intType = CBLCommon.enmViewTypes.vtResearch
          strTitle = "Researches"
      End Select
      dstResult = objCommon.ViewDataGet(intType, CBLDoc.DocTypeEnum.dtNothing)

      'Filter the DataSet with the particular business types
      objDataSet = dstResult.Clone
      For Each drwCopy In dstResult.Tables(0).Rows
        dtpType = CType(drwCopy("DocumentTypeID"), CBLDoc.DocTypeEnum)
        Select Case dtpType
          Case CBLDoc.DocTypeEnum.dtBuilding, CBLDoc.DocTypeEnum.dtTaxRecord, _
          CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtDeed, _
          CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtUS1850ManCensus, _
          CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
          CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
          CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, _
          CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, _
          CBLDoc.DocTypeEnum.dtDirBusFarm, CBLDoc.DocTypeEnum.dtPhoto, _
          CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtMapBus, _
          CBLDoc.DocTypeEnum.dtResearch
            objDataSet.Tables(0).ImportRow(drwCopy)
        End Select
      Next

      frmLink = New frmLink
      frmLink.ShowModal(objDataSet, "", "", strTitle)
      objLink = New CBLLink
      ' An empty LinkID means nothing was picked, so no link is made.
      If frmLink.LinkID.Length > 0 Then
        Select Case sender.name
          Case btnLinkCensus.Name
            objCensus = New CBLCensus
            ' Census links go through CensusTypeConvert first, so a pick of an all-censuses type
            ' is stored as a concrete census type.
            objCensus.CensusLink(CensusTypeConvert(CType(frmLink.DocumentTypeID, CBLDoc.DocTypeEnum)), frmLink.LinkID, mudtBusiness.BusinessID, "Business", -1)
          Case btnLinkBuilding.Name, btnLinkCensusSubst.Name, btnLinkDoc.Name
            ' IDs 122 and 123 are linked as dtDirBusPopulation and dtDirBusFarm. Any other ID is
            ' linked as its own type.
            If frmLink.DocumentTypeID = 122 Then
              doctypeDB = CBLDoc.DocTypeEnum.dtDirBusPopulation
            ElseIf frmLink.DocumentTypeID = 123 Then
              doctypeDB = CBLDoc.DocTypeEnum.dtDirBusFarm
            Else
              doctypeDB = CType(frmLink.DocumentTypeID, CBLDoc.DocTypeEnum)
            End If
            objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, frmLink.LinkID, mudtBusiness.BusinessID, doctypeDB)
          Case btnLinkImage.Name
            ' IDs 129 and 127 (plain map and photo) are linked as their business variants. Any
            ' other ID is used as its own type.
            If frmLink.DocumentTypeID = 129 Then
              linkType = CBLDoc.DocTypeEnum.dtMapBus
            ElseIf frmLink.DocumentTypeID = 127 Then
              linkType = CBLDoc.DocTypeEnum.dtPhotoBus
            Else
              linkType = CType(frmLink.DocumentTypeID, CBLDoc.DocTypeEnum)
            End If
            objImage = New CBLImage
            objImage.Link(linkType, frmLink.LinkID, mudtBusiness.BusinessID)
          Case btnLinkResearch.Name
            ' Research logs are linked with -1 as the document type.
            objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, frmLink.LinkID, mudtBusiness.BusinessID, -1)
        End Select
      End If

      tabBusiness_Click(New Object, New System.EventArgs)
    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Shared by the Unlink button on every tab. If the grid has no selection, the user is warned and
  ''' the method returns without a refresh. Otherwise the link for the grid's current row,
  ''' identified by its "ID" cell, is removed and the active grid is refreshed.
  ''' </summary>
  Private Sub btnUnLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnLinkBuilding.Click, _
                                btnUnLinkDoc.Click, btnUnLinkCensusSubst.Click, btnUnLinkCensus.Click, _
                                btnUnLinkImage.Click, btnUnLinkResearch.Click
    Try
      Dim objCommon As New CBLCommon
      Dim objLink As New CBLLink
      Dim objDataSet As New DataSet
      Dim intRetVal As Integer
      Dim objCensus As CBLCensus
      Select Case sender.name
        Case btnUnLinkBuilding.Name
          If grdBuilding.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          intRetVal = objLink.UnLink(CBLLink.LinkTypeEnum.ltBusinessToDocument, CInt(grdBuilding.GetRow.Cells("ID").Value), -1)
        Case btnUnLinkCensus.Name
          If grdCensus.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          objCensus = New CBLCensus
          ' Census links are removed through CBLCensus, which also needs the row's DocumentTypeID.
          ' Every other tab goes through CBLLink.
          objCensus.CensusUnLink(CType(grdCensus.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum), CInt(grdCensus.GetRow.Cells("ID").Value))
        Case btnUnLinkCensusSubst.Name
          If grdCenSubst.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          intRetVal = objLink.UnLink(CBLLink.LinkTypeEnum.ltBusinessToDocument, CInt(grdCenSubst.GetRow.Cells("ID").Value), -1)
          If grdCenSubst.GetRow Is Nothing Then
            Exit Sub
          End If
        Case btnUnLinkDoc.Name
          If grdDoc.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          intRetVal = objLink.UnLink(CBLLink.LinkTypeEnum.ltBusinessToDocument, CInt(grdDoc.GetRow.Cells("ID").Value), -1)
          If grdDoc.GetRow Is Nothing Then
            Exit Sub
          End If
        Case btnUnLinkImage.Name
          If grdImage.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          ' Image links use the photo-file link type. Buildings, substitutes, documents and
          ' research use the document link type.
          intRetVal = objLink.UnLink(CBLLink.LinkTypeEnum.ltBusinessToPhotoFile, CInt(grdImage.GetRow.Cells("ID").Value), -1)
          If grdImage.GetRow Is Nothing Then
            Exit Sub
          End If
        Case btnUnLinkResearch.Name
          If grdResearch.SelectedItems.Count = 0 Then
            MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action")
            Exit Sub
          End If
          intRetVal = objLink.UnLink(CBLLink.LinkTypeEnum.ltBusinessToDocument, CInt(grdResearch.GetRow.Cells("ID").Value), -1)
          If grdResearch.GetRow Is Nothing Then
            Exit Sub
          End If
      End Select
      tabBusiness_Click(New Object, New System.EventArgs)
    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Maps the two "all censuses" types to a concrete census type: dtAllCensusesHeadOfHousehold
  ''' becomes dtUS1840Census and dtAllCensusesEveryMember becomes dtUS1900Census. Every other type
  ''' is returned unchanged.
  ''' </summary>
  Private Function CensusTypeConvert(ByVal docid As CBLDoc.DocTypeEnum) As CBLDoc.DocTypeEnum
    Select Case docid
      Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
        Return CBLDoc.DocTypeEnum.dtUS1840Census
      Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
        Return CBLDoc.DocTypeEnum.dtUS1900Census
      Case Else
        Return docid
    End Select
  End Function

  ''' <summary>
  ''' Turns the view's text boxes, the related-record tabs and the main buttons on or off together.
  ''' DeleteBusiness turns them off, and BusinessClick turns them back on for a new record.
  ''' </summary>
  Private Sub ControlsEnabled(ByVal Value As Boolean)
    ucBusinessView.txtAltID.Enabled = Value
    ucBusinessView.txtBusinessID.Enabled = Value
    ucBusinessView.txtBusinessName.Enabled = Value
    ucBusinessView.txtDateClosed.Enabled = Value
    ucBusinessView.txtDateOpened.Enabled = Value
    ucBusinessView.txtOwnerName.Enabled = Value
    ucBusinessView.txtRemarks.Enabled = Value
    tpBuildings.Enabled = Value
    tpCensuses.Enabled = Value
    tpDocuments.Enabled = Value
    tpImages.Enabled = Value
    tpResearch.Enabled = Value
    tpSubst.Enabled = Value
    btnBusiness.Enabled = Value
    btnCancel.Enabled = Value
    btnDelete.Enabled = Value
    btnExit.Enabled = Value
  End Sub

  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    Try
      Cursor = Cursors.WaitCursor
      ' Pending edits are saved first, so the report shows what is on screen. The report is keyed
      ' by the numeric form of BusinessID.
      UpdateBusiness(ucBusinessView.BusinessGet())

      Dim objReport As New frmReportView
      objReport.ShowBusinessReport(CInt(mudtBusiness.BusinessID))
      Cursor = Cursors.Arrow
    Catch excError As Exception
      ' The wait cursor is reset on failure as well.
      Cursor = Cursors.Arrow
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Links an image file to this business. Plain map and photo types are changed to their business
  ''' variants first, the same mapping btnLink_Click applies, and the images grid is refreshed
  ''' afterwards.
  ''' </summary>
  Private Sub PerformLink(ByVal doctype As CBLDoc.DocTypeEnum, ByVal id As Integer)
    Try
      Dim objLink As New CBLLink

      If doctype = CBLDoc.DocTypeEnum.dtMap Then
        doctype = CBLDoc.DocTypeEnum.dtMapBus
      ElseIf doctype = CBLDoc.DocTypeEnum.dtPhoto Then
        doctype = CBLDoc.DocTypeEnum.dtPhotoBus
      End If
      Dim objImage As New CBLImage()
      objImage.Link(doctype, id.ToString, mudtBusiness.BusinessID)
      tabBusiness_Click(New Object, New System.EventArgs)

    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' Opens frmPhoto to create a new business photo. A positive LastPhotoID means a photo was saved,
  ''' and only then is it linked. The grid is refreshed either way.
  ''' </summary>
  Private Sub btnAddPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPhoto.Click
    Dim frmPhoto As New frmPhoto
    frmPhoto.ShowModal(CBLDoc.DocTypeEnum.dtPhotoBus, frmMain.enmActionTypes.atAdd, -1, False)
    If frmPhoto.LastPhotoID > 0 Then
      PerformLink(CBLDoc.DocTypeEnum.dtPhotoBus, frmPhoto.LastPhotoID)
    End If
    tabBusiness_Click(New Object, New System.EventArgs)
  End Sub

  ''' <summary>
  ''' Same as btnAddPhoto_Click, but for a business map.
  ''' </summary>
  Private Sub btnAddMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMap.Click
    Dim frmPhoto As New frmPhoto
    frmPhoto.ShowModal(CBLDoc.DocTypeEnum.dtMapBus, frmMain.enmActionTypes.atAdd, -1, False)
    If frmPhoto.LastPhotoID > 0 Then
      PerformLink(CBLDoc.DocTypeEnum.dtMapBus, frmPhoto.LastPhotoID)
    End If
    tabBusiness_Click(New Object, New System.EventArgs)
  End Sub

  ''' <summary>
  ''' Opens the edit form for the grid's current row. The form is chosen by the active tab and, on
  ''' most tabs, by the row's DocumentTypeID. The method returns silently when the grid is empty or
  ''' has no current row, and it refuses to edit more than one selected item. Errors from the edit
  ''' forms are shown here instead of being passed back to the caller.
  ''' </summary>
  Private Sub ProcessEditItem(ByRef grid As Janus.Windows.GridEX.GridEX)
    Dim intFirstRow As Integer
    Dim intCurrentRow As Integer

    intFirstRow = grid.FirstRow
    If grid.RowCount = 0 Then Exit Sub
    If grid.GetRow Is Nothing Then
      Exit Sub
    Else
      If grid.SelectedItems.Count > 1 Then
        MessageBox.Show("Only one item can be edited at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
      Else

        intCurrentRow = grid.Row
        Try
          Dim objCommon As New CBLCommon

          Select Case tabBusiness.SelectedTab.Name
            Case tpCensuses.Name
              Dim lngDocumentID As Long = CLng(grid.GetRow.Cells("DocumentID").Value)
              Dim lngDocumentTypeID As Long = CLng(grid.GetRow.Cells("DocumentTypeID").Value)
              Select Case lngDocumentTypeID
                ' Census type IDs are sent to one of three forms by plain numeric lists and
                ' ranges. An ID in none of them opens nothing.
                Case 3, 104, 103
                  Dim frm0000SearchCensusSearch As New frm0000All
                  frm0000SearchCensusSearch.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocumentTypeID, CBLDoc.DocTypeEnum), CInt(lngDocumentID), "")
                Case 51 To 68, 126, 138, 141
                  Dim frmFindCanCensus As New frmCanadaCensus
                  frmFindCanCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocumentTypeID, CBLDoc.DocTypeEnum), CInt(lngDocumentID), "")
                Case 69 To 93, 105 To 113
                  Dim frmUS As New frmUSCensus
                  frmUS.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocumentTypeID, CBLDoc.DocTypeEnum), CInt(lngDocumentID), "")
              End Select
            Case tpSubst.Name
              Dim strDocumentID As String = CStr(grid.GetRow.Cells("DocumentID").Value)
              Dim lngDocumentTypeID As CBLDoc.DocTypeEnum = CType(grid.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum)
              ' Select Case uses the first matching Case. Directory-type rows open frmDirectory.
              ' The valuation, tithe and voters-list types open frmDocument with that same type.
              Select Case lngDocumentTypeID
                Case CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirReligious, _
                     CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirSchool, _
                     CBLDoc.DocTypeEnum.dtDirBusFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                     CBLDoc.DocTypeEnum.dtTaxRecord
                  Dim frmDir As New frmDirectory
                  frmDir.ShowModal(lngDocumentTypeID, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case CBLDoc.DocTypeEnum.dtIrishValuation
                  Dim frmVal As New frmDocument
                  frmVal.ShowModal(CBLDoc.DocTypeEnum.dtIrishValuation, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case CBLDoc.DocTypeEnum.dtTaxRecord
                  Dim frmVal As New frmDocument
                  frmVal.ShowModal(CBLDoc.DocTypeEnum.dtTaxRecord, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case CBLDoc.DocTypeEnum.dtIrishTithe
                  Dim frmVal As New frmDocument
                  frmVal.ShowModal(CBLDoc.DocTypeEnum.dtIrishTithe, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case CBLDoc.DocTypeEnum.dtVotersList
                  Dim frmVal As New frmDocument
                  frmVal.ShowModal(CBLDoc.DocTypeEnum.dtVotersList, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
              End Select
            Case tpDocuments.Name
              Dim frmDoc As New frmDocument
              Dim strDocumentID As String = CStr(grid.GetRow.Cells("DocumentID").Value)
              ' Raw type IDs 11 to 21 are each mapped to a document type for frmDocument. Any
              ' other value opens nothing.
              Select Case grid.GetRow.Cells("DocumentTypeID").Value
                Case 11 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 12 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtBirthRecord, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 13 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtCorrespondence, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 14 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeathRecord, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 15 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeed, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 16 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtFuneralRecord, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 17 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtMarriageRecord, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 18 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtNaturalization, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 19 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListEarly, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 20 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListLater, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
                Case 21 : frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtSSDI, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
              End Select
            Case tpImages.Name
              'The documentID contains ID of the Photo/Image Link field.
              Dim strDocumentID As String = CStr(grid.GetRow.Cells("PhotoFileID").Value)
              Dim DocumentTypeID As CBLDoc.DocTypeEnum = CType(grid.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum)
              Select Case DocumentTypeID
                Case CBLDoc.DocTypeEnum.dtSourcesDocument
                  Dim frmImg As New frmPhoto
                  frmImg.ShowModal(DocumentTypeID, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID), True)
                Case Else
                  Dim frmImg As New frmPhoto
                  frmImg.ShowModal(DocumentTypeID, frmMain.enmActionTypes.atUpdate, CInt(strDocumentID), True)
              End Select
            Case tpBuildings.Name
              Dim objBuilding As New frmBuildings
              Dim strDocumentID As String = CStr(grid.GetRow.Cells("DocumentID").Value)
              ' Building rows always open as dtBuilding, whatever the row's own type.
              objBuilding.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtBuilding, CInt(strDocumentID), "")
            Case tpResearch.Name
              Dim strDocumentID As String = CStr(grid.GetRow.Cells("DocumentID").Value)
              Dim frmRes As New frmResearch
              ' Research rows open with their own DocumentTypeID.
              frmRes.ShowModal(CType(grid.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum), frmMain.enmActionTypes.atUpdate, CInt(strDocumentID))
          End Select
        Catch excError As Exception
          MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                 "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
                 "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Handles the Edit menu item and a double-click on any grid. The editor may add or remove rows,
  ''' so after it closes the grid is refilled and the cursor goes back to the row it was on. If that
  ''' index is now past the end, it steps back one row. For example, with row index 4 and only 4
  ''' rows left, 4 &gt;= 4, so the cursor moves to row 3.
  ''' </summary>
  Private Sub toolstripmenuitemEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolstripmenuitemEdit.Click, grdImage.DoubleClick, grdResearch.DoubleClick, _
      grdDoc.DoubleClick, grdCenSubst.DoubleClick, grdCensus.DoubleClick, grdBuilding.DoubleClick
    ' Stays at -1 when no tab case matches, so no row is positioned.
    Dim intRowIndex As Integer = -1
    Try
      Dim objCommon As New CBLCommon
      Select Case tabBusiness.SelectedTab.Name
        Case tpCensuses.Name
          intRowIndex = grdCensus.Row()
          ProcessEditItem(grdCensus)
          objCommon.BaseGridFill(grdCensus, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmCensuses, mudtBusiness.BusinessID)
          If grdCensus.SelectedItems.Count > 0 Then grdCensus.SelectedItems.Remove(grdCensus.SelectedItems(0))
          If intRowIndex >= grdCensus.RowCount Then intRowIndex = intRowIndex - 1
          ' An index of -1 is never assigned, which covers a grid that had no current row.
          If intRowIndex > -1 Then grdCensus.Row() = intRowIndex
        Case tpSubst.Name
          intRowIndex = grdCenSubst.Row()
          ProcessEditItem(grdCenSubst)
          objCommon.BaseGridFill(grdCenSubst, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmCensusSubt, mudtBusiness.BusinessID)
          If grdCenSubst.SelectedItems.Count > 0 Then grdCenSubst.SelectedItems.Remove(grdCenSubst.SelectedItems(0))
          If intRowIndex >= grdCenSubst.RowCount Then intRowIndex = intRowIndex - 1
          If intRowIndex > -1 Then grdCenSubst.Row() = intRowIndex
        Case tpDocuments.Name
          intRowIndex = grdDoc.Row()
          ProcessEditItem(grdDoc)
          objCommon.BaseGridFill(grdDoc, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmDocuments, mudtBusiness.BusinessID)
          If grdDoc.SelectedItems.Count > 0 Then grdDoc.SelectedItems.Remove(grdDoc.SelectedItems(0))
          If intRowIndex >= grdDoc.RowCount Then intRowIndex = intRowIndex - 1
          If intRowIndex > -1 Then grdDoc.Row() = intRowIndex
        Case tpImages.Name
          intRowIndex = grdImage.Row
          ProcessEditItem(grdImage)
          objCommon.BaseGridFill(grdImage, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmImages, mudtBusiness.BusinessID)
          ' The images grid is sorted again after the refill, so the index restored below points
          ' into the sorted order.
          SortGridByColumn(grdImage, "Image #", Janus.Windows.GridEX.SortOrder.Ascending)
          If grdImage.SelectedItems.Count > 0 Then grdImage.SelectedItems.Remove(grdImage.SelectedItems(0))
          If intRowIndex >= grdImage.RowCount Then intRowIndex = intRowIndex - 1
          If intRowIndex > -1 Then grdImage.Row = intRowIndex
        Case tpBuildings.Name
          intRowIndex = grdBuilding.Row()
          ProcessEditItem(grdBuilding)
          objCommon.BaseGridFill(grdBuilding, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmBuildings, mudtBusiness.BusinessID)
          If grdBuilding.SelectedItems.Count > 0 Then grdBuilding.SelectedItems.Remove(grdBuilding.SelectedItems(0))
          If intRowIndex >= grdBuilding.RowCount Then intRowIndex = intRowIndex - 1
          If intRowIndex > -1 Then grdBuilding.Row = intRowIndex
        Case tpResearch.Name
          intRowIndex = grdResearch.Row()
          ProcessEditItem(grdResearch)
          objCommon.BaseGridFill(grdResearch, CBLCommon.BaseModeEnum.bmBusiness, BaseBusinessModesEnum.bmResearchLogs, mudtBusiness.BusinessID)
          SortGridByColumn(grdResearch, "Log ID", Janus.Windows.GridEX.SortOrder.Ascending)
          If grdResearch.SelectedItems.Count > 0 Then grdResearch.SelectedItems.Remove(grdResearch.SelectedItems(0))
          If intRowIndex >= grdResearch.RowCount Then intRowIndex = intRowIndex - 1
          If intRowIndex > -1 Then grdResearch.Row = intRowIndex
      End Select

    Catch excError As Exception
      MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
             "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
             "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  ''' <summary>
  ''' The grid context menu is not opened on the Info tab, because that tab has no grid to act on.
  ''' </summary>
  Private Sub cmsGrids_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsGrids.Opening
    If tabBusiness.SelectedTab Is tpInfo Then
      e.Cancel = True
    Else
      toolstripmenuitemEdit.Enabled = True
    End If
  End Sub

  Private Sub frmBaseBusiness_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    ' Focus is set in Shown, which fires once the form is visible, because it cannot take effect
    ' before then.
    ucBusinessView.txtAltID.Focus()
  End Sub

End Class
