' Stand-in for the edit controls of the Janus GridEX library (namespace Janus.Windows.GridEX.EditControls), which no
' package source here serves: EditBox and NumericEditBox on the Windows Forms TextBox (an ellipsis button raises
' ButtonClick), and MultiColumnCombo, a UIComboBox whose rows are also held in a GridEX (DropDownList) that follows
' the selected item, so that DropDownList.GetValue reads the other fields of the chosen row.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Janus.Windows.GridEX.EditControls

    Public Enum EditButtonStyle
        NoButton = 0
        Ellipsis = 1
    End Enum

    Public Class EditBox
        Inherits System.Windows.Forms.TextBox

        Private mButton As Button
        Private mAlign As TextAlignment = TextAlignment.Near
        Private mBorder As Janus.Windows.GridEX.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat

        Public Event ButtonClick As EventHandler

        ''' <summary>The text box itself.</summary>
        Public ReadOnly Property TextBox As System.Windows.Forms.TextBox
            Get
                Return Me
            End Get
        End Property

        Public Property AutoScrollMargin As Size
        Public Property AutoScrollMinSize As Size
        Public Property VisualStyle As VisualStyle = Janus.Windows.GridEX.VisualStyle.Standard

        ''' <summary>The form the box sits on.</summary>
        Public ReadOnly Property ParentForm As Form
            Get
                Return FindForm()
            End Get
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return mAlign
            End Get
            Set(ByVal value As TextAlignment)
                mAlign = value
                TextAlign = If(value = Janus.Windows.GridEX.TextAlignment.Center, HorizontalAlignment.Center,
                               If(value = Janus.Windows.GridEX.TextAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
            End Set
        End Property

        Public Shadows Property BorderStyle As Janus.Windows.GridEX.BorderStyle
            Get
                Return mBorder
            End Get
            Set(ByVal value As Janus.Windows.GridEX.BorderStyle)
                mBorder = value
                MyBase.BorderStyle = If(value = Janus.Windows.GridEX.BorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        ''' <summary>Ellipsis shows a "..." button at the right that raises ButtonClick.</summary>
        Public Property ButtonStyle As EditButtonStyle
            Get
                Return If(mButton Is Nothing, EditButtonStyle.NoButton, EditButtonStyle.Ellipsis)
            End Get
            Set(ByVal value As EditButtonStyle)
                If value = EditButtonStyle.Ellipsis AndAlso mButton Is Nothing Then
                    mButton = New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 20, .Cursor = Cursors.Default}
                    AddHandler mButton.Click, Sub(s, e) RaiseEvent ButtonClick(Me, EventArgs.Empty)
                    Controls.Add(mButton)
                ElseIf value = EditButtonStyle.NoButton AndAlso mButton IsNot Nothing Then
                    Controls.Remove(mButton) : mButton.Dispose() : mButton = Nothing
                End If
            End Set
        End Property

        Public Property ButtonEnabled As Boolean
            Get
                Return mButton Is Nothing OrElse mButton.Enabled
            End Get
            Set(ByVal value As Boolean)
                If mButton IsNot Nothing Then mButton.Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>An EditBox that takes only numbers.</summary>
    Public Class NumericEditBox
        Inherits EditBox

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim sep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse sep.Contains(e.KeyChar)) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>The grid behind a MultiColumnCombo: its columns can be reached directly.</summary>
    Public Class MultiColumnComboList
        Inherits GridEX

        Public ReadOnly Property Columns As GridEXColumnCollection
            Get
                If RootTable Is Nothing Then RetrieveStructure()
                Return RootTable.Columns
            End Get
        End Property
    End Class

    Public Class MultiColumnCombo
        Inherits Janus.Windows.EditControls.UIComboBox

        Public Event ValueChanged As EventHandler

        Private mBinding As Boolean

        Public Sub New()
            ComboStyle = Janus.Windows.EditControls.ComboStyle.Combo
        End Sub

        Public ReadOnly Property DropDownList As New MultiColumnComboList
        Public Property AutoComplete As Boolean = True
        Public Property AutoScrollMargin As Size
        Public Property AutoScrollMinSize As Size
        Public Property TextAlignment As TextAlignment = Janus.Windows.GridEX.TextAlignment.Near

        ''' <summary>The form the combo sits on.</summary>
        Public ReadOnly Property ParentForm As Form
            Get
                Return FindForm()
            End Get
        End Property

        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return DropDownList.DesignTimeLayout
            End Get
            Set(ByVal value As GridEXLayout)
                DropDownList.DesignTimeLayout = value
            End Set
        End Property

        ''' <summary>The rows to choose from (a DataTable or list), also shown by DropDownList.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return MyBase.DataSource
            End Get
            Set(ByVal value As Object)
                mBinding = True
                MyBase.DataSource = value
                mBinding = False
                DropDownList.SetDataBinding(value, "")
            End Set
        End Property

        ''' <summary>
        ''' The combo shows no row until a value is set or picked: the row at its list's position, which
        ''' the base combo takes when it is bound or its DisplayMember is set, is not taken.
        ''' </summary>
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                If Not mBinding Then MyBase.SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnDisplayMemberChanged(ByVal e As EventArgs)
            mBinding = True
            MyBase.OnDisplayMemberChanged(e)
            mBinding = False
        End Sub

        ''' <summary>The ValueMember field of the chosen row.</summary>
        Public Property Value As Object
            Get
                Return SelectedValue
            End Get
            Set(ByVal v As Object)
                SelectedValue = v
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedIndex >= 0 AndAlso Not (ValueMember <> "" AndAlso DropDownList.Find(DropDownList.Columns(ValueMember), ConditionOperator.Equal, SelectedValue, -1, 1)) Then
                DropDownList.MoveTo(SelectedIndex)
            End If
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
