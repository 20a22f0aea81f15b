' Stand-in for the Janus explorer bar (namespace Janus.Windows.ExplorerBar), which no package source here serves: a
' scrolling Panel that shows its groups as header buttons, with the items of an expanded group below as links (or
' plain labels), and raises ItemClick when the user clicks an item, GroupExpanding and GroupExpanded when a group is
' expanded (by a click or by code). Only the members the program uses.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Janus.Windows.ExplorerBar

    Public Enum ItemType
        Link = 0
        Label = 1
    End Enum

    Public Enum AlphaMode
        UseAlpha = 0
    End Enum

    Public Enum BorderStyle
        Flat = 0
    End Enum

    Public Enum Effect
        Shadow = 0
    End Enum

    Public Enum BackgroundGradientMode
        Horizontal = 0
    End Enum

    Public Enum HeaderRoundCorners
        Both = 0
    End Enum

    Public Enum VerticalScrollBar
        Automatic = 0
    End Enum

    Public Enum VisualStyle
        Office2007 = 0
    End Enum

    Public Class ExplorerBarFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property BackColorGradient As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BackgroundGradientMode As BackgroundGradientMode
        Public Property Blend As Single
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As ExplorerBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As ExplorerBarItem
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs

        Public Sub New(ByVal group As ExplorerBarGroup)
            Me.Group = group
        End Sub

        Public ReadOnly Property Group As ExplorerBarGroup
    End Class

    Public Class GroupCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal group As ExplorerBarGroup)
            Me.Group = group
        End Sub

        Public ReadOnly Property Group As ExplorerBarGroup
    End Class

    Public Class ExplorerBarItem
        Friend mGroup As ExplorerBarGroup
        Private mText As String = "", mVisible As Boolean = True

        Public Property Key As String = ""
        Public Property Indent As Integer
        Public Property ItemType As ItemType = ItemType.Link

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property

        Public ReadOnly Property Group As ExplorerBarGroup
            Get
                Return mGroup
            End Get
        End Property

        Private Sub Changed()
            If mGroup IsNot Nothing Then mGroup.Changed()
        End Sub
    End Class

    Public Class ExplorerBarItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ExplorerBarItem)

        Private ReadOnly mGroup As ExplorerBarGroup

        Friend Sub New(ByVal group As ExplorerBarGroup)
            mGroup = group
        End Sub

        Public Sub AddRange(ByVal items As ExplorerBarItem())
            For Each it As ExplorerBarItem In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ExplorerBarItem)
            item.mGroup = mGroup
            MyBase.InsertItem(index, item)
            mGroup.Changed()
        End Sub
    End Class

    Public Class ExplorerBarGroup
        Friend mBar As ExplorerBar
        Private mText As String = "", mVisible As Boolean = True, mExpanded As Boolean

        Public Sub New()
            Items = New ExplorerBarItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As ExplorerBarItemCollection
        Public Property Key As String = ""
        Public Property ImageIndex As Integer = -1

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property

        ''' <summary>Shows or hides the group's items; expanding raises the bar's GroupExpanding and GroupExpanded.</summary>
        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not mExpanded AndAlso mBar IsNot Nothing Then
                    mBar.Expand(Me)
                Else
                    mExpanded = value : Changed()
                End If
            End Set
        End Property

        Friend Sub SetExpanded()
            mExpanded = True : Changed()
        End Sub

        Friend Sub Changed()
            If mBar IsNot Nothing Then mBar.Changed()
        End Sub
    End Class

    Public Class ExplorerBarGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of ExplorerBarGroup)

        Private ReadOnly mBar As ExplorerBar

        Friend Sub New(ByVal bar As ExplorerBar)
            mBar = bar
        End Sub

        ''' <summary>The group with this key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ExplorerBarGroup
            Get
                For Each g As ExplorerBarGroup In Me
                    If g.Key = key Then Return g
                Next
                Return Nothing
            End Get
        End Property

        Public Sub AddRange(ByVal groups As ExplorerBarGroup())
            For Each g As ExplorerBarGroup In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ExplorerBarGroup)
            item.mBar = mBar
            MyBase.InsertItem(index, item)
            mBar.Changed()
        End Sub
    End Class

    Public Class ExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private mDirty As Boolean, mPosted As Boolean

        Public Event ItemClick As EventHandler(Of ItemEventArgs)
        Public Event GroupExpanding As EventHandler(Of GroupCancelEventArgs)
        Public Event GroupExpanded As EventHandler(Of GroupEventArgs)

        Public Sub New()
            Groups = New ExplorerBarGroupCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As ExplorerBarGroupCollection
        ''' <summary>
        ''' In this stub these format styles, and the look properties below them (BlendColor,
        ''' Effect, FlatBorderColor, BorderStyle, VisualStyle and the rest), are only stored:
        ''' Rebuild reads none of them and draws plain buttons, labels and links in the Panel's own
        ''' colors. In Janus, the bar paints its background, group headers, items and hovered items
        ''' with these styles.
        ''' </summary>
        Public ReadOnly Property GroupsFormatStyle As New ExplorerBarFormatStyle
        Public ReadOnly Property BackgroundFormatStyle As New ExplorerBarFormatStyle
        Public ReadOnly Property ItemsFormatStyle As New ExplorerBarFormatStyle
        Public ReadOnly Property HoverItemFormatStyle As New ExplorerBarFormatStyle
        Public Property BackColorAlphaMode As AlphaMode
        Public Property BlendColor As Color
        Public Shadows Property BorderStyle As BorderStyle
        Public Property Effect As Effect
        Public Property FlatBorderColor As Color
        Public Property HeaderRoundedCorners As HeaderRoundCorners
        Public Property ImageList As ImageList
        Public Property ShowToolTips As Boolean
        Public Property VerticalScrollBar As VerticalScrollBar
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        ''' <summary>Redraws the groups and items soon (once for many changes).</summary>
        Friend Sub Changed()
            mDirty = True
            If IsHandleCreated AndAlso Not mPosted Then
                mPosted = True
                BeginInvoke(New MethodInvoker(AddressOf Rebuild))
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        Private Sub Rebuild()
            mPosted = False
            If Not mDirty Then Return
            mDirty = False
            SuspendLayout()
            Dim old As New List(Of Control)(Controls.Cast(Of Control)())
            Controls.Clear()
            For Each c As Control In old
                c.Dispose()
            Next
            Dim y As Integer = 2, w As Integer = Math.Max(40, ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 6)
            Dim headFont As New Font(Font, FontStyle.Bold)
            For Each g As ExplorerBarGroup In Groups
                If Not g.Visible Then Continue For
                Dim head As New Button With {.Text = g.Text, .Font = headFont, .FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                    .Bounds = New Rectangle(3, y, w, 26), .Tag = g, .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top,
                    .ImageList = ImageList, .ImageAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText}
                If ImageList IsNot Nothing AndAlso g.ImageIndex >= 0 AndAlso g.ImageIndex < ImageList.Images.Count Then head.ImageIndex = g.ImageIndex
                AddHandler head.Click, AddressOf Header_Click
                Controls.Add(head)
                y += 28
                If Not g.Expanded Then Continue For
                For Each it As ExplorerBarItem In g.Items
                    If Not it.Visible Then Continue For
                    Dim l As Label
                    If it.ItemType = ItemType.Label Then
                        l = New Label
                    Else
                        Dim k As New LinkLabel With {.LinkBehavior = LinkBehavior.HoverUnderline}
                        AddHandler k.LinkClicked, AddressOf Item_Click
                        l = k
                    End If
                    l.Text = it.Text : l.Tag = it : l.AutoSize = False
                    l.Bounds = New Rectangle(14 + it.Indent, y, Math.Max(10, w - 12 - it.Indent), 18)
                    l.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
                    Controls.Add(l)
                    y += 19
                Next
                y += 4
            Next
            ResumeLayout()
        End Sub

        ''' <summary>A click on a collapsed group's header expands it (GroupExpanding can cancel); on an expanded one
        ''' collapses it.</summary>
        Private Sub Header_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim g As ExplorerBarGroup = CType(CType(sender, Control).Tag, ExplorerBarGroup)
            g.Expanded = Not g.Expanded
        End Sub

        ''' <summary>Expands a group unless a GroupExpanding handler cancels it.</summary>
        Friend Sub Expand(ByVal g As ExplorerBarGroup)
            Dim a As New GroupCancelEventArgs(g)
            RaiseEvent GroupExpanding(Me, a)
            If a.Cancel Then Return
            g.SetExpanded()
            RaiseEvent GroupExpanded(Me, New GroupEventArgs(g))
        End Sub

        Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent ItemClick(Me, New ItemEventArgs(CType(CType(sender, Control).Tag, ExplorerBarItem)))
        End Sub
    End Class

End Namespace
