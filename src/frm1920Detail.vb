' Edits one 1920 US census detail record in a modal dialog. ShowModal binds the lookup combos,
' loads the record through CBLCensus, fills the controls, optionally replaces them with fields
' copied from a second record, and then shows the form. On Exit, or on a confirmed save while
' closing, FormDataGet writes the controls back into the shared mudtUSCensusDetail and
' CensusUpdate stores it. mblnValueChange marks unsaved edits for the Closing handler, and
' RequireName makes a surname or given name mandatory both for writing and for an OK close.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Janus.Windows.GridEX

Public Class frm1920Detail
  Inherits System.Windows.Forms.Form

  Private dsCensus As New DataSet
  ''' <summary>
  ''' When True, a record with blank surname and given name is not written, and an OK close is
  ''' refused.
  ''' </summary>
  Private mbRequireName As Boolean = False
  ''' <summary>
  ''' Cleared after loading, on save and on cancel; while True, the Closing handler asks whether to
  ''' save.
  ''' </summary>
  Public mblnValueChange As Boolean
  ''' <summary>
  ''' Holds the record loaded for ID. FormDataGet overwrites only the fields it lists, so every
  ''' other loaded field, such as the record's identity, survives into the update.
  ''' </summary>
  Private mudtUSCensusDetail As CBLCensus.USCensusDetails
  Private mclsDict As New CBLDictionary
  ''' <summary>
  ''' Replaced in ShowModal by the caller's form; the implicit narrowing there needs that form to be
  ''' a frmUSCensus, or it throws InvalidCastException.
  ''' </summary>
  Private mclsForm As New frmUSCensus
  ''' <summary>
  ''' ControlsInit loads these dictionary sets and hands each to its combo.
  ''' </summary>
  Public mdsGiven As New DataSet
  Public mdsSurname As New DataSet
  Public mdsOccupation As New DataSet
  Public mdsReligion As New DataSet
  Public mdsStreetName As New DataSet
  Public mdsRelation As New DataSet


  ''' <summary>
  ''' Read after ShowModal returns to get the record as last loaded or gathered by FormDataGet.
  ''' </summary>
  Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
    Get
      DetailData = mudtUSCensusDetail
    End Get
  End Property

  Public Property RequireName() As Boolean
    Get
      RequireName = mbRequireName
    End Get
    Set(ByVal Value As Boolean)
      mbRequireName = Value
    End Set
  End Property

  ''' <summary>
  ''' Combos are bound before filling so the SelectedValue assignments find their rows. A CopyDataID
  ''' other than -1 fills the form from that record, while mudtUSCensusDetail still holds ID's
  ''' record, so a save writes the copied values under record ID.
  ''' </summary>
  Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
    Dim udtUSCensusDetail As CBLCensus.USCensusDetails

    mclsForm = Form


    AddHandlerToComboEditBox(Me, True)

    ControlsInit()

    Dim clsCensus As New CBLCensus

    mudtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1920Census, ID, 15)


    FormDataFill(mudtUSCensusDetail)


    If CopyDataID <> -1 Then

      ' The clear drops ID's values so fields the copy skips stay blank instead of mixing two
      ' records.
      Call FormDataClear(Me)

      udtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1920Census, CopyDataID, 15)


      FormDataFillCopy(udtUSCensusDetail)


    End If

    ' Resetting here discards any change flag raised while the controls were filled in code.
    mblnValueChange = False

    Me.ShowDialog()

  End Sub

  ''' <summary>
  ''' Clears every control, caps input lengths, then loads the dictionaries and binds each combo to
  ''' an ID column and a text column, plus the month list.
  ''' </summary>
  Private Sub ControlsInit()

    Call FormDataClear(Me)

    txtDW.MaxLength = 10
    txtFarm.MaxLength = 10
    txtFM.MaxLength = 10
    txtOr.MaxLength = 10
    txtSex.MaxLength = 10
    txtAge.MaxLength = 10
    txtWD.MaxLength = 10
    txtOA.MaxLength = 10
    txtMotherTongue.MaxLength = 100
    txtFatherTongue.MaxLength = 100
    txtFatherPlace.MaxLength = 100
    txtTongue.MaxLength = 100   ' Language
    txtYears.MaxLength = 10
    txtBirthPlace.MaxLength = 100
    txtNAt.MaxLength = 10
    txtYearImmigranted.MaxLength = 10
    txtFam.MaxLength = 10
    txtLine.MaxLength = 10
    txtPage.MaxLength = 100
    txtDay.MaxLength = 10
    txtColor.MaxLength = 50
    txtIndustry.MaxLength = 100
    txtMotherPlace.MaxLength = 100
    txtStreetNumber.MaxLength = 10
    txtRemarks.MaxLength = 65535
    cboOccupation.TextBox.MaxLength = 100
    cboGiven.TextBox.MaxLength = 100
    cboStreetName.TextBox.MaxLength = 100
    cboSurname.TextBox.MaxLength = 100
    cboRelation.TextBox.MaxLength = 100

    mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
    mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
    mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
    mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
    mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

    Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
    Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
    Call ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
    Call ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
    Call ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
    Call MonthComboFill(cboMonth)

  End Sub

  Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

  End Sub

  ''' <summary>
  ''' The year label is fixed to "1920" rather than read from the record, and FormDataGet stores
  ''' that label into Year.
  ''' </summary>
  Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)

    txtNAt.Text = USCensusDetail.Nat
    txtIndustry.Text = USCensusDetail.Industry
    txtFarm.Text = USCensusDetail.Farm
    txtAge.Text = USCensusDetail.Age
    ' Line and Page are trimmed for display; FormDataGet passes them through PaddedStr with width
    ' 5 on save.
    txtLine.Text = USCensusDetail.Line.Trim
    txtPage.Text = USCensusDetail.Page.Trim
    txtDay.Text = USCensusDetail.Day
    lblDate.Text = "1920"
    txtYears.Text = USCensusDetail.Years
    txtDW.Text = USCensusDetail.Dw
    txtFam.Text = USCensusDetail.Fam
    txtColor.Text = USCensusDetail.Color
    txtSex.Text = USCensusDetail.Sex
    txtWD.Text = USCensusDetail.MartialStatus
    txtFatherPlace.Text = USCensusDetail.FatherPlace
    txtMotherPlace.Text = USCensusDetail.MotherPlace
    txtBirthPlace.Text = USCensusDetail.BirthPlace
    txtYearImmigranted.Text = USCensusDetail.YearImmigranted

    chkRead.Checked = USCensusDetail.Read
    chkWrite.Checked = USCensusDetail.Write
    txtOr.Text = USCensusDetail.ORS
    txtRemarks.Text = USCensusDetail.Remarks
    txtFarm.Text = USCensusDetail.Farm
    chkSchool.Checked = USCensusDetail.School
    chkEnglish.Checked = USCensusDetail.English

    txtFarm.Text = USCensusDetail.Farm
    txtOA.Text = USCensusDetail.OA
    txtFarm.Text = USCensusDetail.Farm
    txtFM.Text = USCensusDetail.FM

    txtTongue.Text = USCensusDetail.Language
    txtMotherTongue.Text = USCensusDetail.MotherTongue
    txtFatherTongue.Text = USCensusDetail.FatherTongue

    txtStreetNumber.Text = USCensusDetail.House
    ' A zero ID means no entry, so the combo gets Nothing and shows no selection; for example,
    ' SurnameID 0 leaves cboSurname empty.
    cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
    cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
    cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
    cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    cboStreetName.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)
    cboRelation.SelectedValue = IIf(USCensusDetail.RelationID = 0, Nothing, USCensusDetail.RelationID)
  End Sub

  ''' <summary>
  ''' Copies only a subset: Industry, Line, Age, Sex, MartialStatus, GivenID, OccupationID and
  ''' RelationID are not copied and stay as cleared.
  ''' </summary>
  Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

    txtNAt.Text = USCensusDetail.Nat
    txtFarm.Text = USCensusDetail.Farm
    txtPage.Text = USCensusDetail.Page.Trim
    txtDay.Text = USCensusDetail.Day
    lblDate.Text = "1920"
    txtYears.Text = USCensusDetail.Years
    txtDW.Text = USCensusDetail.Dw
    txtFam.Text = USCensusDetail.Fam
    txtColor.Text = USCensusDetail.Color

    txtFatherPlace.Text = USCensusDetail.FatherPlace
    txtMotherPlace.Text = USCensusDetail.MotherPlace
    txtBirthPlace.Text = USCensusDetail.BirthPlace
    txtYearImmigranted.Text = USCensusDetail.YearImmigranted

    chkRead.Checked = USCensusDetail.Read
    chkWrite.Checked = USCensusDetail.Write
    txtOr.Text = USCensusDetail.ORS
    txtRemarks.Text = USCensusDetail.Remarks
    txtFarm.Text = USCensusDetail.Farm
    chkSchool.Checked = USCensusDetail.School
    chkEnglish.Checked = USCensusDetail.English

    txtFarm.Text = USCensusDetail.Farm
    txtOA.Text = USCensusDetail.OA
    txtFM.Text = USCensusDetail.FM

    txtTongue.Text = USCensusDetail.Language
    txtMotherTongue.Text = USCensusDetail.MotherTongue
    txtFatherTongue.Text = USCensusDetail.FatherTongue

    txtStreetNumber.Text = USCensusDetail.House
    cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
    cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    cboStreetName.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)
  End Sub

  ''' <summary>
  ''' Setting DialogResult to OK ends the modal loop and raises Closing, where a missing required
  ''' name cancels the close again.
  ''' </summary>
  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Dim intRecCount As Integer

    Try
      mudtUSCensusDetail = FormDataGet()
      Dim clsCensus As New CBLCensus
      ' The write is skipped only when RequireName is set and both name texts are blank after
      ' trimming; for example, surname "  " with given "" skips it.
      If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intRecCount = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1920Census, mudtUSCensusDetail)

      ' Clearing the flag keeps the Closing handler from offering to save a second time. If the
      ' update throws, the flag keeps its value and the close still happens after the error.
      mblnValueChange = False
      Me.DialogResult = DialogResult.OK

    Catch exp As System.Exception
      ' After reporting, Close runs the Closing handler, which may offer to save again.
      MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & _
             vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
      Me.Close()
    End Try

  End Sub

  ''' <summary>
  ''' Writes into the shared field and returns that same record, so DetailData reflects the form
  ''' after every call.
  ''' </summary>
  Private Function FormDataGet() As CBLCensus.USCensusDetails
    mudtUSCensusDetail.Nat = txtNAt.Text
    mudtUSCensusDetail.Industry = txtIndustry.Text
    mudtUSCensusDetail.Farm = txtFarm.Text
    mudtUSCensusDetail.Year = lblDate.Text
    mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
    mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
    mudtUSCensusDetail.Years = txtYears.Text
    mudtUSCensusDetail.Day = txtDay.Text
    mudtUSCensusDetail.Dw = txtDW.Text
    mudtUSCensusDetail.Fam = txtFam.Text
    mudtUSCensusDetail.Color = txtColor.Text
    mudtUSCensusDetail.Sex = txtSex.Text
    mudtUSCensusDetail.Age = txtAge.Text
    mudtUSCensusDetail.MartialStatus = txtWD.Text
    mudtUSCensusDetail.FatherPlace = txtFatherPlace.Text
    mudtUSCensusDetail.MotherPlace = txtMotherPlace.Text
    mudtUSCensusDetail.BirthPlace = txtBirthPlace.Text
    mudtUSCensusDetail.YearImmigranted = txtYearImmigranted.Text

    '//3.1.01 Changed Radio button to Check box
    mudtUSCensusDetail.Read = chkRead.Checked
    mudtUSCensusDetail.Write = chkWrite.Checked
    mudtUSCensusDetail.ORS = txtOr.Text
    mudtUSCensusDetail.Remarks = txtRemarks.Text
    ' Both relationship fields, spelt as they stand, receive the combo's text, while RelationID
    ' below takes its selected value.
    mudtUSCensusDetail.Relationship = cboRelation.Text
    mudtUSCensusDetail.Relatinship = cboRelation.Text
    mudtUSCensusDetail.Farm = txtFarm.Text
    mudtUSCensusDetail.School = chkSchool.Checked
    mudtUSCensusDetail.Farm = txtFarm.Text
    mudtUSCensusDetail.OA = txtOA.Text
    mudtUSCensusDetail.FM = txtFM.Text
    mudtUSCensusDetail.English = chkEnglish.Checked
    mudtUSCensusDetail.MotherTongue = txtMotherTongue.Text
    mudtUSCensusDetail.FatherTongue = txtFatherTongue.Text
    mudtUSCensusDetail.Language = txtTongue.Text


    mudtUSCensusDetail.House = txtStreetNumber.Text
    ' An empty combo text stores 0, the same value FormDataFill maps back to no selection; Month
    ' and BirthMonth both take the month combo's value.
    mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
    mudtUSCensusDetail.BirthMonth = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
    mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
    mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
    mudtUSCensusDetail.Surname = cboSurname.Text
    mudtUSCensusDetail.GivenName = cboGiven.Text
    mudtUSCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
    mudtUSCensusDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
    mudtUSCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)

    ' Only a filled form gets today's date and the current user name; otherwise the stamp falls
    ' back to GetDefDate and an empty name.
    If IsFormDataFilled(Me) Then
      mudtUSCensusDetail.UpdateDate = Now.Date
      mudtUSCensusDetail.UpdatedBy = gstrUserName

    Else
      mudtUSCensusDetail.UpdateDate = GetDefDate()
      mudtUSCensusDetail.UpdatedBy = ""
    End If

    FormDataGet = mudtUSCensusDetail
  End Function

  ''' <summary>
  ''' Clearing the flag stops the Closing handler from offering to save; DialogResult is not OK
  ''' here, so the name check there is skipped.
  ''' </summary>
  Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    mblnValueChange = False
    Me.Close()
  End Sub

  ''' <summary>
  ''' Runs for every close: Exit, Cancel, the window's close box and the close after an error. It
  ''' offers to save pending edits, then applies the name rule, and detaches the combo handlers only
  ''' if the close goes ahead.
  ''' </summary>
  Private Sub frm1860Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Try
      If mblnValueChange Then
        If (MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes) Then
          mudtUSCensusDetail = FormDataGet()
          Dim intRecCount As Integer
          Dim clsCensus As New CBLCensus

          If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intRecCount = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1920Census, mudtUSCensusDetail)
          Me.DialogResult = DialogResult.OK
        End If
      End If
      ' Nothing above is written without a required name, and cancelling here keeps the dialog
      ' open. The name check applies only to an OK close with RequireName set.
      If DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
        MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        e.Cancel = True
      End If

      ' A cancelled close leaves the form in use, so its handlers must stay attached.
      If Not e.Cancel Then
        Call AddHandlerToComboEditBox(Me, False)
      End If

    Catch exp As System.Exception
      MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & _
             vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
      ' Any error keeps the dialog open rather than closing with a half-finished save.
      e.Cancel = True
    End Try
  End Sub

End Class
