' Hooks shared event handlers onto a form's Janus edit controls, choosing them by the first three
' letters of each control's name, and implements those handlers. Walking a form records the first
' combo that owns a context menu strip and whether any combo was met; a second pass then wires
' Undo, Copy, Paste, List Editor and Unlink on that strip. Combo handlers flag unsaved edits on
' the owning form and, when a typed value is not in the list, add it to the matching dictionary on
' leaving. A street multi-column combo and its number and former-name boxes are kept in step
' through module fields, with StreetManage writing rows while a flag mutes the street handlers.
Option Explicit On
Imports System.ComponentModel
Imports Devart.Data.SQLite
Imports Infralution.Controls.VirtualTree

Module MComboFly
#Region "Variables"
    ''' <summary>
    ''' Replaced on every street event by the form's own mdsStreet, read by name, so the empty
    ''' DataSet created here is only a starting value; StreetManage adds to and updates rows in
    ''' whatever dataset it holds at that moment.
    ''' </summary>
    Private mdsStreet As New DataSet
    ''' <summary>
    ''' Scratch copies of the current street's name, number and former name, refilled from the
    ''' dropdown row or the text boxes before each StreetManage call.
    ''' </summary>
    Private mstrStreet As String = ""
    Private mstrStreetNo As String = ""
    Private mstrFormerStreetName As String = ""
    ''' <summary>
    ''' Key of the street being updated, taken from the StreetID column of the dropdown's current
    ''' row in cbmStreet_ValueChanged and txtStreet_Leave.
    ''' </summary>
    Private mintStreetID As Integer
    ''' <summary>
    ''' True while a street add or update is running: StreetManage sets it on entry and clears it in
    ''' its Finally block, and cbmStreet_Leave sets it before adding. While it is true,
    ''' cbmStreet_ValueChanged does not copy the selection and txtStreet_Leave returns early.
    ''' </summary>
    Private mblnComboInsertUpdate As Boolean
    ''' <summary>
    ''' Cleared by both street handlers and read by txtStreet_Leave to send focus back to the combo
    ''' when the number box is left.
    ''' </summary>
    Private mblnNewStreet As Boolean
    ''' <summary>
    ''' Shared dictionary writer that every new combo entry and every street add or update goes
    ''' through.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' First UIComboBox met during a form walk that has a ContextMenuStrip; only this combo's strip
    ''' gets the menu handlers, and AddHandlerToComboEditBox(Form) resets it to Nothing before and
    ''' after each walk.
    ''' </summary>
    Private mcboCombo As Janus.Windows.EditControls.UIComboBox
    ''' <summary>
    ''' Set by Control_TextChanged when cbmStreet holds text that is not in its list;
    ''' cbmStreet_Leave reads it to decide whether to add a new street, then clears it.
    ''' </summary>
    Private mblnIsStreetNewName As Boolean
    ''' <summary>
    ''' Set by the walks when any control with a "cbo" prefix is found; AddHandlerForComboContext
    ''' does nothing unless it is true.
    ''' </summary>
    Private bCboUsed As Boolean = False
#End Region


    ''' <summary>
    ''' Entry point for a whole form: bAdd True attaches the handlers and False detaches them. The
    ''' control walk has to run before the context-menu pass, because the walk is what fills
    ''' mcboCombo and bCboUsed.
    ''' </summary>
    Public Sub AddHandlerToComboEditBox(ByVal Form As Form, ByVal bAdd As Boolean)
        ' Reset here so a combo or flag left over from an earlier form cannot steer the
        ' context-menu wiring of this one.
        mcboCombo = Nothing
        bCboUsed = False
        AddHandlerToComboEditBox(Form.Controls, bAdd)
        AddHandlerForComboContext(Form.Controls, bAdd)
        ' Cleared again so the module keeps no reference to this form's combo after the call.
        mcboCombo = Nothing
    End Sub

    ''' <summary>
    ''' Wires the context menu strip of mcboCombo, not the passed collection. It needs a prior walk
    ''' to have set bCboUsed and mcboCombo, and the strip must contain an item keyed "tsmiCopy",
    ''' since the Undo item copies its size.
    ''' </summary>
    Public Sub AddHandlerForComboContext(ByVal iControlCollection As Control.ControlCollection, ByVal bAdd As Boolean)

        '<--Sub used to add Universal handlers For a form For contextstrip

        Dim cmsCombo As ContextMenuStrip

        ' With no combo found during the walk, there is no strip to wire and the whole pass is
        ' skipped.
        If bCboUsed Then
            Dim tsmiUndo As ToolStripMenuItem = New ToolStripMenuItem
            Dim tsmiCopy, tsmiPaste, tsmiListEdit, tsmiUnlink As ToolStripMenuItem
            Dim tsmiSeparator As ToolStripSeparator = New ToolStripSeparator

            If mcboCombo IsNot Nothing Then
                cmsCombo = CType(mcboCombo.ContextMenuStrip, ContextMenuStrip)
            End If

            If cmsCombo IsNot Nothing Then

                ' The Undo item is set up before the check below; if the strip already has one,
                ' this new item is dropped and the existing one is used.
                tsmiUndo.Name = "tsmiUndo"
                tsmiUndo.Size = New Size(cmsCombo.Items.Item("tsmiCopy").Size)
                tsmiUndo.Text = "Undo"

                ' Repeated calls find the Undo item already present and reuse it, so no second
                ' Undo and separator are inserted. Both inserts go to index 0, so Undo ends up
                ' first with the separator under it.
                If cmsCombo.Items.ContainsKey("tsmiUndo") Then
                    tsmiUndo = CType(cmsCombo.Items.Item("tsmiUndo"), ToolStripMenuItem)
                Else
                    cmsCombo.Items.Insert(0, tsmiSeparator)
                    cmsCombo.Items.Insert(0, tsmiUndo)
                End If

                If bAdd Then
                    AddHandler tsmiUndo.Click, AddressOf Undo_Handler
                Else
                    RemoveHandler tsmiUndo.Click, AddressOf Undo_Handler
                End If

                ' ToolStripItemCollection returns Nothing for an unknown key, so a strip without
                ' Copy, Paste or List Editor simply skips that item.
                tsmiCopy = CType(cmsCombo.Items.Item("tsmiCopy"), ToolStripMenuItem)
                If tsmiCopy IsNot Nothing Then
                    If bAdd Then
                        AddHandler tsmiCopy.Click, AddressOf Copy_Handler
                    Else
                        RemoveHandler tsmiCopy.Click, AddressOf Copy_Handler
                    End If
                End If

                tsmiPaste = CType(cmsCombo.Items.Item("tsmiPaste"), ToolStripMenuItem)
                If tsmiPaste IsNot Nothing Then
                    If bAdd Then
                        AddHandler tsmiPaste.Click, AddressOf Paste_Handler
                    Else
                        RemoveHandler tsmiPaste.Click, AddressOf Paste_Handler
                    End If
                End If

                tsmiListEdit = CType(cmsCombo.Items.Item("tsmiListEditor"), ToolStripMenuItem)
                If tsmiListEdit IsNot Nothing Then
                    If bAdd Then
                        AddHandler tsmiListEdit.Click, AddressOf ListEdit_Handler
                    Else
                        RemoveHandler tsmiListEdit.Click, AddressOf ListEdit_Handler
                    End If
                End If

                ' Unlink is optional; when it exists it clears the combo's selected value through
                ' Clear_Handler.
                If cmsCombo.Items.ContainsKey("tsmiUnlink") Then
                    tsmiUnlink = CType(cmsCombo.Items.Item("tsmiUnlink"), ToolStripMenuItem)
                Else
                    tsmiUnlink = Nothing
                End If

                If tsmiUnlink IsNot Nothing Then
                    If bAdd Then
                        AddHandler tsmiUnlink.Click, AddressOf Clear_Handler
                    Else
                        RemoveHandler tsmiUnlink.Click, AddressOf Clear_Handler
                    End If
                End If

                ' The Opening handler enables and relabels the items each time the menu is shown,
                ' according to the control that opened it.
                If bAdd Then
                    AddHandler cmsCombo.Opening, AddressOf ContextOpeningHandler '<--Contextmenustrip opening event used for comboboxes
                Else
                    RemoveHandler cmsCombo.Opening, AddressOf ContextOpeningHandler
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Recursive walk over one control collection. Prefixes are compared in lower case, so "TXT"
    ''' and "txt" match alike. Group, panel and tab containers are descended into, and their
    ''' children get the same treatment.
    ''' </summary>
    Public Sub AddHandlerToComboEditBox(ByVal iControlCollection As Control.ControlCollection, ByVal bAdd As Boolean)
        '<--Sub used to add Universal handlers For a form
        Dim ctrl As Control
        Dim txtBox As Janus.Windows.GridEX.EditControls.EditBox
        Dim cboBox As Janus.Windows.EditControls.UIComboBox
        Dim cbmBox As Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Dim txnBox As Janus.Windows.GridEX.EditControls.NumericEditBox
        Dim chkBox As Janus.Windows.EditControls.UICheckBox
        Dim radBox As Janus.Windows.EditControls.UIRadioButton

        ' Runs on every collection the recursion visits, so controls inside groups, panels and
        ' tabs get it too.
        mTooltip.TooltipHandle(iControlCollection)

        ' Remove-then-add keeps exactly one KeyUp subscription on the form even though the
        ' recursion reaches this point once for every nested collection, which all share the same
        ' form.
        If (iControlCollection IsNot Nothing) And (iControlCollection.Count > 0) Then
            If bAdd Then
                RemoveHandler iControlCollection.Item(0).FindForm.KeyUp, AddressOf MCommon.Form_KeyUp
                AddHandler iControlCollection.Item(0).FindForm.KeyUp, AddressOf MCommon.Form_KeyUp
            Else
                RemoveHandler iControlCollection.Item(0).FindForm.KeyUp, AddressOf MCommon.Form_KeyUp
            End If
        End If

        ' Every control name must be at least three characters long; a shorter name makes
        ' Substring throw and ends the walk.
        For Each ctrl In iControlCollection
            If ctrl.Name.Substring(0, 3).ToLower = "txt" Then '<--To restrict textbox for certain items and to apply dropdown using down-key
                txtBox = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                If bAdd Then
                    AddHandler txtBox.TextChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler txtBox.TextChanged, AddressOf Control_TextChanged
                End If

                ' Only these edit boxes get the capitalizing KeyPress handler; the names are
                ' matched exactly and case-sensitively, which is why both "txtOR" and "txtOr" are
                ' listed.
                Select Case ctrl.Name
                    Case "txtOA", "txtColor",
                         "txtSex", "txtOR", "txtOr", "txtWD", "txtWd",
                         "txtNat", "txtFM", "txtNAt", "txtNaturalization",
                         "txtCitizenship", "txtFatherPlace", "txtMotherPlace",
                         "txtBirthPlace", "txtMotherTongue", "txtFatherTongue", "txtFH",
                         "txtMF", "txtLanguage", "txtMarriage",
                         "txtRadio", "txtOwnRent", "txtSM", "txtMS", "txtM_S", "txtMW",
                         "txtStatus", "txtRentPaid"
                        If bAdd Then
                            AddHandler txtBox.KeyPress, AddressOf EditBox_KeyPress
                        Else
                            RemoveHandler txtBox.KeyPress, AddressOf EditBox_KeyPress
                        End If
                End Select
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "txn" Then '<--For textboxes used only for integer entry
                txnBox = CType(ctrl, Janus.Windows.GridEX.EditControls.NumericEditBox)
                If bAdd Then
                    AddHandler txnBox.TextChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler txnBox.TextChanged, AddressOf Control_TextChanged
                End If
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "cbo" Then '<--Handlers to flag value change
                cboBox = CType(ctrl, Janus.Windows.EditControls.UIComboBox)
                If bAdd Then
                    AddHandler cboBox.TextChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler cboBox.TextChanged, AddressOf Control_TextChanged
                End If
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "cbm" Then '<--Handlers to flag value change
                cbmBox = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                If bAdd Then
                    AddHandler cbmBox.TextChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler cbmBox.TextChanged, AddressOf Control_TextChanged
                End If
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "chk" Then '<--Handlers to flag value change
                chkBox = CType(ctrl, Janus.Windows.EditControls.UICheckBox)
                If bAdd Then
                    AddHandler chkBox.CheckedChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler chkBox.CheckedChanged, AddressOf Control_TextChanged
                End If
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "rad" Then '<--Handlers to flag value change
                radBox = CType(ctrl, Janus.Windows.EditControls.UIRadioButton)
                If bAdd Then
                    AddHandler radBox.CheckedChanged, AddressOf Control_TextChanged
                Else
                    RemoveHandler radBox.CheckedChanged, AddressOf Control_TextChanged
                End If
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "grp" Then '<--Update the handler on the controls under ctrl
                AddHandlerToComboEditBox(ctrl.Controls, bAdd)
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "pnl" Then '<--Update the handler on the controls under this panel
                AddHandlerToComboEditBox(ctrl.Controls, bAdd)
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "uit" Then '<--Update the handler on the controls under this tab
                Dim tbYizkor As Janus.Windows.UI.Tab.UITabPage

                For Each tbYizkor In ctrl.Controls
                    AddHandlerToComboEditBox(tbYizkor.Controls, bAdd)
                Next
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "jab" Then '<--Update the handler on the controls under this tab
                Dim tbYizkor As Janus.Windows.UI.Tab.UITabPage

                For Each tbYizkor In ctrl.Controls
                    AddHandlerToComboEditBox(tbYizkor.Controls, bAdd)
                Next
            ElseIf ctrl.Name.Substring(0, 3).ToLower = "tab" Then '<--Update the handler on the controls under this tab
                ' Standard WinForms TabControl: each TabPage is walked the same way.
                Dim tbYizkor As TabPage

                For Each tbYizkor In ctrl.Controls
                    AddHandlerToComboEditBox(tbYizkor.Controls, bAdd)
                Next
            End If
            '<--Handlers below are to affect the way the combobox behaves when focus is lost or gained
            If ctrl.Name.Substring(0, 3).ToLower = "cbo" Then
                cboBox = CType(ctrl, Janus.Windows.EditControls.UIComboBox)
                If bAdd Then
                    AddHandler cboBox.Leave, AddressOf Combo_Leave
                Else
                    RemoveHandler cboBox.Leave, AddressOf Combo_Leave
                End If
                If bAdd Then
                    AddHandler cboBox.Enter, AddressOf Combo_Enter
                Else
                    RemoveHandler cboBox.Enter, AddressOf Combo_Enter
                End If
                Dim cmsCombo As ContextMenuStrip
                cmsCombo = CType(cboBox.ContextMenuStrip, ContextMenuStrip)
                If cmsCombo IsNot Nothing Then '<--Add right-click context to combobox
                    ' The combo's inner TextBox is what receives right-clicks, so it is given the
                    ' combo's strip; the legacy ContextMenu is cleared first so the TextBox's own
                    ' menu does not show up.
                    If cboBox.TextBox IsNot Nothing Then
                        '<--Textbox for this combo comes with its own right-click context. Get rid of it!!
                        cboBox.TextBox.ContextMenu = Nothing
                        cboBox.TextBox.ContextMenuStrip = cmsCombo
                    End If
                    ' Only the first combo found keeps its place here; strips on later combos are
                    ' not wired by the context pass.
                    If mcboCombo Is Nothing Then
                        mcboCombo = cboBox
                    End If
                End If

                bCboUsed = True
            End If

            ' Exact-name match: the street combo and its two address boxes get their own Leave and
            ' ValueChanged handlers on top of the prefix-based ones.
            Select Case ctrl.Name
                Case "cbmStreet" '<--Handlers for street in bmds the way the streets master form stuff are added
                    cbmBox = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                    If bAdd Then
                        AddHandler cbmBox.ValueChanged, AddressOf cbmStreet_ValueChanged
                        AddHandler cbmBox.Leave, AddressOf cbmStreet_Leave
                    Else
                        RemoveHandler cbmBox.ValueChanged, AddressOf cbmStreet_ValueChanged
                        RemoveHandler cbmBox.Leave, AddressOf cbmStreet_Leave
                    End If
                Case "txtStreetNo", "txtFormerStreetName"
                    '<--Handlers for address textboxes in bmds
                    txtBox = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                    If bAdd Then
                        AddHandler txtBox.Leave, AddressOf txtStreet_Leave
                    Else
                        RemoveHandler txtBox.Leave, AddressOf txtStreet_Leave
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Variant for a user control: it walks only the user control's direct children, with
    ''' case-sensitive prefixes, and adds no Enter or Leave handlers, so a combo in it does not
    ''' commit new entries on leaving.
    ''' </summary>
    Public Sub AddHandlerToComboEditBox(ByVal UC As UserControl, ByVal bAdd As Boolean)

        '<--Overload of function in case a User Control is involved
        If UC IsNot Nothing Then
            If bAdd Then
                AddHandler UC.FindForm.KeyUp, AddressOf MCommon.Form_KeyUp '<--Used to ensure that form is reset when control is not focused
            Else
                RemoveHandler UC.FindForm.KeyUp, AddressOf MCommon.Form_KeyUp
            End If
        End If

        Dim cboBox As Janus.Windows.EditControls.UIComboBox
        Dim ctrl As Windows.Forms.Control = New Windows.Forms.Control
        Dim txtBox As Janus.Windows.GridEX.EditControls.EditBox
        Dim cbmBox As Janus.Windows.GridEX.EditControls.MultiColumnCombo

        ' Unlike the collection walk, prefixes here are not lower-cased and containers are not
        ' descended into.
        For Each ctrl In UC.Controls
            Select Case ctrl.Name.Substring(0, 3)
                Case "txt" '<--To restrict textbox for certain items and to apply dropdown using down-key
                    txtBox = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                    If bAdd Then
                        AddHandler txtBox.TextChanged, AddressOf Control_TextChanged
                    Else
                        RemoveHandler txtBox.TextChanged, AddressOf Control_TextChanged
                    End If
                Case "cbo" '<--Handlers to affect the way the combobox behaves when focus is lost or gained
                    cboBox = CType(ctrl, Janus.Windows.EditControls.UIComboBox)
                    If bAdd Then
                        AddHandler cboBox.TextChanged, AddressOf Control_TextChanged
                    Else
                        RemoveHandler cboBox.TextChanged, AddressOf Control_TextChanged
                    End If
                    Dim cmsCombo As ContextMenuStrip
                    cmsCombo = CType(cboBox.ContextMenuStrip, ContextMenuStrip)
                    If cmsCombo IsNot Nothing Then '<--Add right-click context to combobox
                        If cboBox.TextBox IsNot Nothing Then
                            cboBox.TextBox.ContextMenuStrip = cmsCombo
                        End If
                    End If

                    ' The combo counts for bCboUsed, but mcboCombo is not set here.
                    bCboUsed = True
                Case "cbm" '<--Handlers to flag value change
                    cbmBox = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                    If bAdd Then
                        AddHandler cbmBox.TextChanged, AddressOf Control_TextChanged
                    Else
                        RemoveHandler cbmBox.TextChanged, AddressOf Control_TextChanged
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Upper-cases the first letter typed into the boxes chosen in the walk, and every letter in
    ''' txtOA and txtRentPaid. Control characters such as Backspace pass through untouched.
    ''' </summary>
    Private Sub EditBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim txtBox As Janus.Windows.GridEX.EditControls.EditBox
        Dim blnUpper As Boolean
        Dim intStrtIndx As Integer
        Dim intLentghOfSelectedText As Integer

        If Char.IsControl(e.KeyChar) Then
            Exit Sub
        End If

        txtBox = CType(sender, Janus.Windows.GridEX.EditControls.EditBox)
        blnUpper = True
        ' For these two boxes blnUpper is False, so the early exit below never fires and every
        ' letter is upper-cased wherever the caret is.
        If (txtBox.Name = "txtOA") Or (txtBox.Name = "txtRentPaid") Then
            blnUpper = False
        End If

        intStrtIndx = txtBox.SelectionStart 'Finds the start index of the selected text
        intLentghOfSelectedText = txtBox.SelectionLength 'Finds the length of slected text

        '<--Converts the first letter of  every world to capital letter
        If intStrtIndx > 0 And blnUpper Then Exit Sub
        If Char.IsLetter(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Marks the owning form as edited and tidies combo state as the user types.
    ''' </summary>
    Private Sub Control_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Select Case sender.Name.Substring(0, 3)
                Case "txt", "cbo", "txn", "chk", "rad"
                    ' Late-bound: the form found by FindForm must expose a member named
                    ' mblnValueChange, or the exception is caught below and shown in a message
                    ' box.
                    CType(sender.FindForm, Object).mblnValueChange = True
                Case "cbm"
                    'Not flagged here: a Ctrl+A on MultiColumnCombo fires the value changed event
            End Select

            ' Closes an open combo dropdown once the text changes, provided the combo has items.
            If sender.Name.Substring(0, 3) = "cbo" Then
                If sender.Items.Count > 0 Then
                    If sender.droppeddown = True Then
                        sender.droppeddown = False
                    End If
                End If
            End If

            ' A cbmStreet text that is not in the list arms mblnIsStreetNewName, so that
            ' cbmStreet_Leave adds the street when focus moves away.
            If sender.Name = "cbmStreet" Then
                If sender.NotInList Then
                    mblnIsStreetNewName = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets the next keystroke replace the whole value.
    ''' </summary>
    Private Sub Combo_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As Janus.Windows.EditControls.UIComboBox

        cbo = CType(sender, Janus.Windows.EditControls.UIComboBox)
        If cbo.TextBox IsNot Nothing Then
            cbo.TextBox.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' On leaving a combo, trims the text and, if it is not in the list, adds it as a new
    ''' dictionary entry and selects it. An empty text clears the selection instead.
    ''' </summary>
    Private Sub Combo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbo As Janus.Windows.EditControls.UIComboBox
        Dim dr As DataRow
        Dim ds As DataSet
        Dim ID As Integer
        ' Three slots (0 to 2) passed to the dictionary; the typed text goes into slot 0, except
        ' for cboStreet, which uses slot 1.
        Dim items(2) As String
        Dim strItem As String
        Dim dictMode As CBLDictionary.DictionaryModesEnum

        Try
            cbo = CType(sender, Janus.Windows.EditControls.UIComboBox)
            cbo.DroppedDown = False
            ' Trimming first means text made only of spaces counts as empty and clears the
            ' selection rather than adding an entry.
            cbo.Text = cbo.Text.Trim
            If cbo.NotInList And cbo.Text <> "" Then

                strItem = cbo.Text
                Select Case cbo.Name
                    Case "cboStreet"
                        items(1) = strItem
                    Case Else
                        items(0) = strItem
                End Select

                ' The combo's name picks the dataset, read by name from the form through
                ' CallByName, and the dictionary mode. A name missing from this list leaves ds as
                ' Nothing, and no entry is added.
                Select Case cbo.Name
                    Case "cboCity", "cboCity_Mather", "cboCity_Father", "cboCity1", "cboCity2", "cboCity3", "cboTown1", "cboTown2"
                        ds = CType(CallByName(cbo.FindForm, "mdsCity", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmCities
                    Case "cboCountry", "cboCountry_Mather", "cboCountry_Father", "cboCountry2"
                        ds = CType(CallByName(cbo.FindForm, "mdsCountry", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmCountry
                    Case "cboCounty", "cboCounty1", "cboCounty2", "cboCounty_Mather", "cboCounty_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsCounty", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmCounty
                    Case "cboEstablishment"
                        ds = CType(CallByName(cbo.FindForm, "mdsEstablishment", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmEstablishment
                    Case "cboFarm"
                        ds = CType(CallByName(cbo.FindForm, "mdsFarm", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmFarm
                    Case "cboGiven", "cboGiven1"
                        ds = CType(CallByName(cbo.FindForm, "mdsGiven", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmGiven
                    Case "cboName", "cboName1", "cboName2", "cboName3", "cboName4", "cboName5", "cboName6", "cboCDPublisher", "cboPublisher", "cboCreator", "cboAuthor"
                        ds = CType(CallByName(cbo.FindForm, "mdsName", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmName
                    Case "cboNationality"
                        ds = CType(CallByName(cbo.FindForm, "mdsNationality", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmNationality
                    Case "cboOccupation", "cboUsualOccupation", "cboOccupation1", "cboOccupation_Mother", "cboOccupation_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsOccupation", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmOccupation
                    Case "cboParish", "cboSubParish", "cboParish_Mather", "cboParish_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsParish", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmParish
                    Case "cboRole"
                        ds = CType(CallByName(cbo.FindForm, "mdsRole", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmRole
                    Case "cboRelation"
                        ds = CType(CallByName(cbo.FindForm, "mdsRelation", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmRelationship
                    Case "cboReligion", "cboReligion1"
                        ds = CType(CallByName(cbo.FindForm, "mdsReligion", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmReligion
                    Case "cboState", "cboState1", "cboState2", "cboState_Mather", "cboState_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsState", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmState
                    Case "cboSurname"
                        ds = CType(CallByName(cbo.FindForm, "mdsSurname", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmSurname
                    Case "cboSubject"
                        ds = CType(CallByName(cbo.FindForm, "mdsSubject", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmSubject
                    Case "cboVillage"
                        ds = CType(CallByName(cbo.FindForm, "mdsVillage", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmVillage
                    Case "cboDistrict", "cboDistrict2", "cboRD", "cboSRD"
                        ds = CType(CallByName(cbo.FindForm, "mdsDistrict", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmDistrict
                    Case "cboTownship", "cboTownship1", "cboTownship2", "cboTownShip_Mather", "cboTownShip_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsTownship", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmTownship
                    Case "cboStyle"
                        ds = CType(CallByName(cbo.FindForm, "mdsStyle", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmType
                    Case "cboStreetName", "cboStreet_Mather", "cboStreet_Father"
                        ds = CType(CallByName(cbo.FindForm, "mdsStreetName", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmStreetName
                    Case "cboPlace", "cboPlace2", "cboPlace3", "cboPlace4"
                        ds = CType(CallByName(cbo.FindForm, "mdsPlace", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmPlace
                    Case "cboLocation", "cboLocation1", "cboLocation2"
                        ds = CType(CallByName(cbo.FindForm, "mdsLocation", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmLocation
                    Case "cboEvent"
                        ds = CType(CallByName(cbo.FindForm, "mdsEvent", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmEvent
                    Case "cboItemType"
                        ds = CType(CallByName(cbo.FindForm, "mdsItemType", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmItemType
                    Case "cboMediaType"
                        ds = CType(CallByName(cbo.FindForm, "mdsMediaType", CallType.Get), System.Data.DataSet)
                        dictMode = CBLDictionary.DictionaryModesEnum.dmMediaType
                End Select

                If ds IsNot Nothing Then
                    dr = ds.Tables(0).NewRow
                    ' For Location, Event and Relation the dictionary write comes first with ID
                    ' -1, and the key is then read back with CloozIdentityGet, so no other insert
                    ' may run between the two calls.
                    If (cbo.Name = "cboLocation") Or (cbo.Name = "cboEvent") Or (cbo.Name = "cboRelation") Then '<--Need to identify 'interventing' dictionaries here. Address or Location or Events etc.
                        mclsDict.DictionaryDataAdd(dictMode, -1, items)
                        ID = CloozIdentityGet()
                    Else
                        ' Other dictionaries get the next key locally: if MaxIDGet(ds) returns 41,
                        ' the new row and the dictionary entry both use 42.
                        ID = MaxIDGet(ds) + 1
                    End If
                    ' The table must have the key in column 0 and the display text in column 1.
                    dr(0) = ID

                    If (cbo.Name = "cboStreetName") Or (cbo.Name = "cboStreet_Father") Or (cbo.Name = "cboStreet_Mather") Then '<--cboStreetName borrows its data from Street Combo in Master table.
                        dr(1) = cbo.Text
                    Else
                        dr(1) = cbo.Text
                    End If
                    ' The row is added to the local table before the combo is selected, so
                    ' SelectedValue can find the new ID in the bound data.
                    ds.Tables(0).Rows.Add(dr)
                    If cbo.Name <> "cboLocation" And cbo.Name <> "cboEvent" And cbo.Name <> "cboRelation" Then
                        mclsDict.DictionaryDataAdd(dictMode, ID, items)
                    End If

                    ' A combo not yet bound is bound to the dataset through MCommon.ComboInit, so
                    ' the new entry can be selected.
                    If cbo.DataSource Is Nothing Then
                        MCommon.ComboInit(cbo, ds, "", "")
                    End If
                    cbo.SelectedValue = ID
                End If
            ElseIf String.IsNullOrEmpty(cbo.Text) Then
                cbo.SelectedValue = Nothing
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' When the user picks an existing street, copies its number and former name from the
    ''' dropdown's current row into the module fields and the address boxes.
    ''' </summary>
    Private Sub cbmStreet_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cbm As Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Dim txtStreetNo As Janus.Windows.GridEX.EditControls.EditBox
        Dim txtFormerStreetName As Janus.Windows.GridEX.EditControls.EditBox

        Try
            ' Late-bound lookup through the sender's parentform member; only that object's direct
            ' controls are searched, so the street combo and boxes must be its immediate children.
            For Each ctrl As Control In CType(sender, Object).parentform.controls
                Select Case ctrl.Name
                    Case "cbmStreet"
                        cbm = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                    Case "txtStreetNo"
                        txtStreetNo = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                    Case "txtFormerStreetName"
                        txtFormerStreetName = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                End Select
            Next
            ' The dataset is read from the sender's Parent, which may be a different object from
            ' the parentform searched above.
            mdsStreet = CType(CallByName(CType(sender, Object).Parent, "mdsStreet", CallType.Get), DataSet)

            ' Skipped for typed text not in the list, and while StreetManage is writing, so a row
            ' added or changed there does not rewrite the boxes.
            If cbm.NotInList = False And mblnComboInsertUpdate = False Then
                ' GetValue reads the named column of the dropdown grid's current row, which
                ' follows the combo's selection.
                mintStreetID = CInt(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetID"))
                mstrStreet = CStr(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("Street"))
                mstrStreetNo = Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetNo"))
                mstrFormerStreetName = Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("FormerStreetName"))

                txtStreetNo.Text = mstrStreetNo
                If txtStreetNo.Enabled = False Then
                    txtStreetNo.Enabled = True
                End If

                ' txtFormerStreetName is optional on a form; txtStreetNo is used without a check,
                ' so it must exist.
                If txtFormerStreetName IsNot Nothing Then
                    txtFormerStreetName.Text = mstrFormerStreetName
                    If txtFormerStreetName.Enabled = False Then
                        txtFormerStreetName.Enabled = True
                    End If
                End If

                ' Picking a listed street ends any pending new-street state.
                mblnNewStreet = False
                mblnIsStreetNewName = False
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the street combo, adds the typed street if Control_TextChanged marked it as new,
    ''' using the number and former name already in the boxes, then selects it.
    ''' </summary>
    Private Sub cbmStreet_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cbm As Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Dim intCode As Integer
        Dim txtStreetNo As Janus.Windows.GridEX.EditControls.EditBox
        Dim txtFormerStreetName As Janus.Windows.GridEX.EditControls.EditBox

        Try
            For Each ctrl As Control In CType(sender, Object).parentform.controls
                Select Case ctrl.Name
                    Case "cbmStreet"
                        cbm = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                    Case "txtStreetNo"
                        txtStreetNo = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                    Case "txtFormerStreetName"
                        txtFormerStreetName = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                End Select
            Next
            mdsStreet = CType(CallByName(CType(sender, Object).Parent, "mdsStreet", CallType.Get), DataSet)

            ' Only a name typed and not found in the list triggers an add; leaving after picking a
            ' listed street changes nothing.
            If mblnIsStreetNewName = True Then
                ' Raised before the add so txtStreet_Leave does not write an update while focus
                ' moves; StreetManage clears it again in its Finally block.
                mblnComboInsertUpdate = True

                mstrStreet = cbm.Text
                mstrStreetNo = txtStreetNo.Text
                mstrFormerStreetName = If(txtFormerStreetName IsNot Nothing, txtFormerStreetName.Text, "")

                ' Returns the new StreetID, e.g. 42 when the highest existing key is 41, which
                ' then becomes the combo's value.
                intCode = CInt(StreetManage(StreetModeEnum.smAdd, mstrStreetNo, mstrStreet, mstrFormerStreetName))
                ' Moves the dropdown grid to its last row before the combo's value is set to the
                ' new key.
                CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).MoveLast()
                cbm.Value = intCode
                ' The boxes are written back with the values used for the add.
                txtStreetNo.Text = mstrStreetNo

                If txtFormerStreetName IsNot Nothing Then
                    txtFormerStreetName.Text = mstrFormerStreetName
                End If

                If txtStreetNo.Enabled = False Then
                    txtStreetNo.Enabled = True
                End If

                If txtFormerStreetName IsNot Nothing AndAlso txtFormerStreetName.Enabled = False Then
                    txtFormerStreetName.Enabled = True
                End If
                mblnNewStreet = False
            End If

            ' Cleared on every leave, so a new-name flag never lasts past one visit to the combo.
            mblnIsStreetNewName = False
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving either address box, writes a changed street number or former name back through
    ''' StreetManage for the street selected in the combo.
    ''' </summary>
    Private Sub txtStreet_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cbm As Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Dim txt As Janus.Windows.GridEX.EditControls.EditBox
        Dim txt1 As Janus.Windows.GridEX.EditControls.EditBox
        Try

            For Each ctrl As Control In CType(sender, Object).parentform.controls
                Select Case ctrl.Name
                    Case "cbmStreet"
                        cbm = CType(ctrl, Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                    Case "txtStreetNo"
                        txt1 = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                    Case "txtFormerStreetName"
                        txt = CType(ctrl, Janus.Windows.GridEX.EditControls.EditBox)
                End Select
            Next
            mdsStreet = CType(CallByName(CType(sender, Object).Parent, "mdsStreet", CallType.Get), DataSet)
            ' Returns while a street add or update is in progress, so the update below cannot
            ' overlap it.
            If mblnComboInsertUpdate = True Then
                Exit Sub
            End If

            ' While mblnNewStreet is set, leaving the number box sends focus back to the combo
            ' instead of saving.
            If CType(sender, Object).name = "txtStreetNo" And mblnNewStreet = True Then
                cbm.Focus()
            Else
                ' The number and the former name are checked and written separately, so editing
                ' both causes two updates.
                If txt1.Text <> Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetNo")) Then
                    ' Example: the dropdown row holds StreetNo "12" and the box holds "14"; the
                    ' update is sent with "14" and the row's own name and former name.
                    mintStreetID = CInt(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetID"))
                    mstrStreet = CStr(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("Street"))
                    mstrStreetNo = txt1.Text
                    mstrFormerStreetName = Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("FormerStreetName"))
                    StreetManage(StreetModeEnum.smUpdate, mstrStreetNo, mstrStreet, mstrFormerStreetName, mintStreetID)
                End If

                ' The former-name box is optional; when present, a difference from the row
                ' triggers its own update with the row's current number.
                If txt IsNot Nothing Then
                    If txt.Text <> Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("FormerStreetName")) Then
                        mintStreetID = CInt(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetID"))
                        mstrStreet = CStr(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("Street"))
                        mstrStreetNo = Convert.ToString(CType(cbm.DropDownList, Janus.Windows.GridEX.GridEX).GetValue("StreetNo"))
                        mstrFormerStreetName = txt.Text
                        StreetManage(StreetModeEnum.smUpdate, mstrStreetNo, mstrStreet, mstrFormerStreetName, mintStreetID)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Binds a street multi-column combo to the first table of mdsStreet: StreetID is the hidden
    ''' value, Street is shown, and the columns are ordered number, name, former name.
    ''' </summary>
    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
        With cbmStreet
            .DataSource = mdsStreet.Tables(0)
            ' RetrieveStructure rebuilds the grid's columns from the data source, so the column
            ' settings below must come after it; the four named columns must exist in the table.
            CType(.DropDownList, Janus.Windows.GridEX.GridEX).RetrieveStructure()
            .DisplayMember = "Street"
            .ValueMember = "StreetID"
            .DropDownList.Columns("StreetID").Visible = False
            .DropDownList.Columns("StreetNo").Position = 0
            .DropDownList.Columns("Street").Position = 1
            .DropDownList.Columns("FormerStreetName").Position = 2
        End With
    End Sub

    ''' <summary>
    ''' Adds or updates one street in both the dictionary and the local street table, and returns
    ''' the street's key. Errors are not caught here; they reach the caller's Catch block, and the
    ''' Finally block still clears mblnComboInsertUpdate.
    ''' </summary>
    Private Function StreetManage(ByVal StreetMode As StreetModeEnum, ByVal StreetNo As String, ByVal Street As String, ByVal FormerStreetName As String, Optional ByVal StreetID As Long = -1) As Long
        Dim dr As DataRow 'Dr is the datarow
        Dim items(2) As String
        Dim cboStreetID As Integer
        ' Set before any write so the street event handlers ignore changes made during this call.
        mblnComboInsertUpdate = True
        Try
        Select Case StreetMode
            Case StreetModeEnum.smAdd '<--Add info to table
                items(0) = StreetNo
                items(1) = Street
                items(2) = FormerStreetName
                ' New key is one above the highest current key: a highest key of 41 gives 42,
                ' which goes to both the dictionary and the new row.
                cboStreetID = MaxIDGet(mdsStreet) + 1
                mclsDict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmStreet, cboStreetID, items)
                dr = mdsStreet.Tables(0).NewRow()
                dr("StreetID") = cboStreetID
                dr("StreetNo") = StreetNo
                dr("Street") = Street
                dr("FormerStreetName") = FormerStreetName

                ' The row reaches the local table after the dictionary write, so the combo's list
                ' shows the new street without a reload.
                mdsStreet.Tables(0).Rows.Add(dr)

            Case StreetModeEnum.smUpdate '<--Update info about a street
                items(0) = StreetNo
                items(1) = Street
                items(2) = FormerStreetName

                ' The dictionary gets all three values, but the local row below updates only
                ' StreetNo and FormerStreetName and leaves Street as it is.
                mclsDict.DictionaryDataUpdate(CBLDictionary.DictionaryModesEnum.dmStreet, CInt(StreetID), items)
                ' Rows.Find searches by primary key, so the street table must have StreetID set as
                ' its key.
                dr = mdsStreet.Tables(0).Rows.Find(StreetID)

                If dr IsNot Nothing Then 'dr is the street record which needs to be updated
                    dr("StreetNo") = StreetNo
                    dr("FormerStreetName") = FormerStreetName
                Else
                    ' A key missing from the local table raises here after the dictionary was
                    ' already updated; the error goes to the caller.
                    Throw New Exception("Can't find row")
                End If
                cboStreetID = CInt(StreetID)

        End Select
        Finally
            mblnComboInsertUpdate = False
        End Try
        ' For an add this is the new key; for an update, the key passed in.
        Return cboStreetID
    End Function
#Region "COntext Menu Handlers"
    ''' <summary>
    ''' Undoes the last edit in the combo's text box, whether the menu was opened on the inner
    ''' TextBox or on the combo itself.
    ''' </summary>
    Private Sub Undo_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tsmiUndoMeth As ToolStripMenuItem
        Dim cmsUndoMeth As ContextMenuStrip
        Dim cboUndoMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxUndoMeth As TextBox

        Try
            ' The sender may be the menu item (its strip is taken from GetCurrentParent) or the
            ' strip itself; the type test is exact, so subclasses of either match neither branch.
            If sender.GetType Is GetType(ToolStripMenuItem) Then
                tsmiUndoMeth = CType(sender, ToolStripMenuItem)
                cmsUndoMeth = CType(tsmiUndoMeth.GetCurrentParent(), ContextMenuStrip)
            ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
                cmsUndoMeth = CType(sender, ContextMenuStrip)
            End If

            ' SourceControl is the control that opened the menu; the walk gives the inner TextBox
            ' the combo's strip, so both cases are handled.
            If cmsUndoMeth.SourceControl.GetType Is GetType(TextBox) Then
                txtboxUndoMeth = CType(cmsUndoMeth.SourceControl, TextBox)
                If txtboxUndoMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                    cboUndoMeth = CType(txtboxUndoMeth.Parent, Janus.Windows.EditControls.UIComboBox)
                End If
            ElseIf cmsUndoMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboUndoMeth = CType(cmsUndoMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
                If cboUndoMeth.TextBox IsNot Nothing Then
                    txtboxUndoMeth = cboUndoMeth.TextBox
                End If
            End If
            ' If no TextBox was found, this call fails and the error is shown in the message box
            ' below.
            txtboxUndoMeth.Undo()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected text from the combo's text box to the clipboard, finding the box the
    ''' same way Undo_Handler does.
    ''' </summary>
    Private Sub Copy_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tsmiCopyMeth As ToolStripMenuItem
        Dim cmsCopyMeth As ContextMenuStrip
        Dim cboCopyMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxCopyMeth As TextBox

        Try
            If sender.GetType Is GetType(ToolStripMenuItem) Then
                tsmiCopyMeth = CType(sender, ToolStripMenuItem)
                cmsCopyMeth = CType(tsmiCopyMeth.GetCurrentParent(), ContextMenuStrip)
            ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
                cmsCopyMeth = CType(sender, ContextMenuStrip)
            End If

            If cmsCopyMeth.SourceControl.GetType Is GetType(TextBox) Then
                txtboxCopyMeth = CType(cmsCopyMeth.SourceControl, TextBox)
                If txtboxCopyMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                    cboCopyMeth = CType(txtboxCopyMeth.Parent, Janus.Windows.EditControls.UIComboBox)
                End If
            ElseIf cmsCopyMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboCopyMeth = CType(cmsCopyMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
                If cboCopyMeth.TextBox IsNot Nothing Then
                    txtboxCopyMeth = cboCopyMeth.TextBox
                End If
            End If
            txtboxCopyMeth.Copy()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Pastes clipboard text into the combo's text box. This handler has no Try block, so any error
    ''' propagates to the caller.
    ''' </summary>
    Private Sub Paste_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tsmiPasteMeth As ToolStripMenuItem
        Dim cmsPasteMeth As ContextMenuStrip
        Dim cboPasteMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxPasteMeth As TextBox

        If sender.GetType Is GetType(ToolStripMenuItem) Then
            tsmiPasteMeth = CType(sender, ToolStripMenuItem)
            cmsPasteMeth = CType(tsmiPasteMeth.GetCurrentParent(), ContextMenuStrip)
        ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
            cmsPasteMeth = CType(sender, ContextMenuStrip)
        End If

        If cmsPasteMeth.SourceControl.GetType Is GetType(TextBox) Then
            txtboxPasteMeth = CType(cmsPasteMeth.SourceControl, TextBox)
            If txtboxPasteMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboPasteMeth = CType(txtboxPasteMeth.Parent, Janus.Windows.EditControls.UIComboBox)
            End If
        ElseIf cmsPasteMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
            cboPasteMeth = CType(cmsPasteMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
            If cboPasteMeth.TextBox IsNot Nothing Then
                txtboxPasteMeth = cboPasteMeth.TextBox
            End If
        End If
        txtboxPasteMeth.Paste()
    End Sub

    ''' <summary>
    ''' Unlink action: clears the combo's selected value. Like Paste, it has no error handling.
    ''' </summary>
    Private Sub Clear_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tsmiClearMeth As ToolStripMenuItem
        Dim cmsClearMeth As ContextMenuStrip
        Dim cboClearMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxClearMeth As TextBox

        If sender.GetType Is GetType(ToolStripMenuItem) Then
            tsmiClearMeth = CType(sender, ToolStripMenuItem)
            cmsClearMeth = CType(tsmiClearMeth.GetCurrentParent(), ContextMenuStrip)
        ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
            cmsClearMeth = CType(sender, ContextMenuStrip)
        End If

        If cmsClearMeth.SourceControl.GetType Is GetType(TextBox) Then
            txtboxClearMeth = CType(cmsClearMeth.SourceControl, TextBox)
            If txtboxClearMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboClearMeth = CType(txtboxClearMeth.Parent, Janus.Windows.EditControls.UIComboBox)
            End If
        ElseIf cmsClearMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
            cboClearMeth = CType(cmsClearMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
            If cboClearMeth.TextBox IsNot Nothing Then
                txtboxClearMeth = cboClearMeth.TextBox
            End If
        End If
        ' Requires a combo to have been found; the text box found above is not used.
        cboClearMeth.SelectedValue = Nothing
    End Sub

    ''' <summary>
    ''' Opens the dictionary editor for the list behind the combo, or for cboSource and
    ''' cboRepository asks the hosting form to open a source or repository record.
    ''' </summary>
    Private Sub ListEdit_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tsmiListEditMeth As ToolStripMenuItem
        Dim cmsListEditMeth As ContextMenuStrip
        Dim cboListEditMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxListEditMeth As TextBox

        If sender.GetType Is GetType(ToolStripMenuItem) Then
            tsmiListEditMeth = CType(sender, ToolStripMenuItem)
            cmsListEditMeth = CType(tsmiListEditMeth.GetCurrentParent(), ContextMenuStrip)
        ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
            cmsListEditMeth = CType(sender, ContextMenuStrip)
        End If

        If cmsListEditMeth.SourceControl.GetType Is GetType(TextBox) Then
            txtboxListEditMeth = CType(cmsListEditMeth.SourceControl, TextBox)
            If txtboxListEditMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboListEditMeth = CType(txtboxListEditMeth.Parent, Janus.Windows.EditControls.UIComboBox)
            End If
        ElseIf cmsListEditMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
            cboListEditMeth = CType(cmsListEditMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
            If cboListEditMeth.TextBox IsNot Nothing Then
                txtboxListEditMeth = cboListEditMeth.TextBox
            End If
        End If


        ' Nothing happens when the menu was not opened on a combo.
        If cboListEditMeth IsNot Nothing Then
            Dim frmMeth As Form = CType(cboListEditMeth.TopLevelControl, Form)
            Dim frmDict As New frmDictionaries

            Select Case cboListEditMeth.Name '- To check and differentiate between comboboxes
                Case "cboCity", "cboCity_Mather", "cboCity_Father", "cboCity1", "cboCity2", "cboCity3", "cboTown1", "cboTown2"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmCities)
                Case "cboCountry", "cboCountry_Mather", "cboCountry_Father", "cboCountry2"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmCountry)
                Case "cboCounty", "cboCounty1", "cboCounty2", "cboCounty_Mather", "cboCounty_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmCounty)
                Case "cboEstablishment"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmEstablishment)
                Case "cboFarm"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmFarm)
                Case "cboGiven", "cboGiven1"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmGiven)
                Case "cboName", "cboName1", "cboName2", "cboName3", "cboName4", "cboName5", "cboName6", "cboCDPublisher", "cboPublisher", "cboCreator", "cboAuthor"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmName)
                Case "cboNationality"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmNationality)
                Case "cboOccupation", "cboUsualOccupation", "cboOccupation1", "cboOccupation_Mother", "cboOccupation_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmOccupation)
                Case "cboParish", "cboSubParish", "cboParish_Mather", "cboParish_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmParish)
                Case "cboRole"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmRole)
                Case "cboRelation"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmRelationship)
                Case "cboReligion", "cboReligion1"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmReligion)
                Case "cboState", "cboState1", "cboState2", "cboState_Mather", "cboState_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmState)
                Case "cboSurname"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmSurname)
                Case "cboSubject"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmSubject)
                Case "cboVillage"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmVillage)
                Case "cboDistrict", "cboDistrict2", "cboRD", "cboSRD"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmDistrict)
                Case "cboTownship", "cboTownship1", "cboTownship2", "cboTownShip_Mather", "cboTownShip_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmTownship)
                Case "cboStyle"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmType)
                Case "cboStreetName", "cboStreet_Mather", "cboStreet_Father"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmStreet)
                Case "cboPlace", "cboPlace2", "cboPlace3", "cboPlace4"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmPlace)
                Case "cboLocation", "cboLocation1", "cboLocation2"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmLocation)
                Case "cboEvent"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmEvent)
                Case "cboItemType"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmItemType)
                Case "cboMediaType"
                    frmDict.ShowModal(CBLDictionary.DictionaryModesEnum.dmMediaType)
                ' The combo's top-level form must implement IEsourceHoster; a form that does not
                ' makes the cast throw.
                Case "cboSource"
                    Dim esrce As IEsourceHoster
                    esrce = CType(frmMeth, IEsourceHoster)
                    ' No selection opens with -1, otherwise the selected key is passed to open
                    ' that record.
                    If cboListEditMeth.SelectedValue Is Nothing Then
                        esrce.OpenSource(-1)
                    Else
                        Dim intKey As Integer = CInt(cboListEditMeth.SelectedValue)
                        esrce.OpenSource(intKey)
                    End If

                ' Same as the source case, through IErepositoryHoster on the top-level form.
                Case "cboRepository"
                    Dim rep As IErepositoryHoster
                    rep = CType(frmMeth, IErepositoryHoster)
                    If cboListEditMeth.SelectedValue Is Nothing Then
                        rep.OpenRepository(-1)
                    Else
                        Dim intKey As Integer = CInt(cboListEditMeth.SelectedValue)
                        rep.OpenRepository(intKey)
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the strip opens: it first puts every item back to a default, then enables
    ''' only what applies to the control that opened the menu.
    ''' </summary>
    Private Sub ContextOpeningHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim cboCtxtMeth As Janus.Windows.EditControls.UIComboBox
        Dim txtboxCtxtMeth As TextBox
        Dim cmsCtxtMeth As ContextMenuStrip
        Dim tsmiCtxtMeth As ToolStripMenuItem

        Try
            If sender.GetType Is GetType(ToolStripMenuItem) Then
                tsmiCtxtMeth = CType(sender, ToolStripMenuItem)
                cmsCtxtMeth = CType(tsmiCtxtMeth.GetCurrentParent(), ContextMenuStrip)
            ElseIf sender.GetType Is GetType(ContextMenuStrip) Then
                cmsCtxtMeth = CType(sender, ContextMenuStrip)
            End If

            ' The strip must contain tsmiUndo, tsmiCopy, tsmiPaste and tsmiListEditor; a missing
            ' key gives Nothing here, the error is caught, and the menu opens unadjusted.
            cmsCtxtMeth.Items.Item("tsmiUndo").Enabled = False
            cmsCtxtMeth.Items.Item("tsmiCopy").Enabled = False
            cmsCtxtMeth.Items.Item("tsmiPaste").Enabled = False
            cmsCtxtMeth.Items.Item("tsmiListEditor").Text = "List Editor"
            cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = True

            ' Unlink is hidden by default and shown only for source and repository combos below.
            If cmsCtxtMeth.Items.ContainsKey("tsmiUnlink") Then
                cmsCtxtMeth.Items.Item("tsmiUnlink").Enabled = False
                cmsCtxtMeth.Items.Item("tsmiUnlink").Visible = False
            End If

            ' Finds the combo and its text box whether the menu opened on the inner TextBox or on
            ' the combo.
            If cmsCtxtMeth.SourceControl.GetType Is GetType(TextBox) Then
                txtboxCtxtMeth = CType(cmsCtxtMeth.SourceControl, TextBox)
                If txtboxCtxtMeth.Parent.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                    cboCtxtMeth = CType(txtboxCtxtMeth.Parent, Janus.Windows.EditControls.UIComboBox)
                End If
            ElseIf cmsCtxtMeth.SourceControl.GetType Is GetType(Janus.Windows.EditControls.UIComboBox) Then
                cboCtxtMeth = CType(cmsCtxtMeth.SourceControl, Janus.Windows.EditControls.UIComboBox)
                If cboCtxtMeth.TextBox IsNot Nothing Then
                    txtboxCtxtMeth = cboCtxtMeth.TextBox
                End If
            End If

            ' Copy needs selected text, Undo needs an undo buffer, and Paste needs text on the
            ' clipboard.
            If txtboxCtxtMeth IsNot Nothing Then

                If txtboxCtxtMeth.SelectionLength > 0 Then
                    cmsCtxtMeth.Items.Item("tsmiCopy").Enabled = True
                End If

                If txtboxCtxtMeth.CanUndo Then
                    cmsCtxtMeth.Items.Item("tsmiUndo").Enabled = True
                End If

                If Clipboard.ContainsText Then
                    cmsCtxtMeth.Items.Item("tsmiPaste").Enabled = True
                End If
            End If
            ' Source and repository combos relabel List Editor to "New" when nothing is selected
            ' and "Edit" otherwise, matching the -1 or key that ListEdit_Handler passes on.
            If cboCtxtMeth IsNot Nothing Then
                Select Case cboCtxtMeth.Name
                    Case "cboSource"
                        If cboCtxtMeth.SelectedValue Is Nothing Then
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Text = "New Source"
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = True
                        Else
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Text = "Edit Source"
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = True
                        End If
                        If cmsCtxtMeth.Items.ContainsKey("tsmiUnlink") Then
                            cmsCtxtMeth.Items.Item("tsmiUnlink").Visible = True
                            cmsCtxtMeth.Items.Item("tsmiUnlink").Enabled = True
                        End If
                    Case "cboRepository"
                        If cboCtxtMeth.SelectedValue Is Nothing Then
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Text = "New Repository"
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = True
                        Else
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Text = "Edit Repository"
                            cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = True
                        End If
                        If cmsCtxtMeth.Items.ContainsKey("tsmiUnlink") Then
                            cmsCtxtMeth.Items.Item("tsmiUnlink").Visible = True
                            cmsCtxtMeth.Items.Item("tsmiUnlink").Enabled = True
                        End If
                End Select
            Else
                ' With no combo behind the menu, List Editor is disabled, since ListEdit_Handler
                ' would have nothing to open.
                cmsCtxtMeth.Items.Item("tsmiListEditor").Enabled = False
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                   "Description: " & ex.Message,
                   MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Selects the action in StreetManage: 1 adds a street, 2 updates one by key.
    ''' </summary>
    Private Enum StreetModeEnum
        smAdd = 1
        smUpdate = 2
    End Enum

    ''' <summary>
    ''' Write-only indexed property: setting it enables or disables the form's text, numeric, combo
    ''' and button controls, matched by name prefix regardless of case.
    ''' </summary>
    Public WriteOnly Property FormControlsEnabled(ByVal iFormOnControlEnabled As Form) As Boolean
        Set(ByVal Value As Boolean)

            For Each ctrl As Control In iFormOnControlEnabled.Controls
                Select Case ctrl.Name.Substring(0, 3).ToLower
                    Case "txt", "txn", "cbo", "cbm", "btn", "cmd"
                        ctrl.Enabled = Value
                    ' Only "tab" containers are descended into, and only one level into their
                    ' pages; controls in groups, panels or nested containers are left unchanged.
                    Case "tab"
                        For Each tab As Control In ctrl.Controls
                            For Each ctl As Control In tab.Controls
                                Select Case ctl.Name.Substring(0, 3).ToLower
                                    Case "txt", "txn", "cbo", "cbm", "btn", "cmd"
                                        ctl.Enabled = Value
                                End Select
                            Next
                        Next
                End Select
            Next
        End Set
    End Property

    ''' <summary>
    ''' Returns the last identity value the database reports, which Combo_Leave uses as the key of a
    ''' dictionary row it has just inserted; 0 when the result is not numeric.
    ''' </summary>
    Public Function CloozIdentityGet() As Integer

        Dim ds As New DataSet
        ' The query goes through gclsDAClooz, so it sees the identity of the last insert made
        ' through that connection.
        ds = gclsDAClooz.SQLExecute("Select @@IDENTITY")

        ' Reads only the first cell; a non-numeric value such as DBNull, which IsNumeric rejects,
        ' yields 0 rather than an error.
        If IsNumeric(ds.Tables(0).Rows(0)(0)) Then
            Return CInt(ds.Tables(0).Rows(0)(0))
        Else
            Return 0
        End If

    End Function
End Module
