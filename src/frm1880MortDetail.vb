' Edits one row of the 1880 mortality census in a modal dialog. ShowModal loads the dictionary
' lists and the record, then fills the text boxes and lookup combos, and can replace those values
' with another record's to copy from. FormDataGet writes the controls back into the held
' USCensusDetails structure, and both the Exit button and the closing prompt pass it to
' CBLCensus.CensusUpdate. mblnValueChange is the shared unsaved-changes flag; it is cleared after
' loading and after each save so the Closing handler prompts only for later edits. When
' RequireName is set, both save paths refuse to proceed until a surname or given name is present.
Option Explicit On

Imports System.ComponentModel

Imports Clooz.CBLCensus
Imports Clooz.CBLDictionary.DictionaryModesEnum
Imports Clooz.CBLDoc
Imports Clooz.CBLDoc.DocTypeEnum
Imports Clooz.MComboFly

Public Class frm1880MortDetail

    Private dsCensus As New DataSet
    Private daCensus1 As OleDb.OleDbDataAdapter
    Private strPerson

    Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

    End Sub

    ''' <summary>
    ''' When True, both save paths and the closing check reject an entry whose surname and
    ''' given-name combos are blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False ' this is to require a name in the census9
    ''' <summary>
    ''' The Closing handler reads this unsaved-changes flag. ShowModal, btnExit and btnCancel reset
    ''' it to False, so loading, saving or cancelling does not trigger the save prompt.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' This is the record being edited. It is loaded in ShowModal, overwritten field by field in
    ''' FormDataGet before each save, and returned by DetailData so the caller can read the saved
    ''' values once ShowModal returns.
    ''' </summary>
    Private mudtUSCensusDetail As USCensusDetails
    Private mclsDict As New CBLDictionary
    Dim menmDocType As DocTypeEnum
    ''' <summary>
    ''' ShowModal replaces this with the caller's form, which must be a frmUSCensus or the CType
    ''' fails.
    ''' </summary>
    Dim mclsForm As New frmUSCensus
    ''' <summary>
    ''' These dictionary datasets are filled in ControlsInit and bound to the combos. City, county
    ''' and state each back two combos, one for each location.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsPlace As New DataSet
    Public mdsCity As New DataSet
    Public mdsState As New DataSet
    Public mdsCounty As New DataSet
    Public mdsName As New DataSet


#Region " Our Code"

  ' Property holds the passed detail data structure
    Public ReadOnly Property DetailData() As USCensusDetails
        Get
            DetailData = Me.mudtUSCensusDetail
        End Get
    End Property
    ' Property to set the data require to be set in the detail form.
    Public Property RequireName() As Boolean
        Get
      RequireName = Me.mbRequireName
    End Get
    Set(ByVal Value As Boolean)
      Me.mbRequireName = Value
    End Set
  End Property

  ' Show method
  '---------------------------------------------------------------
  Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, ByVal DocType As DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
    ' Handlers are attached before the controls are cleared and filled. The matching removal, with
    ' False, happens in the Closing handler once the close is not cancelled.
    Me.mclsForm = CType(Form, frmUSCensus)
    Me.menmDocType = DocType
    AddHandlerToComboEditBox(Me, True)
    ' Init controls
    ControlsInit()
    ' Fill controls
    Dim clsCensus As New CBLCensus
    ' ControlsInit has already run, so the combos hold their dictionary lists before FormDataFill
    ' selects entries by ID. The record is read with ID converted to Integer, and the 15 is passed
    ' unchanged to USCensusGet.
    Me.mudtUSCensusDetail = CType(clsCensus.USCensusGet(Me.menmDocType, CType(ID, Integer), 15), USCensusDetails)
    Me.FormDataFill(Me.mudtUSCensusDetail)
    ' With a copy source, the form is cleared and refilled from the other record, but
    ' mudtUSCensusDetail still holds record ID, so a save writes the copied values into record ID.
    ' Example: ShowModal(f, 40, t, 12) edits record 40 with record 12's page, places and lookups,
    ' while line, age, sex and given name stay blank.
    If CopyDataID <> -1 Then
      MCommon.FormDataClear(Me)
      Dim tmp As USCensusDetails = CType(clsCensus.USCensusGet(Me.menmDocType, CopyDataID, 15), USCensusDetails)
      Me.FormDataFillCopy(tmp)
    End If
    ' The flag is reset after all programmatic filling, so the Closing prompt starts from a clean
    ' state.
    Me.mblnValueChange = False
    ' ShowDialog blocks until the form closes, so ShowModal returns only after a save, a cancel or
    ' a close.
    MyBase.ShowDialog()
  End Sub

  ' Control Init procedures
  '---------------------------------------------------------------
  Private Sub ControlsInit()
    MCommon.FormDataClear(Me)
    ' Page is limited to 4 characters on entry, although FormDataGet pads it to width 5 when
    ' saving.
    Me.txtPage.MaxLength = 4
    Me.txtRemarks.MaxLength = 65535
    Me.mdsGiven = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
    Me.mdsSurname = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
    Me.mdsOccupation = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
    Me.mdsPlace = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
    Me.mdsCity = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
    Me.mdsState = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
    Me.mdsCounty = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
    Me.mdsName = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
    ' Each combo gets its dataset plus an ID column and a display column. FormDataFill sets
    ' SelectedValue to these IDs, and FormDataGet reads it back as the stored ID.
    MCommon.ComboInit(Me.cboSurname, Me.mdsSurname, "SurnameID", "Surname")
    MCommon.ComboInit(Me.cboOccupation, Me.mdsOccupation, "OccupationID", "Occupation")
    MCommon.ComboInit(Me.cboGiven, Me.mdsGiven, "GivenID", "AlternateGiven")
    MCommon.ComboInit(Me.cboPlace, Me.mdsPlace, "PlaceID", "Place")
    MCommon.ComboInit(Me.cboCity, Me.mdsCity, "CityID", "City")
    MCommon.ComboInit(Me.cboCounty1, Me.mdsCounty, "CountyID", "County")
    MCommon.ComboInit(Me.cboState1, Me.mdsState, "StateID", "State")
    MCommon.ComboInit(Me.cboCity2, Me.mdsCity, "CityID", "City")
    MCommon.ComboInit(Me.cboCounty2, Me.mdsCounty, "CountyID", "County")
    MCommon.ComboInit(Me.cboState2, Me.mdsState, "StateID", "State")
    MCommon.ComboInit(Me.cboName, Me.mdsName, "NameID", "Name")
    ' cboDeath gets a month list rather than a dictionary; FormDataFill and FormDataGet move its
    ' value to and from BirthMonth.
    MCommon.MonthComboFill(Me.cboDeath)
  End Sub

  ' This procedure is used to display a old detail in the form
  '---------------------------------------------------------------
  Private Sub FormDataFill(ByVal USCensusDetail As USCensusDetails)
    ' Fill controls with data
    '---------------------------------------------------------------
    Me.txtAge.Text = USCensusDetail.Age
    ' Line and Page are trimmed here, which removes any whitespace padding that PaddedStr added
    ' when they were saved.
    Me.txtLine.Text = USCensusDetail.Line.Trim
    Me.txtPage.Text = USCensusDetail.Page.Trim
    Me.txtFam.Text = USCensusDetail.Fam
    Me.txtColor.Text = USCensusDetail.Color
    Me.txtSex.Text = USCensusDetail.Sex
    Me.txtWD.Text = USCensusDetail.Wd
    Me.txtFatherPlace.Text = USCensusDetail.FatherPlace
    Me.txtBirthPlace.Text = USCensusDetail.BirthPlace
    Me.txtCauseOfDeath.Text = USCensusDetail.Cause
    Me.txtMonthPlace.Text = USCensusDetail.MotherPlace
    Me.txtResident.Text = USCensusDetail.Resident
    Me.txtRemarks.Text = USCensusDetail.Remarks
    ' A zero ID means no entry. IIf turns 0 into Nothing so the combo shows no selection, while
    ' any other ID, such as 12, is boxed and selected. IIf evaluates both branches, which does no
    ' harm here because both are plain values.
    Me.cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, CType(USCensusDetail.SurnameID, Object))
    Me.cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, CType(USCensusDetail.OccupationID, Object))
    Me.cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, CType(USCensusDetail.GivenID, Object))
    Me.cboPlace.SelectedValue = IIf(USCensusDetail.PlaceID = 0, Nothing, CType(USCensusDetail.PlaceID, Object))
    Me.cboCity.SelectedValue = IIf(USCensusDetail.Town1ID = 0, Nothing, CType(USCensusDetail.Town1ID, Object))
    Me.cboCounty1.SelectedValue = IIf(USCensusDetail.County1ID = 0, Nothing, CType(USCensusDetail.County1ID, Object))
    Me.cboState1.SelectedValue = IIf(USCensusDetail.State1ID = 0, Nothing, CType(USCensusDetail.State1ID, Object))
    Me.cboCity2.SelectedValue = IIf(USCensusDetail.Town2ID = 0, Nothing, CType(USCensusDetail.Town2ID, Object))
    Me.cboCounty2.SelectedValue = IIf(USCensusDetail.County2ID = 0, Nothing, CType(USCensusDetail.County2ID, Object))
    Me.cboState2.SelectedValue = IIf(USCensusDetail.State2ID = 0, Nothing, CType(USCensusDetail.State2ID, Object))
    Me.cboDeath.SelectedValue = IIf(USCensusDetail.BirthMonth = 0, Nothing, CType(USCensusDetail.BirthMonth, Object))
    Me.cboName.SelectedValue = IIf(USCensusDetail.PhysicianID = 0, Nothing, CType(USCensusDetail.PhysicianID, Object))
  End Sub

  ''' <summary>
  ''' Only household and location data are copied. Line, Age, Sex and the given name are skipped, so
  ''' they keep the blank state left by FormDataClear in ShowModal.
  ''' </summary>
  Private Sub FormDataFillCopy(ByVal USCensusDetail As USCensusDetails)
    ' Fill controls with data
    '---------------------------------------------------------------
    Me.txtPage.Text = USCensusDetail.Page.Trim
    Me.txtFam.Text = USCensusDetail.Fam
    Me.txtColor.Text = USCensusDetail.Color
    Me.txtWD.Text = USCensusDetail.Wd
    Me.txtFatherPlace.Text = USCensusDetail.FatherPlace
    Me.txtBirthPlace.Text = USCensusDetail.BirthPlace
    Me.txtCauseOfDeath.Text = USCensusDetail.Cause
    Me.txtMonthPlace.Text = USCensusDetail.MotherPlace
    Me.txtResident.Text = USCensusDetail.Resident
    Me.txtRemarks.Text = USCensusDetail.Remarks
    Me.cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, CType(USCensusDetail.SurnameID, Object))
    Me.cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, CType(USCensusDetail.OccupationID, Object))
    Me.cboPlace.SelectedValue = IIf(USCensusDetail.PlaceID = 0, Nothing, CType(USCensusDetail.PlaceID, Object))
    Me.cboCity.SelectedValue = IIf(USCensusDetail.Town1ID = 0, Nothing, CType(USCensusDetail.Town1ID, Object))
    Me.cboCounty1.SelectedValue = IIf(USCensusDetail.County1ID = 0, Nothing, CType(USCensusDetail.County1ID, Object))
    Me.cboState1.SelectedValue = IIf(USCensusDetail.State1ID = 0, Nothing, CType(USCensusDetail.State1ID, Object))
    Me.cboCity2.SelectedValue = IIf(USCensusDetail.Town2ID = 0, Nothing, CType(USCensusDetail.Town2ID, Object))
    Me.cboCounty2.SelectedValue = IIf(USCensusDetail.County2ID = 0, Nothing, CType(USCensusDetail.County2ID, Object))
    Me.cboState2.SelectedValue = IIf(USCensusDetail.State2ID = 0, Nothing, CType(USCensusDetail.State2ID, Object))
    Me.cboDeath.SelectedValue = IIf(USCensusDetail.BirthMonth = 0, Nothing, CType(USCensusDetail.BirthMonth, Object))
    Me.cboName.SelectedValue = IIf(USCensusDetail.PhysicianID = 0, Nothing, CType(USCensusDetail.PhysicianID, Object))
  End Sub

  ' Exit procedure
  '---------------------------------------------------------------
  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    ' get form data
    '---------------------------------------------------------------
    Dim intCommand As Integer
    ' When RequireName is set, at least one of surname or given name is needed. Setting
    ' DialogResult to None keeps the modal dialog open so the user can add one.
    If Me.mbRequireName And _
        Me.cboSurname.Text.Trim = String.Empty And _
        Me.cboGiven.Text.Trim = String.Empty Then
      MessageBox.Show("A surname or given name must be entered to identify this person.", _
          "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      MyBase.DialogResult = System.Windows.Forms.DialogResult.None
      Exit Sub
    End If
    Try
      Me.mudtUSCensusDetail = Me.FormDataGet()
      ' Update data
      '---------------------------------------------------------------
      Dim CensusData As New CBLCensus
      ' The update is tagged with the dtUS1880MortCensus document type rather than the menmDocType
      ' passed to ShowModal.
      intCommand = CensusData.CensusUpdate(dtUS1880MortCensus, Me.mudtUSCensusDetail)
      ' Set return values
      '---------------------------------------------------------------
      ' value change property
      '---------------------------------------------------------------
      Me.mblnValueChange = False
      ' The flag is cleared before DialogResult becomes OK. Setting OK closes the dialog and
      ' raises Closing, which would otherwise prompt to save again.
      MyBase.DialogResult = System.Windows.Forms.DialogResult.OK
    Catch exp As Exception
      ' The error text names the method and declaring type from the exception's TargetSite. Close
      ' then raises Closing, which prompts again if the flag is still set.
      MsgBox("Project Name: CLOOZ." & vbCrLf _
                & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf _
                & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
      Me.Close()
    End Try
  End Sub

  ' Form data get
  '------------------------------------------------
  Private Function FormDataGet() As USCensusDetails

    ' Controls are copied into the held structure in place, so any fields this form does not edit
    ' keep the values read in ShowModal.
    Me.mudtUSCensusDetail.Line = MCommon.PaddedStr(Me.txtLine.Text, 5)
    Me.mudtUSCensusDetail.Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
    Me.mudtUSCensusDetail.Fam = Me.txtFam.Text
    Me.mudtUSCensusDetail.Color = Me.txtColor.Text
    Me.mudtUSCensusDetail.Sex = Me.txtSex.Text
    Me.mudtUSCensusDetail.Age = Me.txtAge.Text
    Me.mudtUSCensusDetail.Wd = Me.txtWD.Text
    Me.mudtUSCensusDetail.FatherPlace = Me.txtFatherPlace.Text
    Me.mudtUSCensusDetail.BirthPlace = Me.txtBirthPlace.Text
    Me.mudtUSCensusDetail.Remarks = Me.txtRemarks.Text
    Me.mudtUSCensusDetail.FatherPlace = Me.txtFatherPlace.Text
    Me.mudtUSCensusDetail.BirthPlace = Me.txtBirthPlace.Text
    Me.mudtUSCensusDetail.Cause = Me.txtCauseOfDeath.Text
    Me.mudtUSCensusDetail.MotherPlace = Me.txtMonthPlace.Text
    Me.mudtUSCensusDetail.Resident = Me.txtResident.Text

    ' An empty combo text stores 0, the same no-entry value that FormDataFill maps to no
    ' selection; otherwise the selected ID is stored. The surname and given-name texts are also
    ' stored beside their IDs.
    Me.mudtUSCensusDetail.SurnameID = IIf(Me.cboSurname.Text.Length = 0, 0, Me.cboSurname.SelectedValue)
    Me.mudtUSCensusDetail.OccupationID = IIf(Me.cboOccupation.Text.Length = 0, 0, Me.cboOccupation.SelectedValue)
    Me.mudtUSCensusDetail.GivenID = IIf(Me.cboGiven.Text.Length = 0, 0, Me.cboGiven.SelectedValue)
    Me.mudtUSCensusDetail.Surname = Me.cboSurname.Text
    Me.mudtUSCensusDetail.GivenName = Me.cboGiven.Text
    Me.mudtUSCensusDetail.PlaceID = IIf(Me.cboPlace.Text.Length = 0, 0, Me.cboPlace.SelectedValue)
    Me.mudtUSCensusDetail.Town1ID = IIf(Me.cboCity.Text.Length = 0, 0, Me.cboCity.SelectedValue)
    Me.mudtUSCensusDetail.Town2ID = IIf(Me.cboCity2.Text.Length = 0, 0, Me.cboCity2.SelectedValue)
    Me.mudtUSCensusDetail.County1ID = IIf(Me.cboCounty1.Text.Length = 0, 0, Me.cboCounty1.SelectedValue)
    Me.mudtUSCensusDetail.County2ID = IIf(Me.cboCounty2.Text.Length = 0, 0, Me.cboCounty2.SelectedValue)
    Me.mudtUSCensusDetail.State1ID = IIf(Me.cboState1.Text.Length = 0, 0, Me.cboState1.SelectedValue)
    Me.mudtUSCensusDetail.State2ID = IIf(Me.cboState2.Text.Length = 0, 0, Me.cboState2.SelectedValue)
    Me.mudtUSCensusDetail.BirthMonth = IIf(Me.cboDeath.Text.Length = 0, 0, Me.cboDeath.SelectedValue)
    Me.mudtUSCensusDetail.PhysicianID = IIf(Me.cboName.Text.Length = 0, 0, Me.cboName.SelectedValue)

    ' For the update stamp, today's date and the current user are used when IsFormDataFilled
    ' reports data in the form. Otherwise the stamp is GetDefDate with an empty user name.
    If IsFormDataFilled(Me) Then
      Me.mudtUSCensusDetail.UpdateDate = Now.Date
      Me.mudtUSCensusDetail.UpdatedBy = gstrUserName
    Else
      Me.mudtUSCensusDetail.UpdateDate = GetDefDate()
      Me.mudtUSCensusDetail.UpdatedBy = ""
    End If

    Return Me.mudtUSCensusDetail
  End Function

  ' Cancel procedure
  '------------------------------------------------
  Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' The flag is cleared so the Closing handler raised by Close skips the save prompt, and the
    ' edits are discarded.
    Me.mblnValueChange = False
    Me.Close()
  End Sub

  ' Closing event handler. MUST be removed in child form on closed.
  '---------------------------------------------------------------
  Private Sub frm1860Detail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' Any exception in this handler cancels the close, leaving the dialog open.
    Try
      'Test existing for value change
      ' -------------------------------------------------------------
      If Me.mblnValueChange Then
        Dim dlgMsg As MsgBoxResult = MsgBox("You have got unsaved data in the form." & vbCrLf _
                                                 & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
        If dlgMsg = MsgBoxResult.Yes Then
          If Me.mbRequireName And _
              Me.cboSurname.Text.Trim = String.Empty And _
              Me.cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", _
                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Cancelling the close keeps the dialog open so a name can be entered.
            e.Cancel = True
          Else
            ' Get form data
            ' -------------------------------------------------------------
            Me.mudtUSCensusDetail = Me.FormDataGet()
            ' Update data
            ' -------------------------------------------------------------
            Dim CensusData As New CBLCensus
            ' After this save, DialogResult is OK, and the name check below also sees that value.
            Dim intCommand = CensusData.CensusUpdate(dtUS1880MortCensus, Me.mudtUSCensusDetail)
            ' Set return values
            ' -------------------------------------------------------------
            MyBase.DialogResult = System.Windows.Forms.DialogResult.OK
          End If
        End If
      End If

      ' btnExit and the Yes answer above check the name before writing. Cancelling the close
      ' keeps the dialog open so a surname or given name can be added.
      If MyBase.DialogResult = Windows.Forms.DialogResult.OK And _
          Me.mbRequireName And _
          Me.cboSurname.Text.Trim = String.Empty And _
          Me.cboGiven.Text.Trim = String.Empty Then
        MessageBox.Show("A surname or given name must be entered to identify this person.", _
            "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
      End If

      ' Handlers are removed only when the form really closes, matching the
      ' AddHandlerToComboEditBox(Me, True) call in ShowModal, so a cancelled close leaves them
      ' attached.
      If Not e.Cancel Then
        AddHandlerToComboEditBox(Me, False)
      End If

    Catch exp As Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf _
                & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf _
                & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
      e.Cancel = True
    End Try
  End Sub
#End Region

End Class
