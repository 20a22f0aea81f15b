' Stand-in for Infralution.Controls.VirtualTree, the vendor's virtual tree-list control. Own code written from
' the callers in src/ (MTreeLogic, CloozVirtualTree, CloozCellWidget, Families.vb, frmMain, frmEventTransfer,
' frmPrimarySelector, frmMedia*…); only the members they use. The tree asks the program for its rows through
' GetChildren / GetChildPolicy (or an ObjectRowBinding), for cell contents through GetCellData, hands edits back
' through SetCellValue, and paints the rows through CellWidget / RowWidget, which the program may subclass.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml
Imports Infralution.Controls

Namespace Global.Infralution.Controls.VirtualTree

    Public Enum RowChildPolicy
        Normal              ' the children are fetched to decide whether the row shows an expansion indicator
        CanHaveChildren     ' the indicator shows until the row is expanded and found empty
        HasChildren         ' as CanHaveChildren
        ExpandOnLoad        ' the row is expanded as soon as it is loaded
    End Enum

    Public Enum CellEditorDisplayMode
        OnEdit
        Always
    End Enum

    Public Enum StyleTemplate
        Classic
        OutlookExpress
        Sheet2007
    End Enum

    Public Enum ColumnAutoSizePolicy
        Manual
        AutoIncrease
    End Enum

    Public Enum LineStyle
        Solid
        Dotted
    End Enum

    Public Delegate Function CellWidgetCreatorDelegate(ByVal rowWidget As RowWidget, ByVal column As Column) As CellWidget

#Region "Event arguments"
    Public Class RowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Row
        Public Sub New(ByVal row As Row)
            Me.Row = row
        End Sub
    End Class

    Public Class GetChildrenEventArgs
        Inherits RowEventArgs
        Public Property Children As IList
        Public Sub New(ByVal row As Row, ByVal children As IList)
            MyBase.New(row)
            Me.Children = children
        End Sub
    End Class

    Public Class GetChildPolicyEventArgs
        Inherits RowEventArgs
        Public Property ChildPolicy As RowChildPolicy
        Public Sub New(ByVal row As Row)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GetCellDataEventArgs
        Inherits RowEventArgs
        Public ReadOnly Property Column As Column
        Public ReadOnly Property CellData As CellData
        Public Sub New(ByVal row As Row, ByVal column As Column, ByVal cellData As CellData)
            MyBase.New(row)
            Me.Column = column
            Me.CellData = cellData
        End Sub
    End Class

    Public Class SetCellValueEventArgs
        Inherits RowEventArgs
        Public ReadOnly Property Column As Column
        Public ReadOnly Property NewValue As Object
        Public Property Cancel As Boolean
        Public Sub New(ByVal row As Row, ByVal column As Column, ByVal newValue As Object)
            MyBase.New(row)
            Me.Column = column
            Me.NewValue = newValue
        End Sub
    End Class

    Public Class CellEditorInitializeEventArgs
        Inherits EventArgs
        Public ReadOnly Property Control As Control
        ''' <summary>True the first time the tree uses this editor's control.</summary>
        Public ReadOnly Property NewControl As Boolean
        Public ReadOnly Property CellWidget As CellWidget
        Public Sub New(ByVal control As Control, ByVal newControl As Boolean, ByVal cellWidget As CellWidget)
            Me.Control = control
            Me.NewControl = newControl
            Me.CellWidget = cellWidget
        End Sub
    End Class
#End Region

#Region "Columns, editors, bindings, cell data"
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class Column
        Inherits Component
        Private _caption As String, _width As Integer = 100, _active As Boolean = True
        Friend Tree As VirtualTree

        Public Property Name As String
        Public Property Sortable As Boolean = True
        Public Property SortDirection As ListSortDirection
        Public Property MinWidth As Integer
        Public Property Resizable As Boolean = True
        Public Property CellEditor As CellEditor
        ''' <summary>Property of the row item shown when GetCellData sets no value.</summary>
        Public Property DataField As String
        Public Property ToolTip As String
        Public ReadOnly Property CellStyle As New StyleDelta
        Public ReadOnly Property HeaderStyle As New StyleDelta
        ' Set by the designers; this stand-in lays the columns out in order at their widths.
        Public Property Hidable As Boolean = True
        Public Property Movable As Boolean = True
        Public Property Pinned As Boolean
        Public Property ShowPinIcon As Boolean
        Public Property Selectable As Boolean = True
        Public Property AutoFitWeight As Single = 1
        Public Property AutoSizePolicy As ColumnAutoSizePolicy
        Public Property MaxAutoSizeWidth As Integer
        Public Property AccessibleName As String

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If Tree IsNot Nothing Then Tree.Invalidate()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = Math.Max(value, MinWidth)
                If Tree IsNot Nothing Then Tree.ColumnsChanged(False)
            End Set
        End Property

        ''' <summary>Whether the column is shown.</summary>
        Public Property Active As Boolean
            Get
                Return _active
            End Get
            Set(ByVal value As Boolean)
                _active = value
                If Tree IsNot Nothing Then Tree.ColumnsChanged(True)
            End Set
        End Property
    End Class

    Public Class ColumnList
        Inherits Collection(Of Column)
        Private ReadOnly _tree As VirtualTree
        Friend Sub New(ByVal tree As VirtualTree)
            _tree = tree
        End Sub
        ''' <summary>The column of that name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Column
            Get
                If name Is Nothing Then Return Nothing
                For Each c As Column In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Column)
            MyBase.InsertItem(index, item)
            item.Tree = _tree
            _tree.ColumnsChanged(True)
        End Sub
    End Class

    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class CellEditor
        Inherits Component
        ''' <summary>The control shown over the cell while it is edited (CheckBox, TextBox, ComboBox, UniversalEditBox…).</summary>
        Public Property Control As Control
        ''' <summary>Always: a CheckBox editor is drawn in every cell and toggled with one click.</summary>
        Public Property DisplayMode As CellEditorDisplayMode
        Public Property UseCellHeight As Boolean = True
        Public Property UseCellWidth As Boolean = True
        Public Property UsesLeftRightKeys As Boolean = True
        Public Property UsesUpDownKeys As Boolean
        Public Event InitializeControl As EventHandler(Of CellEditorInitializeEventArgs)

        Friend Sub OnInitializeControl(ByVal isNew As Boolean, ByVal cell As CellWidget)
            RaiseEvent InitializeControl(Me, New CellEditorInitializeEventArgs(Control, isNew, cell))
        End Sub

        Friend ReadOnly Property IsCheckBox As Boolean
            Get
                Return DisplayMode = CellEditorDisplayMode.Always AndAlso TypeOf Control Is CheckBox
            End Get
        End Property
    End Class

    ''' <summary>Gives the children of items of one type from one of their properties ("Me": the item itself is the list).</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class ObjectRowBinding
        Inherits Component
        Public Property Name As String
        ''' <summary>Full type name, optionally followed by ", assembly" (the assembly part is not compared).</summary>
        Public Property TypeName As String
        Public Property ChildProperty As String
        Public Property ParentProperty As String
        Public Property ShowPrefixColumn As Boolean = True

        Friend Function Binds(ByVal item As Object) As Boolean
            Return item IsNot Nothing AndAlso TypeName IsNot Nothing AndAlso
                String.Equals(item.GetType().FullName, TypeName.Split(","c)(0).Trim(), StringComparison.Ordinal)
        End Function

        Friend Function GetChildren(ByVal item As Object) As IList
            If String.IsNullOrEmpty(ChildProperty) Then Return Nothing
            If ChildProperty = "Me" Then Return TryCast(item, IList)
            Dim p = item.GetType().GetProperty(ChildProperty)
            Return If(p Is Nothing, Nothing, TryCast(p.GetValue(item, Nothing), IList))
        End Function
    End Class

    Public Class CellData
        Public Property Value As Object
        ''' <summary>Starts as the column's CellEditor; Nothing makes the cell read-only.</summary>
        Public Property Editor As CellEditor
        Public Property [Error] As String
        Public Property ToolTip As String
        Public Property AlwaysDisplayToolTip As Boolean
        Public Property AutoFitHeight As Boolean
        Friend EditorEnabled As Boolean = True

        Public ReadOnly Property IsRichTextFormat As Boolean
            Get
                Return TypeOf Value Is String AndAlso CStr(Value).StartsWith("{\rtf", StringComparison.Ordinal)
            End Get
        End Property
    End Class
#End Region

#Region "Rows"
    Public Class Row
        Friend _item As Object, _children As List(Of Row), _childItems As IList, _expanded, _detached As Boolean
        Friend Policy As RowChildPolicy

        Public ReadOnly Property Tree As VirtualTree
        Public ReadOnly Property ParentRow As Row
        Public ReadOnly Property Level As Integer
        Public Property ChildIndex As Integer

        Friend Sub New(ByVal tree As VirtualTree, ByVal parent As Row, ByVal item As Object)
            Me.Tree = tree
            ParentRow = parent
            _item = item
            Level = If(parent Is Nothing, 0, parent.Level + 1)
        End Sub

        Public ReadOnly Property Item As Object
            Get
                Return _item
            End Get
        End Property

        ''' <summary>Position among the rows shown (0 = first shown row), -1 when hidden.</summary>
        Public ReadOnly Property RowIndex As Integer
            Get
                Return Tree.VisibleRows.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property ChildItems As IList
            Get
                LoadChildren(Nothing)
                Return _childItems
            End Get
        End Property

        Public ReadOnly Property NumChildren As Integer
            Get
                LoadChildren(Nothing)
                Return _children.Count
            End Get
        End Property

        Public Function ChildRow(ByVal item As Object) As Row
            LoadChildren(Nothing)
            Return _children.Find(Function(r) Equals(r._item, item))
        End Function

        Public Function ChildRowByIndex(ByVal index As Integer) As Row
            LoadChildren(Nothing)
            Return If(index >= 0 AndAlso index < _children.Count, _children(index), Nothing)
        End Function

        Public ReadOnly Property ShowExpansionIndicator As Boolean
            Get
                If Policy = RowChildPolicy.Normal OrElse _children IsNot Nothing Then Return NumChildren > 0
                Return True
            End Get
        End Property

        Friend ReadOnly Property Expanded As Boolean
            Get
                Return _expanded
            End Get
        End Property

        Friend ReadOnly Property IsLastChild As Boolean
            Get
                Return ParentRow Is Nothing OrElse ParentRow._children Is Nothing OrElse ChildIndex >= ParentRow._children.Count - 1
            End Get
        End Property

        Friend ReadOnly Property Children As List(Of Row)
            Get
                LoadChildren(Nothing)
                Return _children
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Tree.SelectedRows.Contains(Me)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Tree.SelectedRows.Remove(Me)
                ElseIf Tree.AllowMultiSelect Then
                    Tree.SelectedRows.Add(Me)
                Else
                    Tree.SelectedRows.SetOnly(Me)
                End If
            End Set
        End Property

        Public Sub Expand()
            SetExpanded(True)
        End Sub

        ''' <summary>Expands this row and its children (and theirs, when recursive).</summary>
        Public Sub ExpandChildren(ByVal recursive As Boolean)
            SetExpanded(True)
            For Each c As Row In Children
                c.SetExpanded(True)
                If recursive Then c.ExpandChildren(True)
            Next
        End Sub

        ''' <summary>Collapses the loaded children of this row (and theirs, when recursive).</summary>
        Public Sub CollapseChildren(ByVal recursive As Boolean)
            If _children Is Nothing Then Return
            For Each c As Row In _children
                c.SetExpanded(False)
                If recursive Then c.CollapseChildren(True)
            Next
        End Sub

        ''' <summary>Expands the parents and scrolls the row into view.</summary>
        Public Sub EnsureVisible()
            Dim p = ParentRow
            While p IsNot Nothing
                p.SetExpanded(True)
                p = p.ParentRow
            End While
            Tree.ScrollIntoView(Me)
        End Sub

        Friend Sub SetExpanded(ByVal value As Boolean)
            If value Then value = NumChildren > 0
            If value = _expanded Then Return
            _expanded = value
            Tree.RowsChanged(False)
        End Sub

        ''' <summary>Fetches the children again; rows whose items are still there keep their state.</summary>
        Friend Sub Reload()
            Dim old = _children
            _children = Nothing
            LoadChildren(old)
        End Sub

        Private Sub LoadChildren(ByVal old As List(Of Row))
            If _children IsNot Nothing Then Return
            _children = New List(Of Row)
            _childItems = Tree.FetchChildren(Me)
            Dim pool As New Dictionary(Of Object, Row)
            If old IsNot Nothing Then
                For Each r As Row In old
                    If r._item IsNot Nothing AndAlso Not pool.ContainsKey(r._item) Then pool.Add(r._item, r)
                Next
            End If
            Dim kept As New HashSet(Of Row)
            If _childItems IsNot Nothing Then
                For Each item As Object In _childItems
                    Dim r As Row = Nothing
                    If item IsNot Nothing AndAlso pool.TryGetValue(item, r) Then
                        pool.Remove(item)
                        r._item = item
                        kept.Add(r)
                    Else
                        r = New Row(Tree, Me, item)
                    End If
                    r.ChildIndex = _children.Count
                    _children.Add(r)
                    r.Policy = Tree.FetchPolicy(r)
                    If kept.Contains(r) Then
                        If r._expanded Then
                            r.Reload()
                        ElseIf r._children IsNot Nothing Then
                            r._children.ForEach(Sub(c) c._detached = True)
                            r._children = Nothing
                        End If
                    ElseIf r.Policy = RowChildPolicy.ExpandOnLoad Then
                        r._expanded = r.NumChildren > 0
                    End If
                Next
            End If
            If old IsNot Nothing Then
                For Each r As Row In old
                    If Not kept.Contains(r) Then r._detached = True
                Next
            End If
        End Sub

        ''' <summary>False once an update dropped this row or one of its parents.</summary>
        Friend ReadOnly Property IsAttached As Boolean
            Get
                Dim r As Row = Me
                While r.ParentRow IsNot Nothing
                    If r._detached Then Return False
                    r = r.ParentRow
                End While
                Return r Is Tree.RootRow
            End Get
        End Property
    End Class

    Public Class RowSelectionList
        Inherits Collection(Of Row)
        Private ReadOnly _tree As VirtualTree
        Friend Sub New(ByVal tree As VirtualTree)
            _tree = tree
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Row)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            _tree.NotifySelectionChanged()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _tree.NotifySelectionChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            If Count = 0 Then Return
            MyBase.ClearItems()
            _tree.NotifySelectionChanged()
        End Sub
        ''' <summary>Makes row (or nothing) the only selected row.</summary>
        Friend Sub SetOnly(ByVal row As Row)
            If (row Is Nothing AndAlso Count = 0) OrElse (Count = 1 AndAlso Items(0) Is row) Then Return
            Items.Clear()
            If row IsNot Nothing Then Items.Add(row)
            _tree.NotifySelectionChanged()
        End Sub
    End Class
#End Region

#Region "Widgets"
    ''' <summary>A painted part of the tree with its bounds in tree coordinates.</summary>
    Public Class Widget
        Public Property Bounds As Rectangle
        Friend Overridable Sub Paint(ByVal graphics As Graphics)
        End Sub
        Friend Overridable Sub OnClick()
        End Sub
    End Class

    ''' <summary>The +/- box of a row.</summary>
    Public Class ExpansionWidget
        Inherits Widget
        Private ReadOnly _row As Row
        Friend Sub New(ByVal row As Row)
            _row = row
        End Sub
        ''' <summary>The centre of the box.</summary>
        Public Property Location As Point
            Get
                Return New Point(Bounds.X + 4, Bounds.Y + 4)
            End Get
            Set(ByVal value As Point)
                Bounds = New Rectangle(value.X - 4, value.Y - 4, 9, 9)
            End Set
        End Property
        Friend Overrides Sub Paint(ByVal graphics As Graphics)
            Dim c = Location
            graphics.FillRectangle(SystemBrushes.Window, Bounds)
            graphics.DrawRectangle(SystemPens.ControlDark, Bounds.X, Bounds.Y, 8, 8)
            graphics.DrawLine(SystemPens.WindowText, c.X - 2, c.Y, c.X + 2, c.Y)
            If Not _row.Expanded Then graphics.DrawLine(SystemPens.WindowText, c.X, c.Y - 2, c.X, c.Y + 2)
        End Sub
        Friend Overrides Sub OnClick()
            _row.Tree.ToggleRow(_row)
        End Sub
    End Class

    Public Class RowWidget
        Inherits Widget
        Public ReadOnly Property Tree As VirtualTree
        Public ReadOnly Property Row As Row
        Public ReadOnly Property ExpansionWidget As ExpansionWidget
        Friend ReadOnly Cells As New List(Of CellWidget)
        Friend Odd As Boolean

        Friend Sub New(ByVal tree As VirtualTree, ByVal row As Row)
            Me.Tree = tree
            Me.Row = row
            ExpansionWidget = New ExpansionWidget(row)
        End Sub

        ''' <summary>The column that shows the tree lines and expansion boxes.</summary>
        Public ReadOnly Property MainColumn As Column
            Get
                Return Tree.EffectiveMainColumn
            End Get
        End Property

        Friend Sub Layout(ByVal bounds As Rectangle, ByVal odd As Boolean)
            Me.Bounds = bounds
            Me.Odd = odd
            Dim x = bounds.X
            For Each c As CellWidget In Cells
                c.Bounds = New Rectangle(x, bounds.Y, c.Column.Width, bounds.Height)
                x += c.Column.Width
                c.OnLayout()
            Next
        End Sub

        Friend Overrides Sub Paint(ByVal graphics As Graphics)
            For Each c As CellWidget In Cells
                c.Paint(graphics)
            Next
        End Sub
    End Class

    ''' <summary>Lays out and paints one cell; the program may subclass it (CellWidgetCreator).</summary>
    Public Class CellWidget
        Inherits Widget
        Private _data As CellData, _plainText As String
        Public ReadOnly Property RowWidget As RowWidget
        Public ReadOnly Property Column As Column
        Public ReadOnly Property ChildWidgets As New List(Of Widget)

        Public Sub New(ByVal rowWidget As RowWidget, ByVal column As Column)
            Me.RowWidget = rowWidget
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As Row
            Get
                Return RowWidget.Row
            End Get
        End Property

        Public ReadOnly Property Tree As VirtualTree
            Get
                Return RowWidget.Tree
            End Get
        End Property

        ''' <summary>The cell's data, asked from the program once (GetCellData).</summary>
        Public ReadOnly Property CellData As CellData
            Get
                If _data Is Nothing Then _data = Tree.FetchCellData(Me)
                Return _data
            End Get
        End Property

        ''' <summary>The editor control while this cell is being edited, else Nothing.</summary>
        Public ReadOnly Property EditorControl As Control
            Get
                Return Tree.EditorControlFor(Row, Column)
            End Get
        End Property

        Public ReadOnly Property ConnectY As Integer
            Get
                Return Bounds.Y + Bounds.Height \ 2
            End Get
        End Property

        ''' <summary>X of the tree line (and expansion box) of the rows at level + 1.</summary>
        Public Function ConnectX(ByVal level As Integer) As Integer
            Return Bounds.X + Tree.IndentOffset + (level + If(Tree.ShowRootRow, 1, 0)) * Tree.IndentWidth + Tree.IndentWidth \ 2
        End Function

        Public Function RtlTranslateX(ByVal x As Integer) As Integer
            Return If(Tree.RightToLeft = RightToLeft.Yes, Tree.ClientSize.Width - 1 - x, x)
        End Function

        Public Function RtlTranslatePoint(ByVal p As Point) As Point
            Return New Point(RtlTranslateX(p.X), p.Y)
        End Function

        Public Function RtlTranslateRect(ByVal r As Rectangle) As Rectangle
            If Tree.RightToLeft <> RightToLeft.Yes Then Return r
            Return New Rectangle(Tree.ClientSize.Width - r.Right, r.Y, r.Width, r.Height)
        End Function

        Protected Function CreateConnectionPen(ByVal printing As Boolean) As Pen
            Dim pen As New Pen(SystemColors.ControlDark)
            If Tree.LineStyle = LineStyle.Dotted Then pen.DashStyle = Drawing2D.DashStyle.Dot
            Return pen
        End Function

        ''' <summary>Style of the cell when its row is not selected.</summary>
        Public Overridable Function GetUnselectedStyle() As Style
            Return BaseStyle()
        End Function

        Private Function BaseStyle() As Style
            Dim s As New Style(If(RowWidget.Odd, Tree.RowOddStyle, Tree.RowEvenStyle), Column.CellStyle)
            If s.Font Is Nothing Then s.Font = Tree.Font
            Return s
        End Function

        Private Function GetSelectedStyle() As Style
            Dim s = BaseStyle()
            s.BackColor = SystemColors.Highlight
            s.ForeColor = SystemColors.HighlightText
            Return s
        End Function

        ''' <summary>Puts the expansion box of the main column in ChildWidgets and places the editor.</summary>
        Public Overridable Sub OnLayout()
            ChildWidgets.Clear()
            If Column Is RowWidget.MainColumn AndAlso Row.ShowExpansionIndicator Then
                Dim w = RowWidget.ExpansionWidget
                w.Location = RtlTranslatePoint(New Point(ConnectX(Row.Level - 1), ConnectY))
                If RtlTranslateRect(Bounds).Contains(w.Bounds) Then ChildWidgets.Add(w)
            End If
            If EditorControl IsNot Nothing Then LayoutEditor()
        End Sub

        Public Sub LayoutEditor()
            Dim ctl = EditorControl
            If ctl IsNot Nothing Then ctl.Bounds = RtlTranslateRect(TextBounds())
        End Sub

        Private Function TextBounds() As Rectangle
            If Column IsNot RowWidget.MainColumn Then Return Bounds
            Dim left = Math.Min(ConnectX(Row.Level - 1) + Tree.IndentWidth + Tree.IndentOffset - 4, Bounds.Right)
            Return Rectangle.FromLTRB(left, Bounds.Top, Bounds.Right, Bounds.Bottom)
        End Function

        ''' <summary>The horizontal line to the row and the vertical lines of its parents.</summary>
        Protected Overridable Sub PaintConnections(ByVal graphics As Graphics, ByVal printing As Boolean)
            Dim pen = CreateConnectionPen(printing)
            If Row.Level > If(Tree.ShowRootRow, 0, 1) OrElse Row.ShowExpansionIndicator Then
                Dim x1 = ConnectX(Row.Level - 1)
                graphics.DrawLine(pen, RtlTranslateX(x1), ConnectY, RtlTranslateX(x1 + Tree.IndentWidth + Tree.IndentOffset - 8), ConnectY)
            End If
            If Row.ParentRow IsNot Nothing Then PaintVerticalConnections(graphics, pen, Row.ParentRow)
            pen.Dispose()
        End Sub

        ''' <summary>Vertical lines through this cell: from the parent down to this row, and for every
        ''' row from parent upwards that has later siblings.</summary>
        Protected Sub PaintVerticalConnections(ByVal graphics As Graphics, ByVal pen As Pen, ByVal parent As Row)
            Dim x = RtlTranslateX(ConnectX(Row.Level - 1))
            graphics.DrawLine(pen, x, Bounds.Top, x, If(Row.IsLastChild, ConnectY, Bounds.Bottom))
            Dim a = parent
            While a IsNot Nothing AndAlso a.ParentRow IsNot Nothing
                If Not a.IsLastChild Then
                    x = RtlTranslateX(ConnectX(a.Level - 1))
                    graphics.DrawLine(pen, x, Bounds.Top, x, Bounds.Bottom)
                End If
                a = a.ParentRow
            End While
        End Sub

        Protected Overridable Sub PaintText(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal style As Style, ByVal text As String, ByVal printing As Boolean)
            bounds = RtlTranslateRect(bounds)
            If CellData.IsRichTextFormat Then
                PaintRichText(graphics, bounds)
            Else
                style.DrawString(graphics, text, bounds, printing)
            End If
        End Sub

        ''' <summary>Paints the text of an RTF value.</summary>
        Protected Sub PaintRichText(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            If _plainText Is Nothing Then
                Try
                    Using rtb As New RichTextBox
                        rtb.Rtf = CStr(CellData.Value)
                        _plainText = rtb.Text
                    End Using
                Catch ex As ArgumentException
                    _plainText = CStr(CellData.Value)
                End Try
            End If
            Dim s = If(Row.Selected, GetSelectedStyle(), GetUnselectedStyle())
            s.DrawString(graphics, _plainText, bounds, False)
        End Sub

        Friend Overrides Sub Paint(ByVal graphics As Graphics)
            Dim style = If(Row.Selected, GetSelectedStyle(), GetUnselectedStyle())
            style.DrawBackground(graphics, RtlTranslateRect(Bounds))
            If Column Is RowWidget.MainColumn Then PaintConnections(graphics, False)
            For Each w As Widget In ChildWidgets
                w.Paint(graphics)
            Next
            If EditorControl IsNot Nothing Then Return
            Dim data = CellData, tb = TextBounds()
            If data.Editor IsNot Nothing AndAlso data.Editor.IsCheckBox Then
                Dim box As New Rectangle(tb.X + (tb.Width - 13) \ 2, tb.Y + (tb.Height - 13) \ 2, 13, 13)
                Dim state = If(TypeOf data.Value Is Boolean AndAlso CBool(data.Value), ButtonState.Checked, ButtonState.Normal)
                ControlPaint.DrawCheckBox(graphics, RtlTranslateRect(box), state Or If(data.EditorEnabled, ButtonState.Normal, ButtonState.Inactive))
            Else
                PaintText(graphics, tb, style, If(data.Value Is Nothing OrElse IsDBNull(data.Value), "", data.Value.ToString()), False)
            End If
            If Not String.IsNullOrEmpty(data.Error) Then
                Dim r = RtlTranslateRect(Bounds)
                graphics.FillPolygon(Brushes.Red, {New Point(r.Right - 7, r.Top), New Point(r.Right, r.Top), New Point(r.Right, r.Top + 7)})
            End If
        End Sub
    End Class
#End Region

    ''' <summary>A tree-list whose rows and cells are asked from the program when they are shown.</summary>
    <DefaultEvent("GetCellData")>
    Public Class VirtualTree
        Inherits UserControl
        Implements ISupportInitialize

        Public Event GetChildren As EventHandler(Of GetChildrenEventArgs)
        Public Event GetChildPolicy As EventHandler(Of GetChildPolicyEventArgs)
        Public Event GetCellData As EventHandler(Of GetCellDataEventArgs)
        Public Event SetCellValue As EventHandler(Of SetCellValueEventArgs)
        Public Event RowExpand As EventHandler(Of RowEventArgs)
        Public Event RowCollapse As EventHandler(Of RowEventArgs)
        Public Event SelectionChanged As EventHandler

        Private _dataSource As Object, _root, _focus As Row, _visible As List(Of Row), _sortColumn As Column
        Private _showRootRow As Boolean = True, _displayColumns As New List(Of Column)
        Private ReadOnly _widgets As New Dictionary(Of Row, RowWidget)
        Private ReadOnly _initialised As New HashSet(Of CellEditor)
        Private ReadOnly _tip As New ToolTip
        Private _tipText As String
        Private _editRow As Row, _editCol As Column, _editCtl, _editParent As Control, _editDock As DockStyle, _editOld As Object
        Private _resizeCol As Column, _resizeLeft As Integer
        Private WithEvents _vbar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}
        Private WithEvents _hbar As New HScrollBar With {.Dock = DockStyle.Bottom, .Visible = False}

        Public ReadOnly Property Columns As ColumnList
        Public ReadOnly Property SelectedRows As RowSelectionList
        Public ReadOnly Property Editors As New Collection(Of CellEditor)
        Public ReadOnly Property RowBindings As New Collection(Of ObjectRowBinding)
        Public ReadOnly Property HeaderStyle As New Style With {.BackColor = SystemColors.Control, .ForeColor = SystemColors.ControlText,
            .BorderColor = SystemColors.ControlDark, .BorderSide = Border3DSide.Right Or Border3DSide.Bottom}
        Public ReadOnly Property RowEvenStyle As New Style With {.BackColor = SystemColors.Window, .ForeColor = SystemColors.WindowText}
        Public ReadOnly Property RowOddStyle As New Style With {.BackColor = SystemColors.Window, .ForeColor = SystemColors.WindowText}
        Public Property CellWidgetCreator As CellWidgetCreatorDelegate
        Public Property AllowMultiSelect As Boolean = True
        Public Property HeaderHeight As Integer = 20
        Public Property RowHeaderWidth As Integer
        Public Property IndentWidth As Integer = 16
        Public Property IndentOffset As Integer = 4
        Public Property LineStyle As LineStyle
        ''' <summary>Sorting by a header click keeps expanded and selected rows (UpdateRows) instead of rebinding.</summary>
        Public Property MaintainStateOnSort As Boolean = True
        ' Set by the designers; not used by this stand-in.
        Public ReadOnly Property HeaderHotStyle As New Style
        Public ReadOnly Property HeaderPressedStyle As New Style
        Public Property AllowRowResize As Boolean
        Public Property AllowIndividualRowResize As Boolean
        Public Property AllowUserPinnedColumns As Boolean
        Public Property AllowUserShowHideColumns As Boolean
        Public Property EditOnKeyPress As Boolean
        Public Property UseThemedHeaders As Boolean
        Public Property StyleTemplate As StyleTemplate
        Private _mainColumn, _prefixColumn As Column

        Public Sub New()
            Columns = New ColumnList(Me)
            SelectedRows = New RowSelectionList(Me)
            SetStyle(ControlStyles.Selectable Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            Controls.Add(_vbar)
            Controls.Add(_hbar)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ColumnsChanged(True)
        End Sub

#Region "Data"
        ''' <summary>The root item; its children (GetChildren) are the top rows.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                BindDataSource()
            End Set
        End Property

        Public ReadOnly Property RootItem As Object
            Get
                Return _dataSource
            End Get
        End Property

        Public ReadOnly Property RootRow As Row
            Get
                Return _root
            End Get
        End Property

        ''' <summary>Builds the rows anew from the data source; expansion and selection are lost.</summary>
        Public Sub BindDataSource()
            EndEdit(False)
            _root = Nothing
            _focus = Nothing
            SelectedRows.SetOnly(Nothing)
            If _dataSource IsNot Nothing Then
                _root = New Row(Me, Nothing, _dataSource)
                _root.Policy = FetchPolicy(_root)
                _root._expanded = True
            End If
            RowsChanged(True)
        End Sub

        ''' <summary>Fetches the rows again. Rows whose items are still there keep their expansion and
        ''' selection; with keepExpanded False the tree is rebound instead.</summary>
        Public Sub UpdateRows(Optional ByVal keepExpanded As Boolean = True)
            If _root Is Nothing OrElse Not keepExpanded Then
                BindDataSource()
                Return
            End If
            EndEdit(False)
            _root.Reload()
            For Each r As Row In SelectedRows.ToList()
                If Not r.IsAttached Then SelectedRows.Remove(r)
            Next
            If _focus IsNot Nothing AndAlso Not _focus.IsAttached Then _focus = Nothing
            RowsChanged(True)
        End Sub

        ''' <summary>Asks the program for the cell data of the shown rows again.</summary>
        Public Sub UpdateRowData()
            _widgets.Clear()
            Invalidate()
        End Sub

        Friend Function FetchChildren(ByVal row As Row) As IList
            Dim e As New GetChildrenEventArgs(row, Nothing)
            For Each b As ObjectRowBinding In RowBindings
                If b.Binds(row.Item) Then
                    e.Children = b.GetChildren(row.Item)
                    Exit For
                End If
            Next
            RaiseEvent GetChildren(Me, e)
            Return e.Children
        End Function

        Friend Function FetchPolicy(ByVal row As Row) As RowChildPolicy
            Dim e As New GetChildPolicyEventArgs(row)
            RaiseEvent GetChildPolicy(Me, e)
            Return e.ChildPolicy
        End Function

        Friend Function FetchCellData(ByVal cell As CellWidget) As CellData
            Dim d As New CellData With {.Editor = cell.Column.CellEditor}
            Dim item = cell.Row.Item
            If Not String.IsNullOrEmpty(cell.Column.DataField) AndAlso item IsNot Nothing Then
                Dim p = item.GetType().GetProperty(cell.Column.DataField)
                If p IsNot Nothing Then d.Value = p.GetValue(item, Nothing)
            End If
            RaiseEvent GetCellData(Me, New GetCellDataEventArgs(cell.Row, cell.Column, d))
            If d.Editor IsNot Nothing AndAlso d.Editor.IsCheckBox Then
                d.Editor.OnInitializeControl(_initialised.Add(d.Editor), cell)
                d.EditorEnabled = d.Editor.Control.Enabled
            End If
            Return d
        End Function
#End Region

#Region "Rows shown, selection, focus"
        ''' <summary>The rows shown, top to bottom (the root only when ShowRootRow).</summary>
        Friend ReadOnly Property VisibleRows As List(Of Row)
            Get
                If _visible Is Nothing Then
                    _visible = New List(Of Row)
                    If _root IsNot Nothing Then AddVisible(_root, _visible)
                End If
                Return _visible
            End Get
        End Property

        Private Sub AddVisible(ByVal r As Row, ByVal list As List(Of Row))
            If r IsNot _root OrElse _showRootRow Then list.Add(r)
            If r.Expanded Then
                For Each c As Row In r.Children
                    AddVisible(c, list)
                Next
            End If
        End Sub

        Friend Sub RowsChanged(ByVal clearWidgets As Boolean)
            _visible = Nothing
            If clearWidgets Then _widgets.Clear()
            UpdateScroll()
            Invalidate()
        End Sub

        Public Property ShowRootRow As Boolean
            Get
                Return _showRootRow
            End Get
            Set(ByVal value As Boolean)
                _showRootRow = value
                RowsChanged(True)
            End Set
        End Property

        Public ReadOnly Property FirstRowIndex As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property LastRowIndex As Integer
            Get
                Return VisibleRows.Count - 1
            End Get
        End Property

        ''' <summary>The shown row at that index (see Row.RowIndex), or Nothing.</summary>
        Public Function GetRow(ByVal index As Integer) As Row
            Return If(index >= 0 AndAlso index < VisibleRows.Count, VisibleRows(index), Nothing)
        End Function

        ''' <summary>The row reached from the root through these child indexes, or Nothing.</summary>
        Public Function FindRowByIndex(ByVal ParamArray childIndexes() As Integer) As Row
            Dim r = _root
            For Each i As Integer In childIndexes
                If r Is Nothing Then Exit For
                r = r.ChildRowByIndex(i)
            Next
            Return r
        End Function

        Public Property TopRowIndex As Integer
            Get
                Return _vbar.Value
            End Get
            Set(ByVal value As Integer)
                _vbar.Value = Math.Max(0, Math.Min(value, VisibleRows.Count - PageRows))
                Invalidate()
            End Set
        End Property

        Friend Sub ScrollIntoView(ByVal row As Row)
            Dim i = VisibleRows.IndexOf(row)
            If i < 0 Then Return
            If i < TopRowIndex Then
                TopRowIndex = i
            ElseIf i >= TopRowIndex + PageRows Then
                TopRowIndex = i - PageRows + 1
            End If
        End Sub

        Private ReadOnly Property PageRows As Integer
            Get
                Return Math.Max(1, (ClientSize.Height - If(_hbar.Visible, _hbar.Height, 0) - HeaderHeight) \ RowHeight)
            End Get
        End Property

        Friend ReadOnly Property RowHeight As Integer
            Get
                Return Font.Height + 6
            End Get
        End Property

        ''' <summary>The focused row if it is selected, else the first selected row.</summary>
        Public Property SelectedRow As Row
            Get
                If _focus IsNot Nothing AndAlso SelectedRows.Contains(_focus) Then Return _focus
                Return If(SelectedRows.Count > 0, SelectedRows(0), Nothing)
            End Get
            Set(ByVal value As Row)
                SetSelectedRow(value, True)
            End Set
        End Property

        ''' <summary>Makes row the only selected row and the focus row.</summary>
        Public Sub SetSelectedRow(ByVal row As Row, ByVal ensureVisible As Boolean)
            _focus = row
            SelectedRows.SetOnly(row)
            If row IsNot Nothing AndAlso ensureVisible Then row.EnsureVisible()
            Invalidate()
        End Sub

        Public Sub SetFocusRow(ByVal row As Row, ByVal ensureVisible As Boolean)
            _focus = row
            If row IsNot Nothing AndAlso ensureVisible Then row.EnsureVisible()
            Invalidate()
        End Sub

        Public ReadOnly Property FocusRow As Row
            Get
                Return _focus
            End Get
        End Property

        Public ReadOnly Property FocusItem As Object
            Get
                Return If(_focus Is Nothing, Nothing, _focus.Item)
            End Get
        End Property

        Friend Sub NotifySelectionChanged()
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Expands or collapses the row for the user and raises RowExpand / RowCollapse.</summary>
        Friend Sub ToggleRow(ByVal row As Row)
            EndEdit(True)
            If row.Expanded Then
                row.SetExpanded(False)
                RaiseEvent RowCollapse(Me, New RowEventArgs(row))
            Else
                row.SetExpanded(True)
                RaiseEvent RowExpand(Me, New RowEventArgs(row))
            End If
        End Sub
#End Region

#Region "Columns and sorting"
        Public Property MainColumn As Column
            Get
                Return _mainColumn
            End Get
            Set(ByVal value As Column)
                _mainColumn = value
                ColumnsChanged(True)
            End Set
        End Property

        ''' <summary>Column shown first, before the main column.</summary>
        Public Property PrefixColumn As Column
            Get
                Return _prefixColumn
            End Get
            Set(ByVal value As Column)
                _prefixColumn = value
                ColumnsChanged(True)
            End Set
        End Property

        Friend ReadOnly Property EffectiveMainColumn As Column
            Get
                If _mainColumn IsNot Nothing AndAlso _displayColumns.Contains(_mainColumn) Then Return _mainColumn
                Return _displayColumns.Find(Function(c) c IsNot _prefixColumn)
            End Get
        End Property

        Friend Sub ColumnsChanged(ByVal shownChanged As Boolean)
            If shownChanged Then
                _displayColumns = Columns.Where(Function(c) c.Active).OrderBy(Function(c) If(c Is _prefixColumn, 0, 1)).ToList()
                _widgets.Clear()
            End If
            UpdateScroll()
            Invalidate()
        End Sub

        ''' <summary>Shows the scroll bars that are needed; the vertical one scrolls by rows.</summary>
        Private Sub UpdateScroll()
            Dim rows = VisibleRows.Count, width = RowHeaderWidth + _displayColumns.Sum(Function(c) c.Width)
            _hbar.Visible = width > ClientSize.Width
            _vbar.Visible = rows > PageRows
            _hbar.Visible = width > ClientSize.Width - If(_vbar.Visible, _vbar.Width, 0)
            _vbar.LargeChange = PageRows
            _vbar.Maximum = Math.Max(0, rows - 1)
            _vbar.Value = Math.Max(0, Math.Min(_vbar.Value, rows - PageRows))
            _hbar.LargeChange = Math.Max(1, ClientSize.Width - If(_vbar.Visible, _vbar.Width, 0))
            _hbar.Maximum = Math.Max(0, width - 1)
            _hbar.Value = Math.Max(0, Math.Min(_hbar.Value, width - _hbar.LargeChange))
        End Sub

        Private Sub Bar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles _vbar.Scroll, _hbar.Scroll
            EndEdit(True)
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If _vbar IsNot Nothing Then UpdateScroll()
        End Sub

        Public Property SortColumn As Column
            Get
                Return _sortColumn
            End Get
            Set(ByVal value As Column)
                _sortColumn = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Called when the user sorts by a header click: the program sorts in GetChildren.</summary>
        Protected Overridable Sub OnSortColumnChanged()
            If MaintainStateOnSort Then UpdateRows() Else BindDataSource()
        End Sub

        Private Function ColumnAt(ByVal x As Integer) As Column
            Dim left = RowHeaderWidth - _hbar.Value
            For Each c As Column In _displayColumns
                If x >= left AndAlso x < left + c.Width Then Return c
                left += c.Width
            Next
            Return Nothing
        End Function

        ''' <summary>Writes the column widths, shown columns and sort into an element of that name.</summary>
        Public Sub WriteXml(ByVal writer As XmlWriter, ByVal elementName As String)
            writer.WriteStartElement(elementName)
            If _sortColumn IsNot Nothing Then
                writer.WriteAttributeString("SortColumn", _sortColumn.Name)
                writer.WriteAttributeString("SortDirection", _sortColumn.SortDirection.ToString())
            End If
            For Each c As Column In Columns
                writer.WriteStartElement("Column")
                writer.WriteAttributeString("Name", c.Name)
                writer.WriteAttributeString("Width", c.Width.ToString())
                writer.WriteAttributeString("Active", c.Active.ToString())
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Sub

        ''' <summary>Reads what WriteXml wrote from the element the reader is on; unknown content is skipped.</summary>
        Public Sub ReadXml(ByVal reader As XmlReader)
            reader.MoveToContent()
            Dim sortCol = Columns(reader.GetAttribute("SortColumn"))
            Dim dir As ListSortDirection
            If sortCol IsNot Nothing AndAlso [Enum].TryParse(reader.GetAttribute("SortDirection"), dir) Then
                sortCol.SortDirection = dir
                _sortColumn = sortCol
            End If
            Using subtree = reader.ReadSubtree()
                While subtree.Read()
                    If subtree.NodeType <> XmlNodeType.Element OrElse subtree.Name <> "Column" Then Continue While
                    Dim c = Columns(subtree.GetAttribute("Name"))
                    Dim w As Integer, a As Boolean
                    If c Is Nothing Then Continue While
                    If Integer.TryParse(subtree.GetAttribute("Width"), w) Then c.Width = w
                    If Boolean.TryParse(subtree.GetAttribute("Active"), a) Then c.Active = a
                End While
            End Using
        End Sub
#End Region

#Region "Editing"
        Friend Function EditorControlFor(ByVal row As Row, ByVal column As Column) As Control
            Return If(_editCtl IsNot Nothing AndAlso row Is _editRow AndAlso column Is _editCol, _editCtl, Nothing)
        End Function

        Private Sub BeginEdit(ByVal cell As CellWidget)
            Dim ed = cell.CellData.Editor
            Dim ctl = ed.Control
            ed.OnInitializeControl(_initialised.Add(ed), cell)
            If Not ctl.Enabled Then Return
            _editRow = cell.Row : _editCol = cell.Column : _editCtl = ctl
            _editParent = ctl.Parent : _editDock = ctl.Dock : _editOld = cell.CellData.Value
            If TypeOf ctl Is CheckBox Then
                DirectCast(ctl, CheckBox).Checked = TypeOf _editOld Is Boolean AndAlso CBool(_editOld)
            Else
                ctl.Text = If(_editOld Is Nothing OrElse IsDBNull(_editOld), "", _editOld.ToString())
            End If
            ctl.Dock = DockStyle.None
            Controls.Add(ctl)
            cell.LayoutEditor()
            ctl.Visible = True
            ctl.BringToFront()
            ctl.Focus()
            AddHandler ctl.Leave, AddressOf EditorLeave
        End Sub

        Private Sub EditorLeave(ByVal sender As Object, ByVal e As EventArgs)
            EndEdit(True)
        End Sub

        ''' <summary>Closes the editor; when commit, a changed value goes to the program (SetCellValue).</summary>
        Private Sub EndEdit(ByVal commit As Boolean)
            If _editCtl Is Nothing Then Return
            Dim ctl = _editCtl, row = _editRow, col = _editCol
            _editCtl = Nothing
            RemoveHandler ctl.Leave, AddressOf EditorLeave
            Dim value As Object = If(TypeOf ctl Is CheckBox, CObj(DirectCast(ctl, CheckBox).Checked), ctl.Text)
            ctl.Visible = False
            If _editParent IsNot Nothing Then _editParent.Controls.Add(ctl) Else Controls.Remove(ctl)
            ctl.Dock = _editDock
            If commit AndAlso Convert.ToString(value) <> Convert.ToString(If(IsDBNull(_editOld), Nothing, _editOld)) Then CommitValue(row, col, value)
            Invalidate()
        End Sub

        Private Sub CommitValue(ByVal row As Row, ByVal column As Column, ByVal value As Object)
            RaiseEvent SetCellValue(Me, New SetCellValueEventArgs(row, column, value))
            _widgets.Remove(row)
            Invalidate()
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If _editCtl IsNot Nothing AndAlso (keyData = Keys.Enter OrElse keyData = Keys.Escape) Then
                EndEdit(keyData = Keys.Enter)
                Focus()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
#End Region

#Region "Painting and input"
        Private Function LayoutRow(ByVal index As Integer) As RowWidget
            Dim row = VisibleRows(index)
            Dim rw As RowWidget = Nothing
            If Not _widgets.TryGetValue(row, rw) Then
                rw = New RowWidget(Me, row)
                For Each c As Column In _displayColumns
                    rw.Cells.Add(If(CellWidgetCreator Is Nothing, New CellWidget(rw, c), CellWidgetCreator(rw, c)))
                Next
                _widgets(row) = rw
            End If
            rw.Layout(New Rectangle(RowHeaderWidth - _hbar.Value, HeaderHeight + (index - TopRowIndex) * RowHeight,
                                    _displayColumns.Sum(Function(c) c.Width), RowHeight), index Mod 2 = 1)
            Return rw
        End Function

        Private Function HitTest(ByVal p As Point) As CellWidget
            If p.Y < HeaderHeight Then Return Nothing
            Dim i = TopRowIndex + (p.Y - HeaderHeight) \ RowHeight
            If i < 0 OrElse i >= VisibleRows.Count Then Return Nothing
            For Each c As CellWidget In LayoutRow(i).Cells
                If c.RtlTranslateRect(c.Bounds).Contains(p) Then Return c
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim rows = VisibleRows
            g.SetClip(Rectangle.FromLTRB(0, HeaderHeight, ClientSize.Width, ClientSize.Height))
            For i As Integer = Math.Max(0, TopRowIndex) To Math.Min(rows.Count - 1, TopRowIndex + PageRows)
                LayoutRow(i).Paint(g)
            Next
            g.ResetClip()
            ' the header
            Using b As New SolidBrush(HeaderStyle.BackColor)
                g.FillRectangle(b, 0, 0, ClientSize.Width, HeaderHeight)
            End Using
            Dim x = RowHeaderWidth - _hbar.Value
            For Each c As Column In _displayColumns
                Dim s As New Style(HeaderStyle, c.HeaderStyle)
                If s.Font Is Nothing Then s.Font = Font
                Dim r As New Rectangle(x, 0, c.Width, HeaderHeight)
                If RightToLeft = RightToLeft.Yes Then r.X = ClientSize.Width - r.Right
                s.DrawBackground(g, r)
                r.Inflate(-3, 0)
                If c Is _sortColumn AndAlso r.Width > 12 Then
                    r.Width -= 10
                    Dim cx = r.Right + 4, cy = HeaderHeight \ 2
                    Dim pts = If(c.SortDirection = ListSortDirection.Ascending,
                        {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 3)},
                        {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 3)})
                    g.FillPolygon(SystemBrushes.ControlDark, pts)
                End If
                s.DrawString(g, c.Caption, r, False)
                x += c.Width
            Next
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            TopRowIndex -= e.Delta \ 40
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            EndEdit(True)
            Focus()
            If e.Y < HeaderHeight Then
                Dim c = ColumnAt(e.X - 4)
                If c IsNot Nothing AndAlso c.Resizable AndAlso ColumnAt(e.X + 4) IsNot c Then
                    _resizeCol = c
                    _resizeLeft = e.X - c.Width
                End If
                Return
            End If
            Dim hit = HitTest(e.Location)
            If hit Is Nothing Then Return
            For Each w As Widget In hit.ChildWidgets
                If w.Bounds.Contains(e.Location) Then
                    w.OnClick()
                    Return
                End If
            Next
            Dim row = hit.Row
            If e.Button = MouseButtons.Right Then
                If Not row.Selected Then SetSelectedRow(row, False)
            ElseIf AllowMultiSelect AndAlso (ModifierKeys And Keys.Control) <> 0 Then
                _focus = row
                row.Selected = Not row.Selected
            ElseIf AllowMultiSelect AndAlso (ModifierKeys And Keys.Shift) <> 0 AndAlso _focus IsNot Nothing AndAlso _focus.RowIndex >= 0 Then
                Dim a = Math.Min(_focus.RowIndex, row.RowIndex), b = Math.Max(_focus.RowIndex, row.RowIndex)
                SelectedRows.SetOnly(Nothing)
                For i As Integer = a To b
                    SelectedRows.Add(VisibleRows(i))
                Next
            Else
                Dim wasFocus = row Is _focus AndAlso row.Selected
                SetSelectedRow(row, False)
                Dim d = hit.CellData
                If d.Editor Is Nothing OrElse d.Editor.Control Is Nothing OrElse Not hit.Column.Selectable Then Return
                If d.Editor.IsCheckBox Then
                    If d.EditorEnabled Then CommitValue(row, hit.Column, Not (TypeOf d.Value Is Boolean AndAlso CBool(d.Value)))
                ElseIf wasFocus Then
                    BeginEdit(hit)
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _resizeCol Is Nothing AndAlso e.Y < HeaderHeight AndAlso e.Button = MouseButtons.Left Then
                Dim c = ColumnAt(e.X)
                If c IsNot Nothing AndAlso c.Sortable Then
                    If c Is _sortColumn Then
                        c.SortDirection = If(c.SortDirection = ListSortDirection.Ascending, ListSortDirection.Descending, ListSortDirection.Ascending)
                    Else
                        _sortColumn = c
                        c.SortDirection = ListSortDirection.Ascending
                    End If
                    OnSortColumnChanged()
                End If
            End If
            _resizeCol = Nothing
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _resizeCol IsNot Nothing Then
                _resizeCol.Width = Math.Max(8, e.X - _resizeLeft)
                Return
            End If
            Dim tip As String = Nothing
            If e.Y < HeaderHeight Then
                Dim c = ColumnAt(e.X)
                If c IsNot Nothing Then tip = c.ToolTip
            Else
                Dim hit = HitTest(e.Location)
                If hit IsNot Nothing Then tip = If(String.IsNullOrEmpty(hit.CellData.Error), hit.CellData.ToolTip, hit.CellData.Error)
            End If
            If tip <> _tipText Then
                _tipText = tip
                _tip.SetToolTip(Me, tip)
            End If
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim hit = HitTest(PointToClient(MousePosition))
            If hit Is Nothing OrElse _editCtl IsNot Nothing OrElse hit.ChildWidgets.Exists(Function(w) w.Bounds.Contains(PointToClient(MousePosition))) Then Return
            If hit.Row.ShowExpansionIndicator Then ToggleRow(hit.Row)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim rows = VisibleRows
            If rows.Count = 0 Then Return
            Dim i = If(_focus Is Nothing, -1, rows.IndexOf(_focus))
            Select Case e.KeyCode
                Case Keys.Up : i -= 1
                Case Keys.Down : i += 1
                Case Keys.PageUp : i -= PageRows
                Case Keys.PageDown : i += PageRows
                Case Keys.Home : i = 0
                Case Keys.End : i = rows.Count - 1
                Case Keys.Left, Keys.Right
                    If _focus Is Nothing Then Return
                    If _focus.Expanded = (e.KeyCode = Keys.Left) AndAlso (_focus.Expanded OrElse _focus.ShowExpansionIndicator) Then
                        ToggleRow(_focus)
                        Return
                    End If
                    If e.KeyCode = Keys.Left AndAlso _focus.ParentRow IsNot Nothing AndAlso rows.Contains(_focus.ParentRow) Then i = rows.IndexOf(_focus.ParentRow)
                    If e.KeyCode = Keys.Right AndAlso _focus.Expanded Then i += 1
                Case Else
                    Return
            End Select
            SetSelectedRow(rows(Math.Max(0, Math.Min(rows.Count - 1, i))), True)
            e.Handled = True
        End Sub
#End Region
    End Class

End Namespace
