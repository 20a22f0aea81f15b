''' <summary>
''' Lets the user pick which alternate ID field is used for import and export, and stores each
''' choice as a list index in the shared ghtSettings table. On load, the two combo lists are filled
''' according to the global gbSyncFileRefType. The selected indices are then read from the "AltID
''' Export" and "AltID Import" settings, and a checkbox is ticked for each nonzero choice. On OK,
''' each index is written back to settings and exposed through ExportValue and ImportValue. Because
''' only indices are stored, their meaning depends on the item order built for each file type.
''' </summary>
Public Class frmAdvancedOptions

#Region "Properties"

    ''' <summary>
    ''' These hold the indices saved on OK and stay 0 until btnOK_Click runs.
    ''' </summary>
    Private newExport As Integer = 0
    Private newImport As Integer = 0

    Public ReadOnly Property ExportValue() As Integer
        Get
            Return newExport
        End Get
    End Property

    Public ReadOnly Property ImportValue() As Integer
        Get
            Return newImport
        End Get
    End Property

#End Region

    Private Sub frmAdvancedOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' set up the combo values based on the gbSyncFileRefType
        If gbSyncFileRefType = eFileInterfaceType.FHist Then
            comboExport.Items.Clear()
            comboExport.Items.Add("None")
            comboExport.Items.Add("Custom ID")
            comboExport.Items.Add("Ancestral File Number (AFN)")

            comboImport.Items.Clear()
            comboImport.Items.Add("None")
            comboImport.Items.Add("Custom ID")
            comboImport.Items.Add("Ancestral File Number (AFN)")

        ElseIf gbSyncFileRefType = eFileInterfaceType.RootsMagic Then
            comboExport.Items.Clear()
            comboExport.Items.Add("None")
            comboExport.Items.Add("Reference No")
            comboExport.Items.Add("Ancestral File Number (AFN)")

            comboImport.Items.Clear()
            comboImport.Items.Add("None")
            comboImport.Items.Add("Reference No")
            comboImport.Items.Add("Ancestral File Number (AFN)")
            ' This fourth entry exists only in the import list, so import index 3 is valid here
            ' but has no export counterpart.
            comboImport.Items.Add("FamilySearch Family Tree ID")

        ElseIf gbSyncFileRefType = eFileInterfaceType.AncQuest Or gbSyncFileRefType = eFileInterfaceType.GEDCOM Then
            comboExport.Items.Clear()
            comboExport.Items.Add("None")
            comboExport.Items.Add("Reference No")
            comboExport.Items.Add("Ancestral File Number (AFN)")

            comboImport.Items.Clear()
            comboImport.Items.Add("None")
            comboImport.Items.Add("Reference No")
            comboImport.Items.Add("Ancestral File Number (AFN)")
            comboImport.Items.Add("FamilySearch Family Tree ID")

        ElseIf gbSyncFileRefType = eFileInterfaceType.Legacy Then
            ' Everything as set in designer

        Else
            ' import only
            checkboxImport.Enabled = True
            ' Only the enabled states change in this branch; both lists keep the items the
            ' designer gave them.
            checkboxExport.Enabled = False
            comboImport.Enabled = True
            comboExport.Enabled = False

        End If

        ' initialize from settings
        comboExport.SelectedIndex = CInt(ghtSettings("AltID Export"))
        ' A stored index past the end of the list built above falls back to None.
        Dim importIndex As Integer = CInt(ghtSettings("AltID Import"))
        If importIndex >= comboImport.Items.Count Then importIndex = 0
        comboImport.SelectedIndex = importIndex
        ' Index 0 is "None", so a checkbox is ticked only for a real choice; for example, a stored
        ' import value of "2" selects the AFN entry and ticks checkboxImport.
        If comboExport.SelectedIndex > 0 Then
            checkboxExport.Checked = True
        End If
        If comboImport.SelectedIndex > 0 Then
            checkboxImport.Checked = True
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' when OK is clicked, validate entries and save setting values

        If checkboxImport.Checked Then
            ' SelectedIndex is -1 when nothing is selected, and the clamp below saves None rather
            ' than a negative index.
            newImport = comboImport.SelectedIndex
            If newImport < 0 Then newImport = 0
            ghtSettings("AltID Import") = newImport.ToString
        Else
            ' An unchecked box always saves 0, whatever the combo currently shows.
            newImport = 0
            ghtSettings("AltID Import") = "0"
        End If

        If checkboxExport.Checked Then
            newExport = comboExport.SelectedIndex
            If newExport < 0 Then newExport = 0
            ghtSettings("AltID Export") = newExport.ToString
        Else
            newExport = 0
            ghtSettings("AltID Export") = "0"
        End If

        ' Setting DialogResult closes the modal dialog and signals the caller to read ExportValue
        ' and ImportValue.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
