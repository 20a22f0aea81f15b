Imports System.IO

''' <summary>
''' Picks a Family Historian project to import from (frmMain SelectDatabase). A project is a
''' folder of the projects folder holding a "*.fh_data" folder with the project's GEDCOM file;
''' Other File picks a GEDCOM file directly. ProjectDataPath is the chosen GEDCOM file once the
''' dialog closes with OK.
''' </summary>
Public Class frmFHistProjectSelector

    ''' <summary>
    ''' Joined to the user's Documents folder on Load to give the starting folder, e.g.
    ''' Documents\Family Historian Projects.
    ''' </summary>
    Private Const PROJECTS_FOLDER As String = "Family Historian Projects"

    ''' <summary>
    ''' Starts empty and is set only just before the dialog closes with OK, so a cancelled dialog
    ''' leaves it empty.
    ''' </summary>
    Private mstrProjectDataPath As String = ""

    ''' <summary>One project of the list: its name and its GEDCOM file.</summary>
    Private Class ProjectItem
        Public Name As String
        Public DataPath As String
        ''' <summary>
        ''' The list box shows each item through ToString, so only the project name is visible while
        ''' its GEDCOM path travels with the item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public ReadOnly Property ProjectDataPath() As String
        Get
            Return mstrProjectDataPath
        End Get
    End Property

    Private Sub frmFHistProjectSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFolder.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), PROJECTS_FOLDER)
        FillProjects()
    End Sub

    ''' <summary>
    ''' Lists the projects of the folder: "Name\Name.fh_data\Name.ged", or else the first GEDCOM
    ''' file of any "*.fh_data" folder of the project.
    ''' </summary>
    Private Sub FillProjects()
        Dim item As ProjectItem
        Dim strGed As String
        ' Cleared first so that a refill after Browse does not add the projects a second time.
        lstProjects.Items.Clear()
        ' A folder that does not exist leaves the list empty and OK disabled instead of raising an
        ' error.
        If Directory.Exists(txtFolder.Text) Then
            For Each strProject As String In Directory.GetDirectories(txtFolder.Text)
                Dim strName As String = Path.GetFileName(strProject)
                ' For the project folder ...\Smith this gives ...\Smith\Smith.fh_data\Smith.ged.
                strGed = Path.Combine(Path.Combine(strProject, strName & ".fh_data"), strName & ".ged")
                If Not File.Exists(strGed) Then
                    ' Reset so that a project with no GEDCOM file in any data folder is skipped
                    ' below.
                    strGed = ""
                    For Each strData As String In Directory.GetDirectories(strProject, "*.fh_data")
                        Dim astrFiles() As String = Directory.GetFiles(strData, "*.ged")
                        If astrFiles.Length > 0 Then
                            ' The first file returned for the first data folder that has one wins;
                            ' later data folders are not searched.
                            strGed = astrFiles(0)
                            Exit For
                        End If
                    Next
                End If
                If strGed <> "" Then
                    item = New ProjectItem
                    item.Name = strName
                    item.DataPath = strGed
                    lstProjects.Items.Add(item)
                End If
            Next
        End If
        If lstProjects.Items.Count > 0 Then lstProjects.SelectedIndex = 0
        ' Also covers an empty list, where nothing gets selected and OK stays disabled.
        btnOK.Enabled = lstProjects.SelectedItem IsNot Nothing
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgFolder As New FolderBrowserDialog
        dlgFolder.Description = "Select the folder that holds the Family Historian projects"
        If Directory.Exists(txtFolder.Text) Then dlgFolder.SelectedPath = txtFolder.Text
        If dlgFolder.ShowDialog(Me) = DialogResult.OK Then
            txtFolder.Text = dlgFolder.SelectedPath
            ' Cancelling the folder browser keeps the current folder and list unchanged.
            FillProjects()
        End If
    End Sub

    Private Sub btnOtherFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherFile.Click
        Dim dlgFile As New OpenFileDialog
        dlgFile.Title = "Select the GEDCOM file of a Family Historian project"
        dlgFile.Filter = "Family Historian Files (*.ged)|*.ged"
        If Directory.Exists(txtFolder.Text) Then dlgFile.InitialDirectory = txtFolder.Text
        If dlgFile.ShowDialog(Me) = DialogResult.OK Then
            ' The chosen file is returned as it is, even when it lies outside any project or data
            ' folder.
            mstrProjectDataPath = dlgFile.FileName
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub lstProjects_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProjects.SelectedIndexChanged
        ' OK is enabled only while a project is selected, which lets btnOK_Click use SelectedItem
        ' without checking for Nothing.
        btnOK.Enabled = lstProjects.SelectedItem IsNot Nothing
    End Sub

    Private Sub lstProjects_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProjects.DoubleClick
        ' Double-click goes through the OK button, so both ways store the path and close the
        ' dialog the same way.
        If lstProjects.SelectedItem IsNot Nothing Then btnOK.PerformClick()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The cast holds because FillProjects is the only code that adds items, and each item it
        ' adds is a ProjectItem.
        mstrProjectDataPath = CType(lstProjects.SelectedItem, ProjectItem).DataPath
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
