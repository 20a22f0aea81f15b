' Loads tooltip text from tblTooltip into a shared table sorted by form and control name, then
' walks a form's controls and attaches the text it looks up for each one. LoadTooltipDatabase must
' run before the other methods, because GetTooltip searches the table it fills. TooltipHandle
' picks each control's kind from the first letters of its name and recurses into tab pages and
' panels. It asks GetTooltip for text keyed by the owning form's name and the control's name.
#Region " Imports "

Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.UI.Tab

#End Region

Module mTooltip

#Region " Private Variables "

    'master datatable for all tooltips
    Private mtblTooltip As DataTable

    Public gdsTooltip As New DataSet()

    ''' <summary>
    ''' Reusable two-element search key for DefaultView.Find, whose order must match the sort
    ''' columns: FormName, then ControlName.
    ''' </summary>
    Private mstrValues(1) As String

#End Region

#Region " Methods "

    Public Sub LoadTooltipDatabase()

        'Clear data set
        gdsTooltip.Clear()

        'Load tooltip data from database
        Dim sSQL As String = "Select * from tblTooltip"
        ' The data set variable is replaced by the query result, so the earlier Clear only empties
        ' the previous object.
        gdsTooltip = gclsTTClooz.SQLExecute(sSQL)

        'Set main tooltip data table
        mtblTooltip = gdsTooltip.Tables(0)

        'Sort data table by form and control name
        mtblTooltip.DefaultView.Sort = "FormName,ControlName"
    End Sub

    Public Sub TooltipHandle(ByVal iControlCollection As Control.ControlCollection)
        'create tooltip
        Dim toolTipGeneric As New ToolTip()
        ' ShowAlways lets tips appear even when the form is not the active window.
        toolTipGeneric.ShowAlways = True

        ' Loop through and assign tooltips to all fields by name.
        For Each c As Control In iControlCollection
            ' Only the first three characters are compared, so for example "btnSave" yields "btn".
            Select Case Left(c.Name, 3) 'get three first letters
                'textboxes
                Case "txt"
                    ' A failure such as a cast error is reported for this control only, and the
                    ' loop continues with the next control.
                    Try
                        toolTipGeneric.SetToolTip(CType(c, EditBox).TextBox, GetTooltip(c.FindForm().Name, c.Name))
                    Catch mex As Exception
                        MessageBox.Show("Error assigning Tooltip to " & c.Name & "." & vbCrLf & "System: " & mex.Message, "Tooltip Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'combobox
                Case "cbo"
                    Try
                        Dim iCbo As UIComboBox = CType(c, UIComboBox)
                        ' Falls back to the combo itself when it exposes no inner text box.
                        If iCbo.TextBox Is Nothing Then
                            toolTipGeneric.SetToolTip(iCbo, GetTooltip(c.FindForm().Name, c.Name))
                        Else
                            toolTipGeneric.SetToolTip(iCbo.TextBox, GetTooltip(c.FindForm().Name, c.Name))
                        End If
                    Catch mex As Exception
                        MessageBox.Show("Error assigning Tooltip to " & c.Name & "." & vbCrLf & "System: " & mex.Message, "Tooltip Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'buttons, checkboxes, options and radio buttons
                Case "btn", "chk", "opt", "rad"
                    Try
                        toolTipGeneric.SetToolTip(c, GetTooltip(c.FindForm().Name, c.Name))
                    Catch mex As Exception
                        MessageBox.Show("Error assigning Tooltip to " & c.Name & "." & vbCrLf & "System: " & mex.Message, "Tooltip Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    'tabstrip
                Case "tab"
                    ' Recursion gives each tab page's controls their tips through this same
                    ' routine, and each call creates its own ToolTip.
                    For Each cChild As TabPage In c.Controls
                        TooltipHandle(cChild.Controls)
                    Next

                    'uitab
                Case "uitab"
                    For Each cChild As UITab In c.Controls
                        TooltipHandle(cChild.Controls)
                    Next

                    'listview
                Case "vie"
                    If c.Name = "viewDigitalFiles" Then
                        toolTipGeneric.SetToolTip(c, GetTooltip(c.FindForm().Name, c.Name))
                    End If
                    'panel
                Case "Pan"
                    TooltipHandle(c.Controls)
            End Select
        Next
    End Sub

    Public Function GetTooltip(ByVal FormName As String, ByVal ControlName As String) As String
        mstrValues(0) = FormName
        mstrValues(1) = ControlName
        ' Find returns the row index in the sorted view, or -1 when no row matches both key
        ' values.
        Dim iRowCell As Integer = mtblTooltip.DefaultView.Find(mstrValues)

        If iRowCell >= 0 Then
            GetTooltip = CStr(mtblTooltip.DefaultView(iRowCell).Item("Text"))
        Else
            ' A control with no row in tblTooltip gets this placeholder text instead of having no
            ' tip at all.
            GetTooltip = "<no tooltip>"

        End If

    End Function

#End Region


End Module
