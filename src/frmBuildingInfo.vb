Option Strict Off
Option Explicit On
Imports Janus
Public Class frmBuildingInfo
    Inherits System.Windows.Forms.Form

    'Private variables    
    Private mudtBuilding As CBLDoc.Document
    Public mblnValueChange As Boolean
    Private mclsForm As frmBuildings = New frmBuildings

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the same record as Building.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.Document
        Get
            Return mudtBuilding
        End Get
    End Property

    Private Sub frmBldgInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call ControlsInit()
    End Sub

    ''' <summary>
    ''' Method is used for viewing data in the form.
    ''' Note that the function populates the structure passed to
    ''' the function with data. This can be used later
    ''' on by the invoking function.
    ''' </summary>
    ''' <param name="Form"></param>
    ''' <param name="Mode"></param>
    ''' <param name="Building"></param>
    ''' <remarks></remarks>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal Mode As frmMain.enmActionTypes, ByVal Building As CBLDoc.Document)
        mudtBuilding = Building
        ' With Option Strict Off this converts at run time; a Form that is not a frmBuildings
        ' throws InvalidCastException here.
        mclsForm = Form
        ' Paired with the removal in the Closing handler; both calls must stay together.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)
        ' Any other Mode neither clears nor fills, so the boxes keep their designer values.
        Select Case Mode
            Case frmMain.enmActionTypes.atAdd
                Call FormDataClear()
            Case frmMain.enmActionTypes.atUpdate
                Call FormDataClear()
                Call FormDataFill(Building)
        End Select
        ' Reset after clearing and filling, so the save prompt reflects only changes made once the
        ' dialog is shown.
        mblnValueChange = False
        MyBase.ShowDialog()
    End Sub

    Public ReadOnly Property Building() As CBLDoc.Document
        Get
            Return (mudtBuilding)
        End Get
    End Property

    ''' <summary>
    ''' Clears all information entered.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormDataClear()
        Call MCommon.FormDataClear(Me)
    End Sub

    ''' <summary>
    ''' Populates the UI based on structure passed into the function.
    ''' </summary>
    ''' <param name="Building"></param>
    ''' <remarks></remarks>
    Private Sub FormDataFill(ByVal Building As CBLDoc.Document)
        txtCurrFunction.Text = Building.CurrentFunction
        txtDescription.Text = Building.Description
        txtFeatures.Text = Building.OtherBuildingsFeatures
        txtFoundation.Text = Building.Foundation
        txtHistFunction.Text = Building.HistoricFunction
        txtHistoricalSign.Text = Building.HistoricalSignificance
        txtHistory.Text = Building.History
        txtMaps.Text = Building.Maps
        txtOriginalOwner.Text = Building.OriginalOwner
        'o	From the form page for the Historical Research Building File (HRBF), the Trunk (called “Other Bldgs & Features” in the Sig Statement Generator) is different from the Other on the form page for the Historical Research Building File (HRBF). They both appear on the same row (for details for the appropriate level and area) on the Significance Statement Generator for the HRBF (the trunk to the right of the Other). The content entered by the user from that field is supposed to display in the Sig Statement Generator on the same row as the trunk, and it is.
        txtOther.Text = Building.Other
        txtOwnership.Text = Building.Ownership
        txtPersonalFileID.Text = Building.PersonalFileID
        txtRoof.Text = Building.Roof
        txtSignStatement.Text = Building.SignificanceStatement
        txtTitle.Text = Building.TitleSearch
        txtWalls.Text = Building.Walls
    End Sub

    Private Function FormDataGet() As CBLDoc.Document
        mudtBuilding.CurrentFunction = txtCurrFunction.Text
        mudtBuilding.Description = txtDescription.Text
        mudtBuilding.OtherBuildingsFeatures = txtFeatures.Text
        mudtBuilding.Foundation = txtFoundation.Text
        mudtBuilding.HistoricFunction = txtHistFunction.Text
        mudtBuilding.HistoricalSignificance = txtHistoricalSign.Text
        mudtBuilding.History = txtHistory.Text
        mudtBuilding.Maps = txtMaps.Text
        mudtBuilding.OriginalOwner = txtOriginalOwner.Text
        mudtBuilding.Other = txtOther.Text
        mudtBuilding.Ownership = txtOwnership.Text
        mudtBuilding.PersonalFileID = txtPersonalFileID.Text
        mudtBuilding.Roof = txtRoof.Text
        mudtBuilding.SignificanceStatement = txtSignStatement.Text
        mudtBuilding.TitleSearch = txtTitle.Text
        mudtBuilding.Walls = txtWalls.Text
        Return (mudtBuilding)
    End Function

    Private Sub ControlsInit()
        txtCurrFunction.MaxLength = 100
        txtDescription.MaxLength = 65535
        txtFeatures.MaxLength = 255
        txtFoundation.MaxLength = 100
        txtHistFunction.MaxLength = 100
        txtHistoricalSign.MaxLength = 255
        txtHistory.MaxLength = 65535
        txtMaps.MaxLength = 255
        txtOriginalOwner.MaxLength = 100
        txtOther.MaxLength = 100
        txtOwnership.MaxLength = 100
        txtPersonalFileID.MaxLength = 50
        txtRoof.MaxLength = 50
        txtSignStatement.MaxLength = 65535
        txtTitle.MaxLength = 65535
        txtWalls.MaxLength = 50
    End Sub

    ''' <summary>
    ''' Copies the entries into the record before flagging the calling form, then clears this
    ''' dialog's own flag so Closing does not ask again. If copying fails, the error is shown and
    ''' Finally still closes the form; the flag is then left as it was, so Closing may ask to save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click
        Try
            mudtBuilding = FormDataGet()
            mclsForm.mblnValueChange = True
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & ControlChars.CrLf & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try
    End Sub

    Private Sub frmBuildingInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' OK and Cancel both clear the flag before closing, so this prompt only appears for
            ' other ways of closing. Answering No closes without saving, and the prompt offers no
            ' way to keep the form open.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtBuilding = FormDataGet()
                    mclsForm.mblnValueChange = True
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
            ' The combo handlers added in ShowModal are removed only when the close goes ahead. A
            ' cancelled close keeps the dialog open with its handlers still attached.
            If Not e.Cancel Then
                'clean event handler for comboboxes in parent forms 
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & ControlChars.CrLf & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UiButton2.Click
        ' Clearing the flag first skips the save prompt, so Cancel discards the entries.
        mblnValueChange = False
        Me.Close()
    End Sub
End Class
