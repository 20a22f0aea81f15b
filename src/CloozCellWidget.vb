' Draws tree cells with custom rules for connector lines, expansion indicators and text. Rows
' whose item is a cTreeRecords with ChildCount 0 are treated as leaves: they get no expansion
' widget, and no horizontal connector unless they sit deeper than the first indented level. All
' other items are treated as having children. Text is cut to its first line, and every position is
' passed through the RTL translation helpers before drawing.
Imports Infralution.Controls.VirtualTree
Imports Infralution.Controls
Imports VB = Microsoft.VisualBasic
Imports Clooz.MTreeLogic
Public Class CloozCellWidget
    Inherits CellWidget
    Sub New(ByVal rowWidget As RowWidget, ByVal column As Column)
        MyBase.New(rowWidget, column)
    End Sub
    Protected Overrides Sub PaintConnections(ByVal graphics As System.Drawing.Graphics, ByVal printing As Boolean)
        Dim I As Integer
        ' A pen is created on each paint and disposed at the end; when CreateConnectionPen returns
        ' Nothing, nothing is drawn.
        Dim pen As Pen = CreateConnectionPen(printing)
        If pen Is Nothing Then Exit Sub

        Dim isTreeRecord As Boolean
        Dim trRec As cTreeRecords
        isTreeRecord = True
        If TypeOf (Row.Item) Is cTreeRecords Then
            trRec = CType(Row.Item, cTreeRecords)
            If trRec.ChildCount = 0 Then isTreeRecord = False
        End If

        If Row.Level > 0 Then
            I = IIf(Tree.ShowRootRow, 0, 1)
            ' VB's And binds tighter than Or, so this reads "Level > I Or (indicator And not a
            ' leaf)". With the root hidden, a leaf at level 1 gets no line (1 > 1 is false), while
            ' a leaf at level 2 does.
            If Row.Level > I Or Row.ShowExpansionIndicator And isTreeRecord Then
                Dim X1, X2 As Integer
                Dim Y As Integer
                Y = ConnectY
                X1 = ConnectX(Row.Level - 1)
                ' The line runs from the parent level's connect point across one indent width plus
                ' offset, minus 8 pixels.
                X2 = X1 + Tree.IndentWidth + Tree.IndentOffset - 8
                graphics.DrawLine(pen, RtlTranslateX(X1), Y, RtlTranslateX(X2), Y)
            End If
        End If

        ' the row may not be a root node but it's parent is hidden and doesn't allow an indent change 
        ' we need to draw a connection between this row and the last visible row.
        If Not Row.ParentRow Is Nothing Then
            PaintVerticalConnections(graphics, pen, Row.ParentRow)
        End If

        pen.Dispose()

    End Sub
    Public Overrides Sub OnLayout()
        ' The child widgets are rebuilt on every layout, so the expansion widget appears only when
        ' the checks below pass this time.
        ChildWidgets.Clear()
        If Column Is RowWidget.MainColumn Then
            ' Add an expansion indicator
            Dim isTreeRecord As Boolean
            Dim trRec As cTreeRecords
            isTreeRecord = True
            If TypeOf (Row.Item) Is cTreeRecords Then
                trRec = CType(Row.Item, cTreeRecords)
                If trRec.ChildCount = 0 Then isTreeRecord = False
            End If

            If Row.ShowExpansionIndicator And isTreeRecord Then
                Dim loc As Point
                Dim expand As ExpansionWidget


                ' position the expansion widget to the left of the value
                loc = New Point(ConnectX(Me.Row.Level - 1), ConnectY)
                ' make sure the expansion widget position takes RTL layout into account                
                expand = RowWidget.ExpansionWidget
                expand.Location = RtlTranslatePoint(loc)

                Dim Bounds As Rectangle
                Bounds = expand.Bounds
                ' The expansion widget is added only if it has width and lies wholly inside the
                ' cell's RTL-translated bounds, so a narrow main column shows no indicator.
                If Bounds.Width > 0 And RtlTranslateRect(Me.Bounds).Contains(Bounds) Then
                    ChildWidgets.Add(expand)
                End If

            End If

        End If
        If Not EditorControl Is Nothing Then
            LayoutEditor()
        End If
        Dim CellD As CellData
        CellD = CellData
        ' Runs on every layout for every column, so all cells keep auto-fit height on.
        CellD.AutoFitHeight = True
    End Sub

    Protected Overrides Sub PaintText(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal style As Infralution.Controls.Style, ByVal text As String, ByVal printing As Boolean)
        bounds = RtlTranslateRect(bounds)
        Dim I As Integer
        ' "Line1" & vbCr & "Line2" is drawn as "Line1...". Rich-text cells go through
        ' PaintRichText, which is not given the shortened text.
        If text.Contains(vbCr) Then
            I = text.IndexOf(vbCr)
            text = text.Substring(0, I) & "..."
        End If
        If CellData.IsRichTextFormat Then
            PaintRichText(graphics, bounds)
        Else
            style.DrawString(graphics, text, bounds, printing)
        End If

    End Sub
End Class
