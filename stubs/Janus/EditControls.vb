' Stand-in for the Janus edit controls (namespace Janus.Windows.EditControls), which no package source here serves:
' UIComboBox, UIButton, UICheckBox, UIRadioButton, UIGroupBox and UIProgressBar on their Windows Forms
' counterparts, with only the members the program uses. A UIComboBox edits its text in an inner
' System.Windows.Forms.TextBox (its TextBox property, whose Parent is the combo), lists items with a Text and a
' Value or the rows of the table it is bound to (DataSource + DataMember), and selects by index, item or value.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Janus.Windows.EditControls

    Public Enum ImageHorizontalAlignment
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum TextAlignment
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum ComboStyle
        Combo = 0
        DropDownList = 1
    End Enum

    Public Enum FrameStyle
        None = 0
    End Enum

    Public Class UIComboBoxItemFormatStyle
        Public Property Alpha As Integer = 255
    End Class

    Public Class UIComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String, ByVal value As Object)
            Me.Text = text : Me.Value = value
        End Sub

        Public Property Text As String = ""
        Public Property Value As Object
        Public ReadOnly Property FormatStyle As New UIComboBoxItemFormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The combo's items (UIComboBoxItem; the rows of the bound table when it is bound).</summary>
    Public Class UIComboBoxItemCollection
        Implements IEnumerable

        Private ReadOnly mItems As ComboBox.ObjectCollection

        Friend Sub New(ByVal items As ComboBox.ObjectCollection)
            mItems = items
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return mItems(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function Add(ByVal text As String, ByVal value As Object) As UIComboBoxItem
            Dim it As New UIComboBoxItem(text, value)
            mItems.Add(it)
            Return it
        End Function

        ''' <summary>Adds an item; a plain value becomes an item showing it and worth it.</summary>
        Public Function Add(ByVal item As Object) As Integer
            If Not TypeOf item Is UIComboBoxItem Then item = New UIComboBoxItem(Convert.ToString(item), item)
            Return mItems.Add(item)
        End Function

        Public Sub AddRange(ByVal items As UIComboBoxItem())
            mItems.AddRange(items)
        End Sub

        Public Sub Remove(ByVal item As Object)
            mItems.Remove(item)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            mItems.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mItems.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

    Public Class UIComboBox
        Inherits ComboBox

        Private ReadOnly mText As New System.Windows.Forms.TextBox With {.BorderStyle = System.Windows.Forms.BorderStyle.None}
        Private mSource As Object, mMember As String = ""
        Private mSync As Boolean
        Private mStyle As ComboStyle = ComboStyle.Combo

        Public Sub New()
            BindingContext = New BindingContext ' combos bound to the same table select apart
            Items = New UIComboBoxItemCollection(MyBase.Items)
            Controls.Add(mText)
            mText.BringToFront()
            AddHandler mText.TextChanged, AddressOf Text_TextChanged
            AddHandler mText.KeyDown, AddressOf Text_KeyDown
            PlaceText()
        End Sub

        ''' <summary>The text box in which the combo's text is typed.</summary>
        Public ReadOnly Property TextBox As System.Windows.Forms.TextBox
            Get
                Return mText
            End Get
        End Property

        Public Shadows ReadOnly Property Items As UIComboBoxItemCollection

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle = Janus.Windows.UI.VisualStyle.Standard
        Public Property MaxDropDownWidth As Integer
        Public Property DropListFont As Font

        ''' <summary>DropDownList: only items can be chosen; Combo: any text can be typed.</summary>
        Public Property ComboStyle As ComboStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As ComboStyle)
                mStyle = value
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                mText.Visible = (value <> ComboStyle.DropDownList)
            End Set
        End Property

        ''' <summary>True when the text is not that of an item.</summary>
        Public ReadOnly Property NotInList As Boolean
            Get
                Return FindStringExact(Text) < 0
            End Get
        End Property

        ''' <summary>A DataSet (with DataMember naming its table), a DataTable or a list.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value : Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mMember
            End Get
            Set(ByVal value As String)
                mMember = If(value, "") : Bind()
            End Set
        End Property

        Private Sub Bind()
            Dim l As Object = mSource
            Dim ds As DataSet = TryCast(l, DataSet)
            If ds IsNot Nothing Then l = If(ds.Tables.Contains(mMember), ds.Tables(mMember), Nothing)
            MyBase.DataSource = l
        End Sub

        ''' <summary>The Value of the selected item (its ValueMember field when bound); Nothing selects none.</summary>
        Public Shadows Property SelectedValue As Object
            Get
                If MyBase.DataSource IsNot Nothing Then Return MyBase.SelectedValue
                Dim it As UIComboBoxItem = TryCast(SelectedItem, UIComboBoxItem)
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(ByVal value As Object)
                Dim index As Integer = -1
                If value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                    For i As Integer = 0 To MyBase.Items.Count - 1
                        Dim v As Object
                        If MyBase.DataSource IsNot Nothing Then
                            v = FilterItemOnProperty(MyBase.Items(i), ValueMember)
                        Else
                            Dim it As UIComboBoxItem = TryCast(MyBase.Items(i), UIComboBoxItem)
                            v = If(it Is Nothing, MyBase.Items(i), it.Value)
                        End If
                        If SameValue(v, value) Then index = i : Exit For
                    Next
                End If
                SelectedIndex = index
                If index < 0 Then
                    SelectedIndex = -1 ' a bound list keeps its row on the first try
                    Text = ""
                End If
            End Set
        End Property

        Private Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse TypeOf a Is DBNull Then Return False
            If a.Equals(b) Then Return True
            If TypeOf b Is [Enum] Then b = Convert.ToInt64(b) ' an enum value is found by its number
            Return Convert.ToString(a) = Convert.ToString(b)
        End Function

        Private Sub PlaceText()
            mText.SetBounds(3, Math.Max(1, (ClientSize.Height - mText.PreferredHeight) \ 2), Math.Max(1, ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 6), mText.PreferredHeight)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            PlaceText()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            mText.Font = Font
            PlaceText()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If mText.Visible Then mText.Focus()
        End Sub

        Private Sub Text_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mSync Then Return
            mSync = True
            Try
                MyBase.Text = mText.Text
            Finally
                mSync = False
            End Try
            OnTextChanged(EventArgs.Empty)
        End Sub

        Private Sub Text_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                DroppedDown = Not DroppedDown
            ElseIf e.KeyCode = Keys.Down AndAlso SelectedIndex < MyBase.Items.Count - 1 Then
                SelectedIndex += 1
            ElseIf e.KeyCode = Keys.Up AndAlso SelectedIndex > 0 Then
                SelectedIndex -= 1
            Else
                Return
            End If
            e.Handled = True
        End Sub

        ''' <summary>Keeps the text box showing the combo's text (set by code or by choosing an item).</summary>
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not mSync AndAlso mText.Text <> MyBase.Text Then
                mSync = True
                Try
                    mText.Text = MyBase.Text
                    mText.SelectionStart = mText.TextLength
                Finally
                    mSync = False
                End Try
            End If
            If Not mSync Then MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedIndex >= 0 AndAlso mText.Text <> MyBase.Text Then OnTextChanged(EventArgs.Empty)
        End Sub

        ''' <summary>The choice is the combo's own: rows coming into the bound list, or its current row moving, choose nothing.</summary>
        Protected Overrides ReadOnly Property AllowSelection As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Keeps the chosen item when rows are added to the bound list (several combos may share one table).</summary>
        Protected Overrides Sub SetItemsCore(ByVal value As IList)
            Dim keep As Object = If(SelectedIndex >= 0, SelectedValue, Nothing)
            MyBase.SetItemsCore(value)
            If keep IsNot Nothing AndAlso SelectedIndex < 0 Then SelectedValue = keep
        End Sub
    End Class

    Public Class UIButton
        Inherits Button

        Private Shared ReadOnly Tips As New ToolTip
        Private mAlign As ImageHorizontalAlignment = ImageHorizontalAlignment.Center, mTip As String = ""

        Public Property ImageHorizontalAlignment As ImageHorizontalAlignment
            Get
                Return mAlign
            End Get
            Set(ByVal value As ImageHorizontalAlignment)
                mAlign = value
                ImageAlign = If(value = EditControls.ImageHorizontalAlignment.Near, ContentAlignment.MiddleLeft,
                                If(value = EditControls.ImageHorizontalAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
                TextImageRelation = If(value = EditControls.ImageHorizontalAlignment.Center, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
            End Set
        End Property

        Public Property ImageSize As Size
        Public Property HotImageIndex As Integer = -1
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle = Janus.Windows.UI.VisualStyle.Standard
        Public Property TextVerticalAlignment As TextAlignment = TextAlignment.Center

        Public Property ToolTipText As String
            Get
                Return mTip
            End Get
            Set(ByVal value As String)
                mTip = value
                Tips.SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>
        ''' A modal form takes the button's DialogResult before the Click handlers and closes after
        ''' them, as on Windows. Mono's Form runs its Closing handlers the moment DialogResult is
        ''' set, before the handlers had saved, so the value is put in Mono's field and set through
        ''' the property (which closes) once the handlers have run and left it.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim frm As Form = FindForm()
            Dim result As DialogResult = DialogResult
            Dim fld As Reflection.FieldInfo = GetType(Form).GetField("dialog_result", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If frm Is Nothing OrElse Not frm.Modal OrElse fld Is Nothing Then
                MyBase.OnClick(e)
                Return
            End If
            If result <> DialogResult.None Then fld.SetValue(frm, result)
            ' One click closes the form at most once, as on Windows: when a handler sets the
            ' DialogResult (Mono closes then) and then calls Close, a close refused once stays
            ' refused for the rest of the click.
            Dim refused As Boolean = False
            Dim once As FormClosingEventHandler = Sub(s, ev)
                                                      If refused Then ev.Cancel = True Else refused = ev.Cancel
                                                  End Sub
            AddHandler frm.FormClosing, once
            DialogResult = DialogResult.None
            Try
                MyBase.OnClick(e)
            Finally
                DialogResult = result
                RemoveHandler frm.FormClosing, once
            End Try
            If result <> DialogResult.None AndAlso frm.Visible AndAlso frm.DialogResult <> DialogResult.None Then frm.DialogResult = frm.DialogResult
        End Sub
    End Class

    Public Class UICheckBox
        Inherits CheckBox

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle = Janus.Windows.UI.VisualStyle.Standard
    End Class

    Public Class UIRadioButton
        Inherits RadioButton

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle = Janus.Windows.UI.VisualStyle.Standard
    End Class

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property VisualStyle As Janus.Windows.UI.Dock.PanelVisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Standard
        Public Property FrameStyle As FrameStyle
        Public Property ImageAlignment As ImageHorizontalAlignment

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIProgressBar
        Inherits ProgressBar

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle = Janus.Windows.UI.VisualStyle.Standard
    End Class

End Namespace
