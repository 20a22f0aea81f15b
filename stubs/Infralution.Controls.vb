' Stand-in for Infralution.Controls (Style, StyleDelta, UniversalEditBox), the vendor's shared control
' library. Own code written from the callers in src/; only the members they use.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Infralution.Controls

    ''' <summary>How a tree part (header, row, cell) is painted.</summary>
    Public Class Style
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property GradientColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderSide As Border3DSide = Border3DSide.Bottom
        Public Property BorderStyle As Border3DStyle = Border3DStyle.Flat
        Public Property BorderWidth As Integer = 1
        Public Property WordWrap As Boolean
        Public Property Font As Font
        Public Property HorzAlignment As StringAlignment = StringAlignment.Near

        Public Sub New()
        End Sub

        ''' <summary>A copy of parent with the values the delta sets laid over it.</summary>
        Public Sub New(ByVal parent As Style, ByVal delta As StyleDelta)
            If parent IsNot Nothing Then
                BackColor = parent.BackColor : ForeColor = parent.ForeColor : GradientColor = parent.GradientColor
                BorderColor = parent.BorderColor : BorderSide = parent.BorderSide : BorderStyle = parent.BorderStyle
                BorderWidth = parent.BorderWidth : WordWrap = parent.WordWrap : Font = parent.Font
                HorzAlignment = parent.HorzAlignment
            End If
            If delta Is Nothing Then Return
            If delta.Font IsNot Nothing Then Font = delta.Font
            If Not delta.ForeColor.IsEmpty Then ForeColor = delta.ForeColor
            If Not delta.BackColor.IsEmpty Then BackColor = delta.BackColor
            If delta.HorzAlignmentSet Then HorzAlignment = delta.HorzAlignment
            If delta.BorderSideSet Then BorderSide = delta.BorderSide
        End Sub

        ''' <summary>Draws text in the bounds with this style's font, colour, alignment and wrapping.</summary>
        Public Sub DrawString(ByVal graphics As Graphics, ByVal text As String, ByVal bounds As Rectangle, ByVal printing As Boolean)
            If String.IsNullOrEmpty(text) OrElse bounds.Width <= 0 Then Return
            Using sf As New StringFormat()
                sf.Alignment = HorzAlignment
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.EllipsisCharacter
                If Not WordWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                Using b As New SolidBrush(If(ForeColor.IsEmpty, SystemColors.WindowText, ForeColor))
                    graphics.DrawString(text, If(Font, Control.DefaultFont), b, bounds, sf)
                End Using
            End Using
        End Sub

        ''' <summary>Fills the background and draws the border lines of the bounds.</summary>
        Friend Sub DrawBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            ' GradientColor is copied but never painted: this stub fills the background with
            ' BackColor alone, while the Infralution style blends BackColor into GradientColor.
            If Not BackColor.IsEmpty Then
                Using b As New SolidBrush(BackColor)
                    graphics.FillRectangle(b, bounds)
                End Using
            End If
            If BorderColor.IsEmpty OrElse BorderWidth = 0 Then Return
            Using p As New Pen(BorderColor, BorderWidth)
                If (BorderSide And Border3DSide.Right) <> 0 Then graphics.DrawLine(p, bounds.Right - 1, bounds.Top, bounds.Right - 1, bounds.Bottom - 1)
                If (BorderSide And Border3DSide.Bottom) <> 0 Then graphics.DrawLine(p, bounds.Left, bounds.Bottom - 1, bounds.Right - 1, bounds.Bottom - 1)
                If (BorderSide And Border3DSide.Left) <> 0 Then graphics.DrawLine(p, bounds.Left, bounds.Top, bounds.Left, bounds.Bottom - 1)
                If (BorderSide And Border3DSide.Top) <> 0 Then graphics.DrawLine(p, bounds.Left, bounds.Top, bounds.Right - 1, bounds.Top)
            End Using
        End Sub
    End Class

    ''' <summary>The values that differ from a parent style; unset values keep the parent's.</summary>
    Public Class StyleDelta
        Private _horz As StringAlignment, _side As Border3DSide
        Friend HorzAlignmentSet, BorderSideSet As Boolean
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property HorzAlignment As StringAlignment
            Get
                Return _horz
            End Get
            Set(ByVal value As StringAlignment)
                _horz = value : HorzAlignmentSet = True
            End Set
        End Property
        Public Property BorderSide As Border3DSide
            Get
                Return _side
            End Get
            Set(ByVal value As Border3DSide)
                _side = value : BorderSideSet = True
            End Set
        End Property
    End Class

    ''' <summary>A one-line text editor used as a cell editor's control.</summary>
    Public Class UniversalEditBox
        Inherits UserControl
        ''' <summary>
        ''' This stub edits plain text only, with no drop-down or type conversion, while the
        ''' Infralution UniversalEditBox edits values of any type through their type converters and
        ''' UI type editors.
        ''' </summary>
        Private ReadOnly _box As New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = Windows.Forms.BorderStyle.None}

        Public Sub New()
            Controls.Add(_box)
        End Sub

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(ByVal value As String)
                _box.Text = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            _box.Focus()
        End Sub
    End Class

End Namespace
