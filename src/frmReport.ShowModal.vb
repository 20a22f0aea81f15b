' Partial form code that shows the report dialog modally, closes it on Cancel, and fills the
' alternate ID combo box from the sync file settings. ShowModal wires the combo edit-box handlers
' before opening the dialog. setAltIDCombo reads the shared sync file ID and reference type, plus
' the form's mAltIDItem selection.
Option Strict On
Option Explicit On

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain pass-through to mstrReportCatalogName, with no validation or change notification.
    ''' </summary>
    Public Property ReportCatalogName() As String
        Get
            Return mstrReportCatalogName
        End Get
        Set(ByVal Value As String)
            mstrReportCatalogName = Value
        End Set
    End Property

    Public Sub ShowModal()
        Try
            ' Handlers are attached before ShowDialog because ShowDialog blocks until the form
            ' closes.
            AddHandlerToComboEditBox(Me, True)
            Me.ShowDialog()
        Catch excep As Exception
            ' Any exception from wiring or from the dialog is shown as a critical message box
            ' rather than passed to the caller.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing ends the blocking ShowDialog call, so ShowModal returns.
        Me.Close()
    End Sub

    Private Sub setAltIDCombo()

        AltIDComboBox.Visible() = True
        AltIDLabel.Visible() = True
        ' A sync file ID of -1 leaves the existing items untouched, selects the first one and
        ' locks the combo.
        If gbPrimeSyncFileID = -1 Then
            AltIDComboBox.SelectedIndex = 0
            AltIDComboBox.Enabled = False
        Else
            AltIDComboBox.Enabled = True
            ' Each branch clears the list first, so repeated calls never stack entries. Legacy
            ' gets five entries, RootsMagic four, the other named types two, and any other type
            ' only the Clooz entry.
            Select Case gbSyncFileRefType
                Case eFileInterfaceType.Legacy
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                    AltIDComboBox.Items.Add("User ID", 2)
                    AltIDComboBox.Items.Add("AFN", 3)
                    AltIDComboBox.Items.Add("Familysearch", 4)
                Case eFileInterfaceType.RootsMagic
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                    AltIDComboBox.Items.Add("User ID or Reference", 2)
                    AltIDComboBox.Items.Add("AFN", 3)
                Case eFileInterfaceType.TMG
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                Case eFileInterfaceType.GEDCOM
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                Case eFileInterfaceType.FTM
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                Case eFileInterfaceType.FHist
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                Case eFileInterfaceType.AncQuest
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
                    AltIDComboBox.Items.Add("External Record ID (RIN)", 1)
                Case Else
                    AltIDComboBox.Items.Clear()
                    AltIDComboBox.Items.Add("Clooz Alternate ID", 0)
            End Select

            ' mAltIDItem must fit the list just built; for example, TMG yields two entries, so
            ' only 0 or 1 fit.
            AltIDComboBox.SelectedIndex = mAltIDItem
        End If

    End Sub

End Class
