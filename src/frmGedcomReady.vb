Imports System.IO

''' <summary>
''' Summary after an export to a GEDCOM file for another program (frmDataTransferMgr): shows the
''' outcome, opens the transfer log, and asks whether the exported records are to be linked now.
''' Yes means the GEDCOM file has been imported into the other program and the links are to be
''' read back from it (the caller then runs SyncRefresh); No leaves that for later.
''' </summary>
Public Class frmGedcomReady

    Private mstrLogFile As String
    Private mstrLogFolder As String

    Public Sub New(ByVal LogFileName As String, ByVal LogFolder As String, ByVal Message As String, ByVal FileType As modOpenDatabase.eFileInterfaceType)
        InitializeComponent()
        mstrLogFile = LogFileName
        mstrLogFolder = LogFolder
        lblMessage.Text = Message
        lblInstructions.Text = String.Format("The GEDCOM file is ready. Import it into {0}, then choose Synchronize Now " & _
                                             "to link the exported records with their new records there, or Later to do it another time.", ProgramName(FileType))
    End Sub

    Private Shared Function ProgramName(ByVal FileType As modOpenDatabase.eFileInterfaceType) As String
        Select Case FileType
            Case modOpenDatabase.eFileInterfaceType.RootsMagic
                Return "RootsMagic"
            Case modOpenDatabase.eFileInterfaceType.AncQuest
                Return "Ancestral Quest"
            Case modOpenDatabase.eFileInterfaceType.TMG
                Return "The Master Genealogist"
            Case modOpenDatabase.eFileInterfaceType.FHist
                Return "Family Historian"
            Case modOpenDatabase.eFileInterfaceType.FTM
                Return "Family Tree Maker"
            Case Else
                Return "the other program"
        End Select
    End Function

    Private Sub btnViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLog.Click
        Dim strPath As String = Path.Combine(mstrLogFolder, mstrLogFile)
        If File.Exists(strPath) Then
            MCommon.DisplayImage(strPath)
        Else
            MsgBox("The log file " & strPath & " was not found.", MsgBoxStyle.Exclamation, "Transfer Log")
        End If
    End Sub

End Class
