' Stand-in for the Janus GridEX grid library (namespace Janus.Windows.GridEX), which no package source here serves.
' Written from the program's callers, with only the members they use: a UserControl hosting a DataGridView in
' virtual mode shows the rows of the DataSet/DataTable/DataView/list it is bound to, in the columns of its RootTable
' (built from the bound table by RetrieveStructure, from a layout, or added by code), and keeps the current, selected
' and checked rows; Find, FilterCondition, SortKeys (also set by clicking a header) and FormatConditions work on the
' rows. Layout strings are this stand-in's own XML:
'   <GridEXLayout><Column Key="k" DataMember="field" Caption="c" Width="80" Visible="True" Position="0"
'     ColumnType="Text|CheckBox" EditType="TextBox|NoEdit|CheckBox|Custom" ActAsSelector="False" Bound="True"/>
'     <SortKey Column="k" SortOrder="Ascending|Descending"/></GridEXLayout>
' and a string in another form (or empty) holds no columns.
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Linq
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Janus.Windows.GridEX

    Public Enum VisualStyle
        Standard = 0
        Office2003 = 1
        VS2005 = 2
        Office2007 = 3
        TextBox3D = 4
    End Enum

    Public Enum TextAlignment
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum BorderStyle
        None = 0
        Flat = 1
    End Enum

    Public Enum InheritableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum TriState
        Empty = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum CellToolTip
        None = 0
        Column = 1
        SingleLineCells = 2
        Show = 3
        TextTruncated = 4
        Cell = 5
        Highlight = 6
        Disable = 7
        ColumnCaption = 8
        ShowForRowsWithErrors = 9
        ClippedText = 10
        MaximumDisplay = 11
        StatusBar = 12
        TruncatedText = 13
        Wrap = 14
        DisplayCurrentColumnError = 15
        CellText = 16
        Formatted = 17
        HeaderCell = 18
        AllCells = 19
        All = 20
    End Enum

    Public Enum TabKeyBehavior
        ControlNavigation = 0
        NextControl = 1
        ColumnNavigation = 2
        NextCell = 3
        AdvanceColumnReturnRow = 4
    End Enum

    Public Enum HideSelection
        Highlight = 0
        HighlightInactive = 1
        HideSelection = 2
    End Enum

    Public Enum SortOrder
        Ascending = 0
        Descending = 1
    End Enum

    ''' <summary>
    ''' Only these three tests exist in this stub, and GridEXFilterCondition.Test treats any value
    ''' other than Contains or BeginsWith as Equal. The real GridEX ConditionOperator also offers
    ''' comparisons such as NotEqual, GreaterThan and LessThan.
    ''' </summary>
    Public Enum ConditionOperator
        Equal = 0
        Contains = 1
        BeginsWith = 2
    End Enum

    Public Enum LogicalOperator
        [And] = 0
        [Or] = 1
    End Enum

    ''' <summary>The grid shows only data rows: Record and DataRow both name them.</summary>
    Public Enum RowType
        Record = 0
        DataRow = 0
    End Enum

    Public Enum ColumnType
        Text = 0
        CheckBox = 1
    End Enum

    Public Enum EditType
        TextBox = 0
        NoEdit = 1
        CheckBox = 2
        Custom = 3
    End Enum

    Public Enum ColumnCompareTarget
        Value = 0
        Text = 1
        Numeric = 2
    End Enum

    Public Enum ButtonAppearance
        Regular = 0
        [Default] = 1
        Standard = 2
    End Enum

    Public Enum SelectionMode
        SingleSelection = 0
        MultipleSelection = 1
    End Enum

    Public Enum EditMode
        EditOff = 0
        EditOn = 1
    End Enum

    Public Enum NewRowPosition
        BottomRow = 0
        TopRow = 1
    End Enum

    Public Class GridEXFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property BackColorGradient As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property FontBold As TriState = TriState.Empty
        Public Property TextAlignment As TextAlignment = TextAlignment.Near
        Public Property ButtonAppearance As ButtonAppearance = ButtonAppearance.Regular
    End Class

    Public Class GridEXColumn
        Friend mTable As GridEXTable
        Private mKey As String, mCaption As String, mDataMember As String
        Private mWidth As Integer = 100, mVisible As Boolean = True
        Friend mPosition As Integer = -1
        Private mColumnType As ColumnType = ColumnType.Text, mEditType As EditType = EditType.TextBox
        Private mSelector As Boolean, mAlign As TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Friend mType As System.Type

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(ByVal key As String)
            mKey = key : mCaption = key : mDataMember = key
        End Sub

        Private Sub Changed(ByVal structural As Boolean)
            If mTable IsNot Nothing AndAlso mTable.mGrid IsNot Nothing Then mTable.mGrid.ColumnChanged(Me, structural)
        End Sub

        Public Property Key As String
            Get
                Return mKey
            End Get
            Set(ByVal value As String)
                mKey = value
            End Set
        End Property

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value : Changed(False)
            End Set
        End Property

        ''' <summary>The field of the bound rows shown in the column (the key when empty).</summary>
        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = value : Changed(False)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = Math.Max(value, 2) : Changed(False)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                If mVisible <> value Then mVisible = value : Changed(True)
            End Set
        End Property

        ''' <summary>Display order among the columns.</summary>
        Public Property Position As Integer
            Get
                If mTable Is Nothing Then Return mPosition
                Return mTable.Columns.DisplayOrder.IndexOf(Me)
            End Get
            Set(ByVal value As Integer)
                If mTable Is Nothing Then mPosition = value : Return
                mTable.Columns.MoveTo(Me, value) : Changed(True)
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                If mTable Is Nothing Then Return -1
                Return mTable.Columns.IndexOf(Me)
            End Get
        End Property

        Public Property ColumnType As ColumnType
            Get
                Return mColumnType
            End Get
            Set(ByVal value As ColumnType)
                mColumnType = value : Changed(True)
            End Set
        End Property

        Public Property EditType As EditType
            Get
                Return mEditType
            End Get
            Set(ByVal value As EditType)
                mEditType = value : Changed(True)
            End Set
        End Property

        ''' <summary>A check box column that shows and sets the rows' IsChecked.</summary>
        Public Property ActAsSelector As Boolean
            Get
                Return mSelector
            End Get
            Set(ByVal value As Boolean)
                mSelector = value
                If value Then mColumnType = ColumnType.CheckBox
                Changed(True)
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return mAlign
            End Get
            Set(ByVal value As TextAlignment)
                mAlign = value : Changed(False)
            End Set
        End Property

        Public Property CellToolTip As CellToolTip = Janus.Windows.GridEX.CellToolTip.None
        Public Property CheckBoxTrueValue As Object = True
        Public Property CheckBoxFalseValue As Object = False
        ''' <summary>
        ''' Nothing in this stub reads this, so a check box cell here shows only checked or
        ''' unchecked. In the real GridEX, setting it lets the check box show a third, indeterminate
        ''' state.
        ''' </summary>
        Public Property CheckBoxTriState As Boolean
        Public Property CompareTarget As ColumnCompareTarget = ColumnCompareTarget.Value
        Public Property Selectable As Boolean = True
        Public Property Bound As Boolean = True

        ''' <summary>Type of the values in the column (String when it is not bound to a field).</summary>
        Public ReadOnly Property Type As System.Type
            Get
                If mType IsNot Nothing Then Return mType
                If mTable IsNot Nothing AndAlso mTable.mGrid IsNot Nothing Then
                    Dim t As System.Type = mTable.mGrid.FieldType(Me)
                    If t IsNot Nothing Then Return t
                End If
                Return GetType(String)
            End Get
        End Property

        Friend ReadOnly Property Field As String
            Get
                Return If(String.IsNullOrEmpty(mDataMember), mKey, mDataMember)
            End Get
        End Property
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable

        Private ReadOnly mTable As GridEXTable
        Private ReadOnly mList As New List(Of GridEXColumn)
        Friend ReadOnly DisplayOrder As New List(Of GridEXColumn)

        Friend Sub New(ByVal table As GridEXTable)
            mTable = table
        End Sub

        ''' <summary>The column with this key (case ignored), or Nothing.</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                For Each c As GridEXColumn In mList
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
            Get
                If index < 0 OrElse index >= mList.Count Then Return Nothing
                Return mList(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function Contains(ByVal key As String) As Boolean
            Return Item(key) IsNot Nothing
        End Function

        Public Function Add(ByVal key As String) As GridEXColumn
            Return Add(New GridEXColumn(key))
        End Function

        Public Function Add(ByVal column As GridEXColumn) As GridEXColumn
            Dim pos As Integer = column.mPosition
            column.mTable = mTable
            mList.Add(column)
            DisplayOrder.Add(column)
            If pos >= 0 Then MoveTo(column, pos)
            If mTable.mGrid IsNot Nothing Then mTable.mGrid.ColumnChanged(column, True)
            Return column
        End Function

        Friend Function IndexOf(ByVal column As GridEXColumn) As Integer
            Return mList.IndexOf(column)
        End Function

        Friend Sub MoveTo(ByVal column As GridEXColumn, ByVal position As Integer)
            DisplayOrder.Remove(column)
            DisplayOrder.Insert(Math.Max(0, Math.Min(position, DisplayOrder.Count)), column)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class GridEXSortKey
        Public Sub New(ByVal column As GridEXColumn, ByVal sortOrder As SortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property SortOrder As SortOrder
    End Class

    Public Class GridEXSortKeyCollection
        Implements IEnumerable

        Private ReadOnly mTable As GridEXTable
        Private ReadOnly mList As New List(Of GridEXSortKey)

        Friend Sub New(ByVal table As GridEXTable)
            mTable = table
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSortKey
            Get
                Return mList(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        ''' <summary>Adds a sort key; a key already on the same column gives way to it (a column sorts one way).</summary>
        Public Function Add(ByVal sortKey As GridEXSortKey) As GridEXSortKey
            mList.RemoveAll(Function(k) k.Column Is sortKey.Column)
            mList.Add(sortKey) : Changed()
            Return sortKey
        End Function

        Public Sub Clear()
            mList.Clear() : Changed()
        End Sub

        Private Sub Changed()
            If mTable.mGrid IsNot Nothing Then mTable.mGrid.RowsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>A test on one column, joined with further conditions by And/Or.</summary>
    Public Class GridEXFilterCondition
        Private ReadOnly mConditions As New List(Of GridEXFilterCondition)
        Private mLogic As LogicalOperator = LogicalOperator.And

        Public Sub New()
        End Sub

        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
            Me.Column = column
            Me.ConditionOperator = conditionOperator
            Me.Value1 = value1
        End Sub

        Public Property Column As GridEXColumn
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object

        Public ReadOnly Property Conditions As IList(Of GridEXFilterCondition)
            Get
                Return mConditions
            End Get
        End Property

        ''' <summary>The condition the grid holds (this one).</summary>
        Public ReadOnly Property FilterCondition As GridEXFilterCondition
            Get
                Return Me
            End Get
        End Property

        Public Sub AddCondition(ByVal condition As GridEXFilterCondition)
            AddCondition(LogicalOperator.And, condition)
        End Sub

        Public Sub AddCondition(ByVal logicalOperator As LogicalOperator, ByVal condition As GridEXFilterCondition)
            condition.mLogic = logicalOperator
            mConditions.Add(condition)
        End Sub

        Friend Function Matches(ByVal grid As GridEX, ByVal item As Object) As Boolean
            Dim result As Boolean = True, first As Boolean = True
            If Column IsNot Nothing Then result = Test(grid.ItemValue(item, Column)) : first = False
            For Each c As GridEXFilterCondition In mConditions
                Dim m As Boolean = c.Matches(grid, item)
                If first Then
                    result = m : first = False
                ElseIf c.mLogic = LogicalOperator.Or Then
                    result = result OrElse m
                Else
                    result = result AndAlso m
                End If
            Next
            Return result
        End Function

        Private Function Test(ByVal v As Object) As Boolean
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Value1 Is Nothing
            Dim s As String = Convert.ToString(v), p As String = Convert.ToString(Value1)
            Select Case ConditionOperator
                Case ConditionOperator.Contains
                    Return s.IndexOf(p, StringComparison.CurrentCultureIgnoreCase) >= 0
                Case ConditionOperator.BeginsWith
                    Return s.StartsWith(p, StringComparison.CurrentCultureIgnoreCase)
                Case Else
                    Dim a, b As Double
                    If IsNumber(v) AndAlso Double.TryParse(p, a) Then Return Convert.ToDouble(v) = a
                    If IsNumber(Value1) AndAlso Double.TryParse(s, b) Then Return b = Convert.ToDouble(Value1)
                    Return String.Equals(s, p, StringComparison.CurrentCultureIgnoreCase)
            End Select
        End Function

        Friend Shared Function IsNumber(ByVal v As Object) As Boolean
            Return TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse
                TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal
        End Function

        ''' <summary>"([Key] = value)", "([Key] Contains value)", "([Key] BeginsWith value)"; joined conditions as
        ''' "(first And second ...)".</summary>
        Public Overrides Function ToString() As String
            Dim parts As New List(Of String)
            If Column IsNot Nothing Then
                Dim op As String = If(ConditionOperator = ConditionOperator.Equal, "=", ConditionOperator.ToString())
                parts.Add(String.Format("([{0}] {1} {2})", Column.Key, op, Value1))
            End If
            For Each c As GridEXFilterCondition In mConditions
                If parts.Count > 0 Then parts.Add(If(c.mLogic = LogicalOperator.Or, "Or", "And"))
                parts.Add(c.ToString())
            Next
            If parts.Count = 1 AndAlso Column IsNot Nothing Then Return parts(0)
            Return "(" & String.Join(" ", parts) & ")"
        End Function
    End Class

    Public Class GridEXFormatCondition
        Friend ReadOnly Condition As GridEXFilterCondition

        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
            Condition = New GridEXFilterCondition(column, conditionOperator, value1)
        End Sub

        Public ReadOnly Property FormatStyle As New GridEXFormatStyle
    End Class

    Public Class GridEXFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXFormatCondition)

        Friend Table As GridEXTable

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Repaint()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridEXFormatCondition)
            MyBase.InsertItem(index, item) : Repaint()
        End Sub

        Private Sub Repaint()
            If Table IsNot Nothing AndAlso Table.mGrid IsNot Nothing Then Table.mGrid.Invalidate(True)
        End Sub
    End Class

    Public Class GridEXTable
        Friend mGrid As GridEX
        Private mFilter As GridEXFilterCondition

        Public Sub New()
            Columns = New GridEXColumnCollection(Me)
            SortKeys = New GridEXSortKeyCollection(Me)
            FormatConditions = New GridEXFormatConditionCollection With {.Table = Me}
        End Sub

        Public ReadOnly Property Columns As GridEXColumnCollection
        Public ReadOnly Property SortKeys As GridEXSortKeyCollection
        Public ReadOnly Property FormatConditions As GridEXFormatConditionCollection
        Public Property AllowEdit As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowDelete As InheritableBoolean = InheritableBoolean.Default

        ''' <summary>Only rows meeting this condition are shown (Nothing: all rows).</summary>
        Public Property FilterCondition As GridEXFilterCondition
            Get
                Return mFilter
            End Get
            Set(ByVal value As GridEXFilterCondition)
                mFilter = value
                If mGrid IsNot Nothing Then mGrid.RowsChanged()
            End Set
        End Property
    End Class

    Public Class GridEXLayout
        Public Property LayoutString As String = ""

        ''' <summary>The table the layout describes, or Nothing when it holds no columns.</summary>
        Friend Function CreateTable() As GridEXTable
            Dim doc As New System.Xml.XmlDocument
            Try
                doc.LoadXml(LayoutString)
            Catch ex As Exception When TypeOf ex Is System.Xml.XmlException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
            If doc.DocumentElement Is Nothing OrElse doc.DocumentElement.Name <> "GridEXLayout" Then Return Nothing
            Try
                Return ReadTable(doc.DocumentElement)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidCastException
                Return Nothing
            End Try
        End Function

        Private Shared Function ReadTable(ByVal root As System.Xml.XmlElement) As GridEXTable
            Dim t As New GridEXTable
            For Each n As System.Xml.XmlElement In root.SelectNodes("Column")
                Dim c As New GridEXColumn(n.GetAttribute("Key"))
                If n.HasAttribute("DataMember") Then c.DataMember = n.GetAttribute("DataMember")
                If n.HasAttribute("Caption") Then c.Caption = n.GetAttribute("Caption")
                If n.HasAttribute("Width") Then c.Width = CInt(n.GetAttribute("Width"))
                If n.HasAttribute("Visible") Then c.Visible = CBool(n.GetAttribute("Visible"))
                If n.HasAttribute("ColumnType") Then c.ColumnType = CType([Enum].Parse(GetType(ColumnType), n.GetAttribute("ColumnType")), ColumnType)
                If n.HasAttribute("EditType") Then c.EditType = CType([Enum].Parse(GetType(EditType), n.GetAttribute("EditType")), EditType)
                If n.HasAttribute("ActAsSelector") Then c.ActAsSelector = CBool(n.GetAttribute("ActAsSelector"))
                If n.HasAttribute("Bound") Then c.Bound = CBool(n.GetAttribute("Bound"))
                t.Columns.Add(c)
                If n.HasAttribute("Position") Then c.Position = CInt(n.GetAttribute("Position"))
            Next
            If t.Columns.Count = 0 Then Return Nothing
            For Each n As System.Xml.XmlElement In root.SelectNodes("SortKey")
                Dim c As GridEXColumn = t.Columns(n.GetAttribute("Column"))
                If c IsNot Nothing Then t.SortKeys.Add(New GridEXSortKey(c, If(n.GetAttribute("SortOrder") = "Descending", SortOrder.Descending, SortOrder.Ascending)))
            Next
            Return t
        End Function

        Friend Shared Function Describe(ByVal t As GridEXTable) As String
            If t Is Nothing Then Return ""
            Dim root As New XElement("GridEXLayout")
            For Each c As GridEXColumn In t.Columns
                root.Add(New XElement("Column", New XAttribute("Key", c.Key), New XAttribute("DataMember", If(c.DataMember, "")),
                    New XAttribute("Caption", If(c.Caption, "")), New XAttribute("Width", c.Width), New XAttribute("Visible", c.Visible),
                    New XAttribute("Position", c.Position), New XAttribute("ColumnType", c.ColumnType.ToString()),
                    New XAttribute("EditType", c.EditType.ToString()), New XAttribute("ActAsSelector", c.ActAsSelector),
                    New XAttribute("Bound", c.Bound)))
            Next
            For Each k As GridEXSortKey In t.SortKeys
                If k.Column IsNot Nothing Then root.Add(New XElement("SortKey", New XAttribute("Column", k.Column.Key), New XAttribute("SortOrder", k.SortOrder.ToString())))
            Next
            Return root.ToString(SaveOptions.DisableFormatting)
        End Function
    End Class

    Public Class GridEXLayoutCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXLayout)
    End Class

    Public Class GridEXCell
        Private ReadOnly mRow As GridEXRow

        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn)
            mRow = row : Me.Column = column
        End Sub

        Public ReadOnly Property Column As GridEXColumn

        Public Property Value As Object
            Get
                Return mRow.Grid.ItemValue(mRow.mItem, Column)
            End Get
            Set(ByVal v As Object)
                mRow.Grid.SetItemValue(mRow.mItem, Column, v)
            End Set
        End Property

        ''' <summary>The text shown in the cell; setting it changes only what is shown.</summary>
        Public Property Text As String
            Get
                Dim s As String = Nothing
                If mRow.Grid.State(mRow.mItem).Texts.TryGetValue(Column.Key, s) Then Return s
                Dim v As Object = Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
                Return Convert.ToString(v)
            End Get
            Set(ByVal v As String)
                mRow.Grid.State(mRow.mItem).Texts(Column.Key) = v
                mRow.Grid.Invalidate(True)
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Dim i As Integer = -1
                mRow.Grid.State(mRow.mItem).Images.TryGetValue(Column.Key, i)
                Return i
            End Get
            Set(ByVal v As Integer)
                mRow.Grid.State(mRow.mItem).Images(Column.Key) = v
                mRow.Grid.Invalidate(True)
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly mRow As GridEXRow

        Friend Sub New(ByVal row As GridEXRow)
            mRow = row
        End Sub

        ''' <summary>The cell of the column with this key, or Nothing when the grid has no such column.</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim c As GridEXColumn = mRow.Grid.Column(key)
                If c Is Nothing Then Return Nothing
                Return New GridEXCell(mRow, c)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
            Get
                If mRow.Grid.RootTable Is Nothing Then Return Nothing
                Dim c As GridEXColumn = mRow.Grid.RootTable.Columns(index)
                If c Is Nothing Then Return Nothing
                Return New GridEXCell(mRow, c)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                If mRow.Grid.RootTable Is Nothing Then Return 0
                Return mRow.Grid.RootTable.Columns.Count
            End Get
        End Property
    End Class

    Public Class GridEXRow
        Friend ReadOnly mItem As Object

        Friend Sub New(ByVal grid As GridEX, ByVal item As Object, ByVal position As Integer)
            Me.Grid = grid : mItem = item : Me.Position = position
            Cells = New GridEXCellCollection(Me)
        End Sub

        Friend ReadOnly Property Grid As GridEX
        Public ReadOnly Property Position As Integer
        Public ReadOnly Property Cells As GridEXCellCollection

        Public ReadOnly Property GridEX As GridEX
            Get
                Return Grid
            End Get
        End Property

        Public ReadOnly Property RowType As RowType
            Get
                Return RowType.Record
            End Get
        End Property

        ''' <summary>The bound row: a DataRowView for tables, else the list item.</summary>
        Public ReadOnly Property DataRow As Object
            Get
                Return mItem
            End Get
        End Property

        Public Property IsChecked As Boolean
            Get
                Return Grid.State(mItem).Checked
            End Get
            Set(ByVal value As Boolean)
                Grid.State(mItem).Checked = value
                Grid.Invalidate(True)
            End Set
        End Property

        ''' <summary>Rows are not grouped or nested, so there are no child rows.</summary>
        Public Function GetChildRows() As GridEXRow()
            Return New GridEXRow() {}
        End Function

        Public ReadOnly Property Children As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub BeginEdit()
            Dim v As DataRowView = TryCast(mItem, DataRowView)
            If v IsNot Nothing Then v.BeginEdit()
        End Sub

        Public Sub EndEdit()
            Dim v As DataRowView = TryCast(mItem, DataRowView)
            If v IsNot Nothing Then v.EndEdit()
        End Sub
    End Class

    Public Class GridEXSelectedItem
        Private ReadOnly mGrid As GridEX

        Friend Sub New(ByVal grid As GridEX, ByVal position As Integer)
            mGrid = grid : Me.Position = position
        End Sub

        Public ReadOnly Property Position As Integer

        Public ReadOnly Property RowType As RowType
            Get
                Return RowType.Record
            End Get
        End Property

        Public Function GetRow() As GridEXRow
            Return mGrid.GetRow(Position)
        End Function
    End Class

    ''' <summary>The selected rows, in row order.</summary>
    Public Class GridEXSelectedItemCollection
        Implements IEnumerable

        Private ReadOnly mGrid As GridEX

        Friend Sub New(ByVal grid As GridEX)
            mGrid = grid
        End Sub

        Private Function Items() As List(Of GridEXSelectedItem)
            Dim l As New List(Of GridEXSelectedItem)
            For Each p As Integer In mGrid.SelectedPositions()
                l.Add(New GridEXSelectedItem(mGrid, p))
            Next
            Return l
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.SelectedPositions().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSelectedItem
            Get
                Return Items()(index)
            End Get
        End Property

        Public Sub Clear()
            mGrid.SelectRow(-1, False)
        End Sub

        Public Sub Add(ByVal position As Integer)
            mGrid.SelectRow(position, True)
        End Sub

        Public Sub Remove(ByVal item As GridEXSelectedItem)
            If item IsNot Nothing Then mGrid.SelectRow(item.Position, False)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items().GetEnumerator()
        End Function
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs

        Public Sub New(ByVal row As GridEXRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs

        Public Sub New(ByVal column As GridEXColumn)
            Me.Column = column
        End Sub

        Public ReadOnly Property Column As GridEXColumn
    End Class

    Public Class InitCustomEditEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn, ByVal value As Object, ByVal editChar As Char, ByVal style As GridEXFormatStyle)
            Me.Row = row : Me.Column = column : Me.Value = value : Me.EditChar = editChar : Me.FormatStyle = style
        End Sub

        Public ReadOnly Property Row As GridEXRow
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property Value As Object
        ''' <summary>The key typed to start the edit (Chr(0) when none).</summary>
        Public ReadOnly Property EditChar As Char
        Public ReadOnly Property FormatStyle As GridEXFormatStyle
        ''' <summary>Set by the handler: the control that edits the cell.</summary>
        Public Property EditControl As Control
    End Class

    Public Class EndCustomEditEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn, ByVal value As Object, ByVal cancelUpdate As Boolean)
            Me.Row = row : Me.Column = column : Me.Value = value : Me.CancelUpdate = cancelUpdate
        End Sub

        Public ReadOnly Property Row As GridEXRow
        Public ReadOnly Property Column As GridEXColumn
        ''' <summary>The cell's value; the handler sets the new one (with DataChanged).</summary>
        Public Property Value As Object
        Public ReadOnly Property CancelUpdate As Boolean
        Public Property DataChanged As Boolean
    End Class

    ''' <summary>The grid control.</summary>
    Public Class GridEX
        Inherits UserControl
        Implements ISupportInitialize

        Friend Class RowState
            Public Checked As Boolean
            Public Loaded As Boolean
            Public Texts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Public Images As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Public Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        End Class

        ''' <summary>
        ''' Mono's DataGridView selects the clicked row alone whatever the button; a right click on
        ''' a selected row keeps the selection for the context menu.
        ''' </summary>
        Private Class RowView
            Inherits DataGridView
            Private mKeep As Boolean

            Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
                Dim hit As HitTestInfo = HitTest(e.X, e.Y)
                mKeep = e.Button = MouseButtons.Right AndAlso hit.RowIndex >= 0 AndAlso Rows(hit.RowIndex).Selected
                Try
                    MyBase.OnMouseDown(e)
                Finally
                    mKeep = False
                End Try
            End Sub

            Protected Overrides Sub SetSelectedRowCore(ByVal rowIndex As Integer, ByVal selected As Boolean)
                If selected OrElse Not mKeep Then MyBase.SetSelectedRowCore(rowIndex, selected)
            End Sub
        End Class

        Private WithEvents mView As New RowView
        Private mRoot As GridEXTable
        Private mSource As Object, mMember As String = ""
        Private WithEvents mBindingList As IBindingList
        Private mList As IList
        Private mItems As New List(Of Object)
        Private ReadOnly mStates As New Dictionary(Of Object, RowState)
        Private mNewItem As System.Data.DataRow, mNewDirty As Boolean, mAdding As Boolean
        Private mRowDirty As Boolean
        Private mItemsDirty As Boolean, mColumnsDirty As Boolean, mPosted As Boolean, mBusy As Integer
        Private mCurrentLayout As GridEXLayout, mDesignLayout As GridEXLayout
        Private mAllowEdit As InheritableBoolean = InheritableBoolean.Default
        Private mAllowAddNew As InheritableBoolean = InheritableBoolean.False
        Private mSelectionMode As SelectionMode = SelectionMode.SingleSelection
        Private mEditChar As Char
        Private mCustomControl As Control, mCustomParent As Control, mCustomBounds As Rectangle, mCustomCell As Point

        Public Event LoadingRow As EventHandler(Of RowLoadEventArgs)
        Public Event SelectionChanged As EventHandler
        Public Event SortKeysChanged As EventHandler
        Public Event CellUpdated As EventHandler(Of ColumnActionEventArgs)
        Public Event InitCustomEdit As EventHandler(Of InitCustomEditEventArgs)
        Public Event EndCustomEdit As EventHandler(Of EndCustomEditEventArgs)
        Public Event AddingRecord As CancelEventHandler
        Public Event RecordAdded As EventHandler
        Public Event RecordUpdated As EventHandler
        Public Event DeletingRecords As CancelEventHandler
        Public Event RecordsDeleted As EventHandler

        Public Sub New()
            With mView
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .RowHeadersVisible = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = SystemColors.Window
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            End With
            Controls.Add(mView)
            Size = New Size(200, 150)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "Settings"
        Public Property AllowEdit As InheritableBoolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As InheritableBoolean)
                mAllowEdit = value : ColumnChanged(Nothing, True)
            End Set
        End Property

        Public Property AllowAddNew As InheritableBoolean
            Get
                Return mAllowAddNew
            End Get
            Set(ByVal value As InheritableBoolean)
                mAllowAddNew = value : RowsChanged()
            End Set
        End Property

        Public Property AllowDelete As InheritableBoolean = InheritableBoolean.False

        Public Property SelectionMode As SelectionMode
            Get
                Return mSelectionMode
            End Get
            Set(ByVal value As SelectionMode)
                mSelectionMode = value
                mView.MultiSelect = (value = Janus.Windows.GridEX.SelectionMode.MultipleSelection)
            End Set
        End Property

        Public Property ColumnAutoResize As Boolean
            Get
                Return mView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(ByVal value As Boolean)
                mView.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ''' <summary>Clicking a column header sorts by it when True.</summary>
        Public Property AutomaticSort As Boolean = True
        Public Property AutoEdit As Boolean
        Public Property EditMode As EditMode = Janus.Windows.GridEX.EditMode.EditOff
        ''' <summary>
        ''' The stub ignores this setting. The add-new row is always the position after the last
        ''' item (see RawItem and the row count in EnsureItems). In the real GridEX, TopRow puts the
        ''' new-record row above the data rows.
        ''' </summary>
        Public Property NewRowPosition As NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Public Property CellToolTip As CellToolTip = Janus.Windows.GridEX.CellToolTip.None
        ''' <summary>
        ''' The stub stores this but never reads it, so Tab moves as the hosted DataGridView moves
        ''' it. In the real GridEX this setting decides whether Tab moves between cells or on to the
        ''' next control.
        ''' </summary>
        Public Property TabKeyBehavior As TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Public Property HideSelection As HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        ''' <summary>
        ''' The stub stores this but never reads it, so the hosted DataGridView always draws in its
        ''' own look. In the real GridEX this setting changes how the whole grid is drawn.
        ''' </summary>
        Public Property VisualStyle As VisualStyle = Janus.Windows.GridEX.VisualStyle.Standard
        ''' <summary>
        ''' The stub stores this but never reads it, because rows are never grouped here. The real
        ''' GridEX shows a group-by box above the headers when this is True.
        ''' </summary>
        Public Property GroupByBoxVisible As Boolean
        Public Property AllowCardSizing As Boolean
        Public Property AllowColumnDrag As Boolean
        Public Property ExternalImageList As ImageList
        Public ReadOnly Property EditorsControlStyle As New GridEXFormatStyle
        Public ReadOnly Property GroupByBoxFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property GroupByBoxInfoFormatStyle As New GridEXFormatStyle
        ''' <summary>
        ''' The stub never applies this format style or the three before it, so headers and editors
        ''' keep the DataGridView's own look. The real GridEX draws its headers with
        ''' HeaderFormatStyle.
        ''' </summary>
        Public ReadOnly Property HeaderFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property Layouts As New GridEXLayoutCollection

        ''' <summary>Layout set in the designer: gives the columns until code replaces them.</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return mDesignLayout
            End Get
            Set(ByVal value As GridEXLayout)
                mDesignLayout = value
                If value IsNot Nothing Then RootTable = value.CreateTable()
            End Set
        End Property

        ''' <summary>Applying a layout replaces the columns and sort keys with the layout's (none when it holds no
        ''' columns).</summary>
        Public Property CurrentLayout As GridEXLayout
            Get
                Return mCurrentLayout
            End Get
            Set(ByVal value As GridEXLayout)
                mCurrentLayout = value
                If value IsNot Nothing Then RootTable = value.CreateTable()
            End Set
        End Property

        Public Function GetLayout() As GridEXLayout
            Return New GridEXLayout With {.LayoutString = GridEXLayout.Describe(mRoot)}
        End Function

        Public Shadows Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(ByVal value As Boolean)
                MyBase.AllowDrop = value : mView.AllowDrop = value
            End Set
        End Property

        Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
            mView.ContextMenuStrip = ContextMenuStrip
            MyBase.OnContextMenuStripChanged(e)
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            mView.Font = Font
            MyBase.OnFontChanged(e)
        End Sub
#End Region

#Region "Binding and structure"
        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                SetDataBinding(value, mMember)
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mMember
            End Get
            Set(ByVal value As String)
                SetDataBinding(mSource, value)
            End Set
        End Property

        ''' <summary>Shows the rows of dataSource (a DataSet with the table dataMember, a DataTable, a DataView or a
        ''' list). Without columns yet, they are built from the bound rows.</summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mSource = dataSource : mMember = If(dataMember, "")
            Dim l As Object = dataSource
            Dim ds As DataSet = TryCast(dataSource, DataSet)
            If ds IsNot Nothing Then
                l = Nothing
                If mMember <> "" AndAlso ds.Tables.Contains(mMember) Then
                    l = ds.Tables(mMember)
                ElseIf mMember = "" AndAlso ds.Tables.Count > 0 Then
                    l = ds.Tables(0)
                End If
            End If
            If TypeOf l Is DataTable Then l = CType(l, DataTable).DefaultView
            If TypeOf l Is IListSource Then l = CType(l, IListSource).GetList()
            mList = TryCast(l, IList)
            mBindingList = TryCast(mList, IBindingList)
            mStates.Clear() : mNewItem = Nothing
            mBusy += 1
            Try
                mItems = New List(Of Object) : mView.RowCount = 0
            Finally
                mBusy -= 1
            End Try
            If mList IsNot Nothing AndAlso (mRoot Is Nothing OrElse mRoot.Columns.Count = 0) Then RetrieveStructure()
            RowsChanged()
            EnsureItems()
        End Sub

        Public Property RootTable As GridEXTable
            Get
                Return mRoot
            End Get
            Set(ByVal value As GridEXTable)
                If mRoot IsNot Nothing Then mRoot.mGrid = Nothing
                mRoot = value
                If value IsNot Nothing Then value.mGrid = Me
                ColumnChanged(Nothing, True) : RowsChanged()
            End Set
        End Property

        Public ReadOnly Property CurrentTable As GridEXTable
            Get
                Return mRoot
            End Get
        End Property

        ''' <summary>Builds the columns from the fields of the bound rows.</summary>
        Public Sub RetrieveStructure()
            Dim t As New GridEXTable
            If mList IsNot Nothing Then
                For Each pd As PropertyDescriptor In ListBindingHelper.GetListItemProperties(mList)
                    Dim c As New GridEXColumn(pd.Name)
                    c.mType = If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType)
                    If c.mType Is GetType(Boolean) Then c.ColumnType = ColumnType.CheckBox
                    t.Columns.Add(c)
                Next
            End If
            RootTable = t
        End Sub

        Public Sub ClearStructure()
            RootTable = Nothing
        End Sub

        Friend Function Column(ByVal key As String) As GridEXColumn
            If mRoot Is Nothing Then Return Nothing
            Return mRoot.Columns(key)
        End Function

        Friend Function FieldType(ByVal c As GridEXColumn) As System.Type
            Dim dv As DataView = TryCast(mList, DataView)
            If dv IsNot Nothing AndAlso dv.Table.Columns.Contains(c.Field) Then Return dv.Table.Columns(c.Field).DataType
            Return Nothing
        End Function

        Friend Function State(ByVal item As Object) As RowState
            Dim k As Object = KeyOf(item)
            If k Is Nothing Then Return New RowState
            Dim s As RowState = Nothing
            If Not mStates.TryGetValue(k, s) Then s = New RowState : mStates(k) = s
            Return s
        End Function

        Private Shared Function KeyOf(ByVal item As Object) As Object
            If TypeOf item Is DataRowView Then Return CType(item, DataRowView).Row
            Return item
        End Function

        Friend Function ItemValue(ByVal item As Object, ByVal c As GridEXColumn) As Object
            If item Is Nothing OrElse c Is Nothing Then Return Nothing
            If c.ActAsSelector Then Return State(item).Checked
            Dim f As String = c.Field
            Try
                Dim r As System.Data.DataRow = TryCast(KeyOf(item), System.Data.DataRow)
                If r IsNot Nothing Then
                    If c.Bound AndAlso r.Table.Columns.Contains(f) AndAlso r.RowState <> DataRowState.Deleted Then Return r(f)
                ElseIf c.Bound Then
                    Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(item).Find(f, True)
                    If pd IsNot Nothing Then Return pd.GetValue(item)
                End If
            Catch ex As RowNotInTableException
                Return Nothing
            End Try
            Dim v As Object = Nothing
            State(item).Values.TryGetValue(c.Key, v)
            Return v
        End Function

        Friend Sub SetItemValue(ByVal item As Object, ByVal c As GridEXColumn, ByVal value As Object)
            If item Is Nothing OrElse c Is Nothing Then Return
            If c.ActAsSelector Then
                State(item).Checked = CBool(value)
            Else
                Dim f As String = c.Field
                Dim r As System.Data.DataRow = TryCast(KeyOf(item), System.Data.DataRow)
                Dim pd As PropertyDescriptor = Nothing
                If r Is Nothing AndAlso c.Bound Then pd = TypeDescriptor.GetProperties(item).Find(f, True)
                If r IsNot Nothing AndAlso c.Bound AndAlso r.Table.Columns.Contains(f) Then
                    Dim t As System.Type = r.Table.Columns(f).DataType
                    If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso t IsNot GetType(String)) Then
                        r(f) = DBNull.Value
                    Else
                        r(f) = If(TypeOf value Is DBNull, value, Convert.ChangeType(value, t))
                    End If
                ElseIf pd IsNot Nothing Then
                    pd.SetValue(item, value)
                Else
                    State(item).Values(c.Key) = value
                End If
                State(item).Texts.Remove(c.Key)
            End If
            Invalidate(True)
        End Sub
#End Region

#Region "Rows"
        ''' <summary>Marks the shown rows for rebuilding (filter, sort, bound rows changed).</summary>
        Friend Sub RowsChanged()
            mItemsDirty = True : Post()
        End Sub

        Friend Sub ColumnChanged(ByVal c As GridEXColumn, ByVal structural As Boolean)
            If Not structural AndAlso c IsNot Nothing Then
                For Each vc As DataGridViewColumn In mView.Columns
                    If vc.Tag Is c Then
                        vc.HeaderText = c.Caption
                        vc.DefaultCellStyle.Alignment = Alignment(c)
                        If mView.AutoSizeColumnsMode <> DataGridViewAutoSizeColumnsMode.Fill Then vc.Width = c.Width
                    End If
                Next
                Return
            End If
            mColumnsDirty = True : Post()
        End Sub

        Private Sub Post()
            If mPosted OrElse Not IsHandleCreated Then Return
            mPosted = True
            BeginInvoke(New MethodInvoker(AddressOf EnsureItems))
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureItems()
        End Sub

        Private Sub mBindingList_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles mBindingList.ListChanged
            If e.ListChangedType = ListChangedType.ItemChanged Then
                Invalidate(True)
            ElseIf mBusy = 0 Then
                RowsChanged()
            End If
        End Sub

        ''' <summary>Brings the shown columns and rows up to date, keeping the current row.</summary>
        Friend Sub EnsureItems()
            mPosted = False
            If IsDisposed OrElse mBusy > 0 OrElse (Not mItemsDirty AndAlso Not mColumnsDirty) Then Return
            Dim keep As Object = If(CurrentItem() Is Nothing, Nothing, KeyOf(CurrentItem()))
            Dim wasRow As Integer = mView.CurrentCellAddress.Y
            mBusy += 1
            Try
                If mItemsDirty Then
                    mItemsDirty = False
                    Dim list As New List(Of Object)
                    If mList IsNot Nothing Then
                        Dim filter As GridEXFilterCondition = If(mRoot Is Nothing, Nothing, mRoot.FilterCondition)
                        For Each it As Object In mList
                            If filter Is Nothing OrElse filter.Matches(Me, it) Then list.Add(it)
                        Next
                    End If
                    If mRoot IsNot Nothing AndAlso mRoot.SortKeys.Count > 0 Then
                        Dim order As New Dictionary(Of Object, Integer)
                        For i As Integer = 0 To list.Count - 1
                            order(list(i)) = i
                        Next
                        list.Sort(Function(a, b)
                                      Dim r As Integer = CompareItems(a, b)
                                      Return If(r <> 0, r, order(a).CompareTo(order(b)))
                                  End Function)
                    End If
                    mItems = list
                    For Each s As RowState In mStates.Values
                        s.Loaded = False
                    Next
                End If
                If mColumnsDirty Then
                    mColumnsDirty = False
                    mView.RowCount = 0
                    mView.Columns.Clear()
                    If mRoot IsNot Nothing Then
                        For Each c As GridEXColumn In mRoot.Columns.DisplayOrder
                            If Not c.Visible Then Continue For
                            Dim vc As DataGridViewColumn
                            If c.ColumnType = ColumnType.CheckBox OrElse c.EditType = EditType.CheckBox Then
                                vc = New DataGridViewCheckBoxColumn
                            Else
                                vc = New DataGridViewTextBoxColumn
                            End If
                            vc.Tag = c
                            vc.HeaderText = c.Caption
                            vc.Width = c.Width
                            vc.DefaultCellStyle.Alignment = Alignment(c)
                            vc.SortMode = DataGridViewColumnSortMode.Programmatic
                            vc.ReadOnly = Not CanEdit(c)
                            mView.Columns.Add(vc)
                        Next
                    End If
                End If
                Dim n As Integer = mItems.Count + If(mAllowAddNew = InheritableBoolean.True, 1, 0)
                If mView.Columns.Count > 0 AndAlso mView.RowCount <> n Then mView.RowCount = n
                ShowSortGlyphs()
                Dim target As Integer = -1
                If keep IsNot Nothing Then
                    For i As Integer = 0 To mItems.Count - 1
                        If KeyOf(mItems(i)) Is keep Then target = i : Exit For
                    Next
                End If
                If target < 0 AndAlso mView.RowCount > 0 Then target = Math.Max(0, Math.Min(wasRow, mItems.Count - 1))
                If target >= 0 Then SetCurrent(target, True)
                For i As Integer = 0 To mItems.Count - 1
                    Dim st As RowState = State(mItems(i))
                    ' each load starts with the unbound cells empty, as Janus loads a row afresh
                    If Not st.Loaded Then st.Loaded = True : st.Values.Clear() : RaiseEvent LoadingRow(Me, New RowLoadEventArgs(New GridEXRow(Me, mItems(i), i)))
                Next
            Finally
                mBusy -= 1
            End Try
            mView.Invalidate()
            OnSelectionChanged(EventArgs.Empty)
        End Sub

        Private Shared Function Alignment(ByVal c As GridEXColumn) As DataGridViewContentAlignment
            If c.ColumnType = ColumnType.CheckBox Then Return DataGridViewContentAlignment.MiddleCenter
            Return CType(Choose(c.TextAlignment + 1, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleRight), DataGridViewContentAlignment)
        End Function

        Private Function CanEdit(ByVal c As GridEXColumn) As Boolean
            Dim allow As InheritableBoolean = mAllowEdit
            If mRoot IsNot Nothing AndAlso mRoot.AllowEdit <> InheritableBoolean.Default Then allow = mRoot.AllowEdit
            Return allow <> InheritableBoolean.False AndAlso c.EditType <> EditType.NoEdit AndAlso c.Selectable
        End Function

        Private Function CompareItems(ByVal a As Object, ByVal b As Object) As Integer
            For Each k As GridEXSortKey In mRoot.SortKeys
                If k.Column Is Nothing Then Continue For
                Dim r As Integer = CompareValues(ItemValue(a, k.Column), ItemValue(b, k.Column), k.Column.CompareTarget)
                If r <> 0 Then Return If(k.SortOrder = SortOrder.Descending, -r, r)
            Next
            Return 0
        End Function

        Private Shared Function CompareValues(ByVal x As Object, ByVal y As Object, ByVal target As ColumnCompareTarget) As Integer
            Dim nx As Boolean = x Is Nothing OrElse TypeOf x Is DBNull, ny As Boolean = y Is Nothing OrElse TypeOf y Is DBNull
            If nx OrElse ny Then Return If(nx, 0, 1) - If(ny, 0, 1)
            If target = ColumnCompareTarget.Numeric Then Return Val(Convert.ToString(x)).CompareTo(Val(Convert.ToString(y)))
            If target = ColumnCompareTarget.Value AndAlso x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable AndAlso Not TypeOf x Is String Then
                Return CType(x, IComparable).CompareTo(y)
            End If
            Return String.Compare(Convert.ToString(x), Convert.ToString(y), StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Sub ShowSortGlyphs()
            For Each vc As DataGridViewColumn In mView.Columns
                Dim g As System.Windows.Forms.SortOrder = System.Windows.Forms.SortOrder.None
                If mRoot IsNot Nothing Then
                    For Each k As GridEXSortKey In mRoot.SortKeys
                        If k.Column Is vc.Tag Then g = If(k.SortOrder = SortOrder.Descending, System.Windows.Forms.SortOrder.Descending, System.Windows.Forms.SortOrder.Ascending) : Exit For
                    Next
                End If
                vc.HeaderCell.SortGlyphDirection = g
            Next
        End Sub

        ''' <summary>Re-reads the rows from the data source and raises LoadingRow for them again.</summary>
        Public Sub Refetch()
            For Each s As RowState In mStates.Values
                s.Loaded = False : s.Texts.Clear()
            Next
            RowsChanged() : EnsureItems()
        End Sub

        Private Function ItemAt(ByVal position As Integer) As Object
            EnsureItems()
            Return RawItem(position)
        End Function

        ''' <summary>The row at position as last built (the new row after the last one when rows can be added).</summary>
        Private Function RawItem(ByVal position As Integer) As Object
            If position >= 0 AndAlso position < mItems.Count Then Return mItems(position)
            If position = mItems.Count AndAlso mAllowAddNew = InheritableBoolean.True Then
                If mNewItem Is Nothing AndAlso TypeOf mList Is DataView Then mNewItem = CType(mList, DataView).Table.NewRow()
                Return mNewItem
            End If
            Return Nothing
        End Function

        Private Function CurrentItem() As Object
            Dim y As Integer = mView.CurrentCellAddress.Y
            If y < 0 Then Return Nothing
            If y < mItems.Count Then Return mItems(y)
            Return mNewItem
        End Function

        ''' <summary>Position of the current row (-1 when none).</summary>
        Public Property Row As Integer
            Get
                EnsureItems()
                Return mView.CurrentCellAddress.Y
            End Get
            Set(ByVal value As Integer)
                MoveTo(value)
            End Set
        End Property

        ''' <summary>Index (in RootTable.Columns) of the current column.</summary>
        Public Property Col As Integer
            Get
                Dim c As GridEXColumn = CurrentColumn
                Return If(c Is Nothing, -1, c.Index)
            End Get
            Set(ByVal value As Integer)
                EnsureItems()
                If mRoot Is Nothing OrElse mView.CurrentCellAddress.Y < 0 Then Return
                For Each vc As DataGridViewColumn In mView.Columns
                    If vc.Tag Is mRoot.Columns(value) Then mView.CurrentCell = mView(vc.Index, mView.CurrentCellAddress.Y)
                Next
            End Set
        End Property

        Public ReadOnly Property CurrentColumn As GridEXColumn
            Get
                EnsureItems()
                If mView.CurrentCell Is Nothing Then Return Nothing
                Return CType(mView.Columns(mView.CurrentCell.ColumnIndex).Tag, GridEXColumn)
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                EnsureItems()
                Return mItems.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        ''' <summary>Position of the first row shown at the top.</summary>
        Public Property FirstRow As Integer
            Get
                EnsureItems()
                Return Math.Max(0, mView.FirstDisplayedScrollingRowIndex)
            End Get
            Set(ByVal value As Integer)
                EnsureItems()
                If value >= 0 AndAlso value < mView.RowCount Then
                    Try
                        mView.FirstDisplayedScrollingRowIndex = value
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        ''' <summary>The current row, or Nothing.</summary>
        Public Function GetRow() As GridEXRow
            Return GetRow(Row)
        End Function

        Public Function GetRow(ByVal position As Integer) As GridEXRow
            Dim it As Object = ItemAt(position)
            If it Is Nothing Then Return Nothing
            Return New GridEXRow(Me, it, position)
        End Function

        Public Function GetRows() As GridEXRow()
            EnsureItems()
            Dim a(mItems.Count - 1) As GridEXRow
            For i As Integer = 0 To a.Length - 1
                a(i) = New GridEXRow(Me, mItems(i), i)
            Next
            Return a
        End Function

        Public Function GetCheckedRows() As GridEXRow()
            Return Array.FindAll(GetRows(), Function(r) r.IsChecked)
        End Function

        Public Sub CheckAllRecords()
            SetAllChecked(True)
        End Sub

        Public Sub UnCheckAllRecords()
            SetAllChecked(False)
        End Sub

        Private Sub SetAllChecked(ByVal value As Boolean)
            EnsureItems()
            For Each it As Object In mItems
                State(it).Checked = value
            Next
            mView.Invalidate()
        End Sub

        ''' <summary>Value of the column with this key in the current row.</summary>
        Public Function GetValue(ByVal columnKey As String) As Object
            Return ItemValue(CurrentItem(), Column(columnKey))
        End Function

        Public ReadOnly Property SelectedItems As GridEXSelectedItemCollection
            Get
                Return New GridEXSelectedItemCollection(Me)
            End Get
        End Property

        Friend Function SelectedPositions() As List(Of Integer)
            EnsureItems()
            Dim l As New List(Of Integer)
            For Each r As DataGridViewRow In mView.SelectedRows
                If r.Index < mItems.Count Then l.Add(r.Index)
            Next
            l.Sort()
            Return l
        End Function

        ''' <summary>Selects (or deselects) the row at position; position -1 deselects all.</summary>
        Friend Sub SelectRow(ByVal position As Integer, ByVal selected As Boolean)
            EnsureItems()
            If position < 0 Then
                mView.ClearSelection()
            ElseIf position < mView.RowCount Then
                If selected AndAlso Not mView.MultiSelect Then mView.ClearSelection()
                mView.Rows(position).Selected = selected
            End If
        End Sub

        Public Sub MoveTo(ByVal position As Integer)
            EnsureItems()
            If position >= 0 AndAlso position < mView.RowCount Then SetCurrent(position, True)
        End Sub

        Public Sub MoveFirst()
            MoveTo(0)
        End Sub

        Public Sub MoveLast()
            MoveTo(RowCount - 1)
        End Sub

        Private Sub SetCurrent(ByVal position As Integer, ByVal selectIt As Boolean)
            If mView.Columns.Count = 0 OrElse position >= mView.RowCount Then Return
            Dim x As Integer = mView.CurrentCellAddress.X
            If x < 0 OrElse x >= mView.Columns.Count Then x = 0
            mBusy += 1
            Try
                mView.CurrentCell = mView(x, position)
                If selectIt Then mView.ClearSelection() : mView.Rows(position).Selected = True
            Catch ex As InvalidOperationException
            Finally
                mBusy -= 1
            End Try
            If mBusy = 0 Then OnSelectionChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Moves to the next row (from startRow, or the first/last row when startRow is -1, in direction 1 or -1)
        ''' whose column meets the test; False when none does.</summary>
        Public Function Find(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value As Object,
                             ByVal startRow As Integer, ByVal direction As Integer) As Boolean
            If column Is Nothing Then Return False
            Return Find(New GridEXFilterCondition(column, conditionOperator, value), startRow, direction)
        End Function

        Public Function Find(ByVal condition As GridEXFilterCondition, ByVal startRow As Integer, ByVal direction As Integer) As Boolean
            EnsureItems()
            If condition Is Nothing OrElse mItems.Count = 0 Then Return False
            Dim stp As Integer = If(direction < 0, -1, 1)
            Dim i As Integer = If(startRow < 0, If(stp > 0, 0, mItems.Count - 1), startRow)
            While i >= 0 AndAlso i < mItems.Count
                If condition.Matches(Me, mItems(i)) Then
                    SetCurrent(i, True)
                    Try
                        If Not mView.Rows(i).Displayed Then mView.FirstDisplayedScrollingRowIndex = i
                    Catch ex As InvalidOperationException
                    End Try
                    Return True
                End If
                i += stp
            End While
            Return False
        End Function

        Public Sub RemoveFilters()
            If mRoot IsNot Nothing Then mRoot.FilterCondition = Nothing
        End Sub

        Public Sub AutoSizeColumns()
            EnsureItems()
            mView.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            For Each vc As DataGridViewColumn In mView.Columns
                CType(vc.Tag, GridEXColumn).Width = vc.Width
            Next
        End Sub
#End Region

#Region "Editing"
        ''' <summary>The text box of the cell being edited, or Nothing.</summary>
        Public ReadOnly Property EditTextBox As TextBox
            Get
                Return TryCast(mView.EditingControl, TextBox)
            End Get
        End Property

        ''' <summary>Ends the edit in progress and stores a new row being added.</summary>
        Public Sub UpdateData()
            If mView.IsCurrentCellInEditMode Then mView.EndEdit()
            EndCustom(False)
            If mNewItem IsNot Nothing AndAlso mNewDirty Then
                If mAdding Then
                    StoreNewRow()
                Else
                    CommitNewRow()
                End If
            End If
        End Sub

        Public Sub CancelCurrentEdit()
            mView.CancelEdit()
            EndCustom(True)
        End Sub

        Private Sub StoreNewRow()
            Dim r As System.Data.DataRow = mNewItem
            mNewItem = Nothing : mNewDirty = False
            If r IsNot Nothing AndAlso r.RowState = DataRowState.Detached Then
                mBusy += 1
                Try
                    r.Table.Rows.Add(r)
                Finally
                    mBusy -= 1
                End Try
                RowsChanged() : EnsureItems()
                Dim i As Integer = mItems.FindIndex(Function(it) KeyOf(it) Is r)
                If i >= 0 Then SetCurrent(i, True)
            End If
        End Sub

        Private Sub CommitNewRow()
            Dim e As New CancelEventArgs
            mAdding = True
            ' AddingRecord sees the new row as the current row (GetRow), also when it is stored
            ' because the user went to another row.
            If mView.CurrentCellAddress.Y <> mItems.Count Then SetCurrent(mItems.Count, False)
            Try
                RaiseEvent AddingRecord(Me, e)
            Finally
                mAdding = False
            End Try
            If e.Cancel Then
                mNewItem = Nothing : mNewDirty = False : mView.Invalidate()
                Return
            End If
            StoreNewRow()
            RaiseEvent RecordAdded(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Deletes the selected rows (the current one when none is selected).</summary>
        Public Sub Delete()
            Dim del As New List(Of Object)
            For Each p As Integer In SelectedPositions()
                del.Add(mItems(p))
            Next
            If del.Count = 0 AndAlso CurrentItem() IsNot Nothing AndAlso CurrentItem() IsNot mNewItem Then del.Add(CurrentItem())
            If del.Count = 0 Then Return
            Dim e As New CancelEventArgs
            RaiseEvent DeletingRecords(Me, e)
            If e.Cancel Then Return
            mBusy += 1
            Try
                For Each it As Object In del
                    If TypeOf it Is DataRowView Then
                        CType(it, DataRowView).Row.Delete()
                    ElseIf mList IsNot Nothing AndAlso Not mList.IsReadOnly AndAlso Not mList.IsFixedSize Then
                        mList.Remove(it)
                    End If
                Next
            Finally
                mBusy -= 1
            End Try
            RowsChanged() : EnsureItems()
            RaiseEvent RecordsDeleted(Me, EventArgs.Empty)
        End Sub

        Private Sub mView_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles mView.CellValueNeeded
            Dim it As Object = RawItem(e.RowIndex)
            If it Is Nothing OrElse e.ColumnIndex >= mView.Columns.Count Then Return
            Dim c As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
            Dim s As RowState = State(it)
            Dim v As Object = ItemValue(it, c)
            If TypeOf mView.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.Value = IsTrue(v, c)
            ElseIf s.Texts.ContainsKey(c.Key) Then
                e.Value = s.Texts(c.Key)
            Else
                e.Value = If(v Is Nothing OrElse TypeOf v Is DBNull, "", Convert.ToString(v))
            End If
        End Sub

        Private Shared Function IsTrue(ByVal v As Object, ByVal c As GridEXColumn) As Boolean
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            If c.CheckBoxTrueValue IsNot Nothing AndAlso Not TypeOf c.CheckBoxTrueValue Is Boolean Then
                Return Convert.ToString(v) = Convert.ToString(c.CheckBoxTrueValue)
            End If
            Dim d As Double
            Return Double.TryParse(Convert.ToString(v), d) AndAlso d <> 0
        End Function

        Private Sub mView_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles mView.CellValuePushed
            Dim it As Object = RawItem(e.RowIndex)
            If it Is Nothing Then Return
            Dim c As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
            Dim v As Object = e.Value
            If TypeOf mView.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn AndAlso Not c.ActAsSelector Then
                v = If(CBool(v), c.CheckBoxTrueValue, c.CheckBoxFalseValue)
                If c.Type Is GetType(Boolean) Then v = CBool(e.Value)
            End If
            SetItemValue(it, c, v)
            If it Is mNewItem Then mNewDirty = True Else mRowDirty = True
            RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(c))
        End Sub

        Private Sub mView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mView.CurrentCellDirtyStateChanged
            If mView.IsCurrentCellDirty AndAlso TypeOf mView.CurrentCell Is DataGridViewCheckBoxCell Then mView.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ' Mono's DataGridView raises no RowValidated, only RowLeave (after the cell's value is pushed),
        ' so a row is stored on either; the second finds nothing left to store.
        Private Sub mView_RowValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mView.RowValidated, mView.RowLeave
            If mBusy > 0 Then Return
            If e.RowIndex = mItems.Count AndAlso mNewItem IsNot Nothing AndAlso mNewDirty Then
                BeginInvoke(New MethodInvoker(AddressOf UpdateData))
            ElseIf mRowDirty Then
                mRowDirty = False
                RaiseEvent RecordUpdated(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub mView_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles mView.CellBeginEdit
            Dim c As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
            If c.EditType <> EditType.Custom Then Return
            e.Cancel = True
            Dim row As GridEXRow = GetRow(e.RowIndex)
            Dim a As New InitCustomEditEventArgs(row, c, ItemValue(row.mItem, c), mEditChar, New GridEXFormatStyle With {.BackColor = mView.DefaultCellStyle.BackColor})
            mEditChar = ChrW(0)
            RaiseEvent InitCustomEdit(Me, a)
            If a.EditControl Is Nothing Then Return
            mCustomControl = a.EditControl : mCustomParent = a.EditControl.Parent : mCustomBounds = a.EditControl.Bounds
            mCustomCell = New Point(e.ColumnIndex, e.RowIndex)
            mCustomControl.Parent = mView
            mCustomControl.Bounds = mView.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            mCustomControl.Visible = True
            mCustomControl.BringToFront()
            mCustomControl.Focus()
            AddHandler mCustomControl.Leave, AddressOf Custom_Leave
            AddHandler mCustomControl.KeyDown, AddressOf Custom_KeyDown
        End Sub

        Private Sub Custom_Leave(ByVal sender As Object, ByVal e As EventArgs)
            EndCustom(False)
        End Sub

        Private Sub Custom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
                e.Handled = True
                EndCustom(e.KeyCode = Keys.Escape)
                mView.Focus()
            End If
        End Sub

        ''' <summary>Ends a custom edit: raises EndCustomEdit and stores the value the handler gives.</summary>
        Private Sub EndCustom(ByVal cancel As Boolean)
            Dim ctl As Control = mCustomControl
            If ctl Is Nothing Then Return
            mCustomControl = Nothing
            RemoveHandler ctl.Leave, AddressOf Custom_Leave
            RemoveHandler ctl.KeyDown, AddressOf Custom_KeyDown
            Dim row As GridEXRow = GetRow(mCustomCell.Y)
            If row IsNot Nothing Then
                Dim c As GridEXColumn = CType(mView.Columns(mCustomCell.X).Tag, GridEXColumn)
                Dim a As New EndCustomEditEventArgs(row, c, ItemValue(row.mItem, c), cancel)
                RaiseEvent EndCustomEdit(Me, a)
                If a.DataChanged AndAlso Not cancel Then
                    SetItemValue(row.mItem, c, a.Value)
                    RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(c))
                End If
            End If
            ctl.Visible = False
            ctl.Parent = mCustomParent
            ctl.Bounds = mCustomBounds
        End Sub

        Private Sub mView_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles mView.CellFormatting
            If mRoot Is Nothing OrElse mRoot.FormatConditions.Count = 0 Then Return
            Dim it As Object = RawItem(e.RowIndex)
            If it Is Nothing Then Return
            ' When a condition matches, only FontBold, BackColor and ForeColor are applied here.
            ' Font, BackColorGradient, TextAlignment and ButtonAppearance of a format condition
            ' are ignored, although the real GridEX honours its format style's other settings as
            ' well.
            For Each f As GridEXFormatCondition In mRoot.FormatConditions
                If f.Condition.Matches(Me, it) Then
                    If f.FormatStyle.FontBold = TriState.True Then e.CellStyle.Font = New Font(mView.Font, FontStyle.Bold)
                    If Not f.FormatStyle.BackColor.IsEmpty Then e.CellStyle.BackColor = f.FormatStyle.BackColor
                    If Not f.FormatStyle.ForeColor.IsEmpty Then e.CellStyle.ForeColor = f.FormatStyle.ForeColor
                End If
            Next
        End Sub

        Private Sub mView_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles mView.CellPainting
            If ExternalImageList Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim it As Object = RawItem(e.RowIndex)
            If it Is Nothing Then Return
            Dim i As Integer = -1
            If Not State(it).Images.TryGetValue(CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn).Key, i) OrElse i < 0 OrElse i >= ExternalImageList.Images.Count Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim img As Image = ExternalImageList.Images(i)
            e.Graphics.DrawImage(img, e.CellBounds.X + 2, e.CellBounds.Y + (e.CellBounds.Height - img.Height) \ 2, img.Width, img.Height)
            e.Handled = True
        End Sub

        Private Sub mView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles mView.DataError
            e.ThrowException = False
        End Sub

        Private Sub mView_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles mView.ColumnWidthChanged
            Dim c As GridEXColumn = TryCast(e.Column.Tag, GridEXColumn)
            If c IsNot Nothing AndAlso mBusy = 0 AndAlso c.Width <> e.Column.Width Then
                mBusy += 1
                c.Width = e.Column.Width
                mBusy -= 1
            End If
        End Sub

        ''' <summary>A header click sorts by that column (again: the other way round).</summary>
        Private Sub mView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mView.ColumnHeaderMouseClick
            If e.Button <> MouseButtons.Left OrElse Not AutomaticSort OrElse mRoot Is Nothing Then Return
            Dim c As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
            Dim order As SortOrder = SortOrder.Ascending
            If mRoot.SortKeys.Count > 0 AndAlso mRoot.SortKeys(0).Column Is c AndAlso mRoot.SortKeys(0).SortOrder = SortOrder.Ascending Then order = SortOrder.Descending
            mRoot.SortKeys.Clear()
            mRoot.SortKeys.Add(New GridEXSortKey(c, order))
            EnsureItems()
            RaiseEvent SortKeysChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub mView_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mView.SelectionChanged
            ' The rows are cleared when the grid is disposed; that is no change of selection.
            If mBusy = 0 AndAlso Not Disposing Then OnSelectionChanged(e)
        End Sub

        Protected Overridable Sub OnSelectionChanged(ByVal e As EventArgs)
            RaiseEvent SelectionChanged(Me, e)
        End Sub

        Private Sub mView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mView.KeyDown
            OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.Delete AndAlso Not mView.IsCurrentCellInEditMode AndAlso
                (AllowDelete = InheritableBoolean.True OrElse (mRoot IsNot Nothing AndAlso mRoot.AllowDelete = InheritableBoolean.True)) Then
                e.Handled = True : Delete()
            ElseIf e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z OrElse e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 Then
                mEditChar = ChrW(e.KeyValue)
            End If
        End Sub

        Private Sub mView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mView.KeyUp
            OnKeyUp(e)
        End Sub

        Private Sub mView_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles mView.KeyPress
            OnKeyPress(e)
        End Sub

        Private Sub mView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mView.Click
            OnClick(e)
        End Sub

        Private Sub mView_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mView.CellDoubleClick
            If e.RowIndex >= 0 Then OnDoubleClick(e)
        End Sub

        Private Sub mView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mView.MouseDown
            If e.Button = MouseButtons.Right Then
                Dim hit As DataGridView.HitTestInfo = mView.HitTest(e.X, e.Y)
                If hit.RowIndex >= 0 AndAlso Not mView.Rows(hit.RowIndex).Selected Then SetCurrent(hit.RowIndex, True)
            End If
            OnMouseDown(e)
        End Sub

        Private Sub mView_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mView.MouseUp
            OnMouseUp(e)
        End Sub

        Private Sub mView_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles mView.DragEnter
            OnDragEnter(e)
        End Sub

        Private Sub mView_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles mView.DragOver
            OnDragOver(e)
        End Sub

        Private Sub mView_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles mView.DragDrop
            OnDragDrop(e)
        End Sub

        ''' <summary>Focuses the grid's rows; True when they have the focus.</summary>
        Public Shadows Function Focus() As Boolean
            Return mView.Focus()
        End Function

        Public Shadows Sub [Select]()
            mView.Select()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            mView.Focus()
        End Sub
#End Region
    End Class

End Namespace
