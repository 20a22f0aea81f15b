' Stand-in for the Microsoft Jet 4.0 engine behind System.Data.OleDb (see OleDb.vb): turns the Jet SQL the
' program sends into SQLite SQL, keeps the saved queries ("stored procedures") in each file's MSysQueries
' table and runs the Jet DDL of the upgrade code (cDBUpgrade) on SQLite.
Imports System.Globalization
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Enum JetTokKind
        Word
        Name
        Str
        Num
        DateLit
        Param
        Op
    End Enum

    Friend Class JetTok
        Public Kind As JetTokKind
        Public Text As String
        Public Start As Integer
        Public Sub New(ByVal kind As JetTokKind, ByVal text As String, ByVal start As Integer)
            Me.Kind = kind : Me.Text = text : Me.Start = start
        End Sub
        Public Function Upper() As String
            If Kind = JetTokKind.Word Then Return Text.ToUpperInvariant()
            Return ""
        End Function
        Public Function IsOp(ByVal s As String) As Boolean
            Return Kind = JetTokKind.Op AndAlso Text = s
        End Function
    End Class

    Friend Enum JetAction
        Normal
        CreateProc
        DropProc
        DropIndex
        AlterColumn
        AddCounter
    End Enum

    ''' <summary>What one Jet statement becomes: SQLite text with @p0, @p1 … bound by position, or a catalogue/DDL action.</summary>
    Friend Class JetPlan
        Public Action As JetAction = JetAction.Normal
        Public Sql As String
        Public IsSelect As Boolean
        Public Slots As New List(Of String)
        Public Table As String
        Public Item As String
        Public Definition As String
        ' the columns the outermost select list names with AS, by position (those before any *)
        Public Aliases As New Dictionary(Of Integer, String)
    End Class

    Friend Class JetExpr
        Public Text As String
        Public Kind As Integer ' 0 unknown, 1 text, 2 number
        Public Simple As Boolean
        Public Name As String ' the column of a simple reference
        Public Sub New(ByVal text As String, ByVal kind As Integer, Optional ByVal simple As Boolean = False)
            Me.Text = text : Me.Kind = kind : Me.Simple = simple
        End Sub
    End Class

    Friend NotInheritable Class JetSql

        Private Shared ReadOnly ClauseWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "FROM", "WHERE", "GROUP", "BY", "HAVING", "ORDER", "UNION", "ALL", "AS", "ON", "INNER", "LEFT",
            "RIGHT", "OUTER", "FULL", "CROSS", "JOIN", "SET", "INSERT", "INTO", "VALUES", "UPDATE", "DELETE", "DISTINCT",
            "DISTINCTROW", "TOP", "PERCENT", "ASC", "DESC"}
        Private Shared ReadOnly OpWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "AND", "OR", "XOR", "NOT", "IS", "LIKE", "IN", "BETWEEN", "MOD"}

        ' state shared by a statement and the saved queries inlined into it
        Private ReadOnly mConn As OleDbConnection
        Private ReadOnly mSlots As List(Of String)
        Private ReadOnly mDepth As Integer
        ' state of this text
        Private mToks As List(Of JetTok)
        Private mPos As Integer
        Private mText As String
        Private ReadOnly mDeclared As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Private Sub New(ByVal conn As OleDbConnection, ByVal slots As List(Of String), ByVal depth As Integer)
            mConn = conn : mSlots = slots : mDepth = depth
        End Sub

#Region "Entry points"

        ''' <summary>Plans a command: its Jet text, or for StoredProcedure the saved query of that name.</summary>
        Public Shared Function Plan(ByVal conn As OleDbConnection, ByVal commandText As String, ByVal commandType As CommandType) As JetPlan
            Dim text As String = commandText
            If commandType = CommandType.StoredProcedure Then
                Dim name As String = commandText.Trim().TrimStart("["c).TrimEnd("]"c)
                text = conn.SavedQuery(name)
                If text Is Nothing Then Throw OleDbException.NotFound(name)
            End If
            Dim p As New JetPlan
            Dim j As New JetSql(conn, p.Slots, 0)
            j.Load(text)
            j.ReadParameters()
            Dim first As String = If(j.mPos < j.mToks.Count, j.mToks(j.mPos).Upper(), "")
            Select Case first
                Case "CREATE", "ALTER", "DROP"
                    j.PlanDdl(p)
                Case "VACUUM"
                    ' compaction of the file (MCommon.CompactAccessDB, in place of Jet's CompactDatabase)
                    p.Sql = "VACUUM"
                Case Else
                    If first = "UPDATE" Then j.RewriteUpdateJoin()
                    p.IsSelect = (first = "SELECT" OrElse (j.mPos < j.mToks.Count AndAlso j.mToks(j.mPos).IsOp("(")))
                    If first = "SELECT" Then j.ReadAliases(p.Aliases)
                    p.Sql = j.Seq(False)
                    If j.mPos < j.mToks.Count Then Throw OleDbException.Syntax(text)
            End Select
            Return p
        End Function

        Private Function Inline(ByVal name As String, ByVal sql As String) As String
            If mDepth > 16 Then Throw OleDbException.Syntax(name)
            Dim j As New JetSql(mConn, mSlots, mDepth + 1)
            j.Load(sql)
            j.ReadParameters()
            Dim s As String = j.Seq(False)
            If j.mPos < j.mToks.Count Then Throw OleDbException.Syntax(sql)
            Return s
        End Function

#End Region

#Region "Tokens"

        Private Sub Load(ByVal sql As String)
            mText = sql
            mToks = Tokenize(sql)
            mPos = 0
        End Sub

        Friend Shared Function Tokenize(ByVal s As String) As List(Of JetTok)
            Dim list As New List(Of JetTok)
            Dim i As Integer = 0
            Dim n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                Dim start As Integer = i
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder
                    i += 1
                    While i < n
                        If s(i) = c Then
                            If i + 1 < n AndAlso s(i + 1) = c Then
                                sb.Append(c) : i += 2
                            Else
                                Exit While
                            End If
                        Else
                            sb.Append(s(i)) : i += 1
                        End If
                    End While
                    i += 1
                    list.Add(New JetTok(JetTokKind.Str, sb.ToString(), start))
                ElseIf c = "["c Then
                    Dim e As Integer = s.IndexOf("]"c, i)
                    If e < 0 Then e = n
                    Dim inner As String = s.Substring(i + 1, e - i - 1)
                    i = e + 1
                    If inner.StartsWith("@") Then
                        list.Add(New JetTok(JetTokKind.Param, inner, start))
                    ElseIf inner.Contains(".") Then
                        ' [qrySyncID.SyncID]: Jet reads the dot as a qualifier
                        Dim parts() As String = inner.Split("."c)
                        For k As Integer = 0 To parts.Length - 1
                            If k > 0 Then list.Add(New JetTok(JetTokKind.Op, ".", start))
                            list.Add(New JetTok(JetTokKind.Name, parts(k), start))
                        Next
                    Else
                        list.Add(New JetTok(JetTokKind.Name, inner, start))
                    End If
                ElseIf c = "#"c Then
                    Dim e As Integer = s.IndexOf("#"c, i + 1)
                    If e < 0 Then e = n
                    list.Add(New JetTok(JetTokKind.DateLit, s.Substring(i + 1, e - i - 1), start))
                    i = e + 1
                ElseIf c = "?"c Then
                    list.Add(New JetTok(JetTokKind.Param, "", start))
                    i += 1
                ElseIf c = "@"c Then
                    i += 1
                    If i < n AndAlso s(i) = "@"c Then i += 1
                    While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c)
                        i += 1
                    End While
                    Dim w As String = s.Substring(start, i - start)
                    list.Add(New JetTok(If(w.StartsWith("@@"), JetTokKind.Word, JetTokKind.Param), w, start))
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c Then
                    While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c)
                        i += 1
                    End While
                    Dim w As String = s.Substring(start, i - start)
                    If Char.IsDigit(c) AndAlso IsAllDigits(w) Then
                        If i + 1 < n AndAlso s(i) = "."c AndAlso Char.IsDigit(s(i + 1)) Then
                            i += 1
                            While i < n AndAlso Char.IsDigit(s(i))
                                i += 1
                            End While
                        End If
                        list.Add(New JetTok(JetTokKind.Num, s.Substring(start, i - start), start))
                    Else
                        If i < n AndAlso s(i) = "$"c Then i += 1 : w &= "$"
                        list.Add(New JetTok(JetTokKind.Word, w, start))
                    End If
                Else
                    Dim two As String = If(i + 1 < n, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" Then
                        list.Add(New JetTok(JetTokKind.Op, two, start)) : i += 2
                    ElseIf c = "!"c Then
                        list.Add(New JetTok(JetTokKind.Op, ".", start)) : i += 1
                    Else
                        list.Add(New JetTok(JetTokKind.Op, c.ToString(), start)) : i += 1
                    End If
                End If
            End While
            Return list
        End Function

        Private Shared Function IsAllDigits(ByVal w As String) As Boolean
            For Each ch As Char In w
                If Not Char.IsDigit(ch) Then Return False
            Next
            Return True
        End Function

        Private Function Cur() As JetTok
            If mPos < mToks.Count Then Return mToks(mPos)
            Return New JetTok(JetTokKind.Op, "", mText.Length)
        End Function

        Private Function Peek(ByVal ahead As Integer) As JetTok
            If mPos + ahead < mToks.Count Then Return mToks(mPos + ahead)
            Return New JetTok(JetTokKind.Op, "", mText.Length)
        End Function

        Private Function AtEnd() As Boolean
            Return mPos >= mToks.Count
        End Function

        Private Sub Expect(ByVal op As String)
            If Not Cur().IsOp(op) Then Throw OleDbException.Syntax(mText)
            mPos += 1
        End Sub

        Friend Shared Function Quote(ByVal name As String) As String
            Return "[" & name & "]"
        End Function

        Private Shared Function Lit(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Private Function Slot(ByVal key As String) As String
            Dim k As Integer = -1
            If key <> "" Then k = mSlots.FindIndex(Function(x) String.Equals(x, key, StringComparison.OrdinalIgnoreCase))
            If k < 0 Then
                mSlots.Add(If(key = "", "?" & mSlots.Count.ToString(), key))
                k = mSlots.Count - 1
            End If
            Return "@p" & k.ToString()
        End Function

        ''' <summary>Reads a leading "PARAMETERS a Type, b Type;": the declared names take the first positions.</summary>
        Private Sub ReadParameters()
            If Cur().Upper() <> "PARAMETERS" Then Return
            mPos += 1
            Dim atItem As Boolean = True
            Dim depth As Integer = 0
            While Not AtEnd() AndAlso Not (depth = 0 AndAlso Cur().IsOp(";"))
                Dim t As JetTok = Cur()
                If t.IsOp("(") Then depth += 1
                If t.IsOp(")") Then depth -= 1
                If depth = 0 AndAlso t.IsOp(",") Then
                    atItem = True
                ElseIf atItem Then
                    mDeclared.Add(t.Text)
                    Slot(t.Text)
                    atItem = False
                End If
                mPos += 1
            End While
            If Not AtEnd() Then mPos += 1
        End Sub

        ''' <summary>The columns the select list at mPos names with AS, by position, up to the first * or FROM.</summary>
        Private Sub ReadAliases(ByVal aliases As Dictionary(Of Integer, String))
            Dim depth As Integer = 0
            Dim column As Integer = 0
            For i As Integer = mPos + 1 To mToks.Count - 2
                Dim t As JetTok = mToks(i)
                If t.IsOp("(") Then depth += 1
                If t.IsOp(")") Then depth -= 1
                If depth = 0 Then
                    If t.IsOp("*") OrElse t.Upper() = "FROM" Then Return
                    If t.IsOp(",") Then column += 1
                    If t.Upper() = "AS" Then aliases(column) = mToks(i + 1).Text
                End If
            Next
        End Sub

#End Region

#Region "Statements"

        ''' <summary>
        ''' A run of clauses up to ")" or the end. fromMode: table references here may be saved queries.
        ''' </summary>
        Private Function Seq(ByVal fromMode As Boolean) As String
            Dim sb As New StringBuilder
            Dim inSelect As Boolean = False
            Dim setTarget As Boolean = False
            Dim setMode As Boolean = False
            Dim orderMode As Boolean = False
            Dim compound As Boolean = False
            Dim column As Integer = 0
            Dim limit As String = Nothing
            While Not AtEnd()
                Dim t As JetTok = Cur()
                If t.IsOp(")") Then Exit While
                If t.IsOp(";") Then mPos += 1 : Continue While
                If t.IsOp(",") Then
                    sb.Append(", ") : mPos += 1
                    If inSelect Then column += 1
                    If setMode Then setTarget = True
                    Continue While
                End If
                If t.IsOp("(") AndAlso fromMode Then
                    mPos += 1
                    Dim inner As String = Seq(True)
                    Expect(")")
                    sb.Append("(").Append(inner).Append(") ")
                    Continue While
                End If
                Dim u As String = t.Upper()
                If ClauseWords.Contains(u) AndAlso Not IsCallWord(u) Then
                    mPos += 1
                    Select Case u
                        Case "SELECT"
                            sb.Append("SELECT ")
                            inSelect = True : fromMode = False : setMode = False : column = 0
                            Do
                                Dim v As String = Cur().Upper()
                                ' DISTINCTROW is dropped here, so a join that repeats the rows of
                                ' its first table keeps the repeats, unlike Jet, where DISTINCTROW
                                ' leaves out records that are duplicates as a whole.
                                If v = "DISTINCTROW" Then
                                    mPos += 1
                                ElseIf v = "DISTINCT" Then
                                    sb.Append("DISTINCT ") : mPos += 1
                                ElseIf v = "TOP" Then
                                    mPos += 1
                                    limit = Cur().Text : mPos += 1
                                    ' PERCENT is skipped and the number becomes a row count: TOP
                                    ' 10 PERCENT of 200 rows gives 10 rows here (LIMIT 10), unlike
                                    ' Jet, which returns 10 percent, 20 rows. Jet's TOP also
                                    ' returns every row tied with the last one in the ORDER BY,
                                    ' while LIMIT cuts at the count.
                                    If Cur().Upper() = "PERCENT" Then mPos += 1
                                Else
                                    Exit Do
                                End If
                            Loop
                        Case "FROM", "JOIN"
                            sb.Append(u).Append(" ")
                            inSelect = False : setMode = False : fromMode = True
                        Case "AS"
                            sb.Append("AS ")
                            sb.Append(Quote(Cur().Text)).Append(" ")
                            mPos += 1
                        Case "DELETE"
                            sb.Append("DELETE ")
                            While Not AtEnd() AndAlso Cur().Upper() <> "FROM"
                                mPos += 1
                            End While
                        Case "INTO"
                            sb.Append("INTO ").Append(Quote(Cur().Text)).Append(" ")
                            mPos += 1
                            If Cur().IsOp("(") Then
                                mPos += 1
                                sb.Append("(")
                                While Not AtEnd() AndAlso Not Cur().IsOp(")")
                                    If Cur().IsOp(",") Then sb.Append(", ") Else sb.Append(Quote(Cur().Text))
                                    mPos += 1
                                End While
                                Expect(")")
                                sb.Append(") ")
                            End If
                        Case "SET"
                            sb.Append("SET ")
                            setMode = True : setTarget = True : fromMode = False
                        Case "INNER", "LEFT", "RIGHT", "OUTER", "FULL", "CROSS", "ALL", "DISTINCT", "ASC", "DESC", "BY", "INSERT", "UPDATE", "VALUES"
                            sb.Append(u).Append(" ")
                        Case Else ' WHERE GROUP HAVING ORDER UNION
                            sb.Append(u).Append(" ")
                            inSelect = False : setMode = False : fromMode = False
                            orderMode = (u = "ORDER")
                            If u = "UNION" Then compound = True
                    End Select
                    Continue While
                End If
                If u = "ON" Then
                    sb.Append("ON ") : mPos += 1 : fromMode = False
                    Continue While
                End If
                If setMode AndAlso setTarget AndAlso (t.Kind = JetTokKind.Word OrElse t.Kind = JetTokKind.Name) Then
                    ' SET tbl.col = …: SQLite takes the bare column
                    Dim last As String = t.Text
                    mPos += 1
                    While Cur().IsOp(".")
                        mPos += 1
                        last = Cur().Text : mPos += 1
                    End While
                    sb.Append(Quote(last)).Append(" ")
                    setTarget = False
                    Continue While
                End If
                If fromMode AndAlso (t.Kind = JetTokKind.Word OrElse t.Kind = JetTokKind.Name) AndAlso Not Peek(1).IsOp(".") AndAlso Not Peek(1).IsOp("(") Then
                    mPos += 1
                    Dim saved As String = mConn.SavedQuery(t.Text)
                    If saved Is Nothing Then
                        sb.Append(Quote(t.Text)).Append(" ")
                    Else
                        sb.Append("(").Append(Inline(t.Text, saved)).Append(") ")
                        Dim nx As JetTok = Cur()
                        Dim aliased As Boolean = nx.Kind = JetTokKind.Name OrElse nx.Upper() = "AS" OrElse
                            (nx.Kind = JetTokKind.Word AndAlso Not ClauseWords.Contains(nx.Text) AndAlso Not OpWords.Contains(nx.Text) AndAlso nx.Upper() <> "ON")
                        If Not aliased Then sb.Append("AS ").Append(Quote(t.Text)).Append(" ")
                    End If
                    Continue While
                End If
                Dim e As JetExpr = ParseExpr(0)
                If orderMode AndAlso compound AndAlso e.Name IsNot Nothing Then
                    ' Jet sorts a UNION by the output column's name, qualified or not
                    sb.Append(Quote(e.Name)).Append(" ")
                Else
                    sb.Append(e.Text).Append(" ")
                End If
                If inSelect AndAlso Cur().Upper() <> "AS" Then
                    If Not e.Simple Then
                        ' Jet names an unnamed expression after its position: Expr1000, Expr1001 …
                        sb.Append("AS ").Append(Quote("Expr" & (1000 + column).ToString())).Append(" ")
                    ElseIf e.Name IsNot Nothing AndAlso e.Text.Contains("].[") Then
                        ' named outright, so that ORDER BY of a UNION finds the column by its name
                        sb.Append("AS ").Append(Quote(e.Name)).Append(" ")
                    End If
                End If
                If mPos < mToks.Count AndAlso Cur() Is t Then
                    ' a token no clause or expression takes: pass it on and let SQLite judge
                    sb.Append(t.Text).Append(" ") : mPos += 1
                End If
            End While
            If limit IsNot Nothing Then sb.Append("LIMIT ").Append(limit).Append(" ")
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' UPDATE a INNER JOIN b ON c [INNER JOIN d ON e] SET … WHERE w  →  UPDATE a SET … FROM b, d WHERE (c) AND (e) AND (w);
        ''' brackets round the first join, (a INNER JOIN b ON c) INNER JOIN d ON e, change nothing in an inner join and go.
        ''' </summary>
        Private Sub RewriteUpdateJoin()
            While mPos + 1 < mToks.Count AndAlso mToks(mPos + 1).IsOp("(")
                Dim level As Integer = 0, close As Integer = -1
                For k As Integer = mPos + 1 To mToks.Count - 1
                    If mToks(k).IsOp("(") Then level += 1
                    If mToks(k).IsOp(")") Then level -= 1
                    If level = 0 Then close = k : Exit For
                Next
                If close < 0 Then Return
                mToks.RemoveAt(close)
                mToks.RemoveAt(mPos + 1)
            End While
            Dim depth As Integer = 0
            Dim targetEnd As Integer = -1, setAt As Integer = -1, whereAt As Integer = -1
            Dim tables As New List(Of List(Of JetTok)), conds As New List(Of List(Of JetTok))
            Dim part As List(Of JetTok) = Nothing
            For k As Integer = mPos + 1 To mToks.Count - 1
                Dim t As JetTok = mToks(k)
                If t.IsOp("(") Then depth += 1
                If t.IsOp(")") Then depth -= 1
                Dim u As String = t.Upper()
                If depth = 0 AndAlso setAt < 0 Then
                    If u = "SET" Then setAt = k : Continue For
                    If u = "INNER" OrElse u = "JOIN" Then
                        If targetEnd < 0 Then targetEnd = k
                        part = Nothing
                        If u = "JOIN" Then part = New List(Of JetTok) : tables.Add(part)
                        Continue For
                    End If
                    If u = "ON" Then part = New List(Of JetTok) : conds.Add(part) : Continue For
                ElseIf depth = 0 AndAlso u = "WHERE" AndAlso whereAt < 0 Then
                    whereAt = k
                End If
                If setAt < 0 AndAlso part IsNot Nothing Then part.Add(t)
            Next
            If tables.Count = 0 OrElse conds.Count = 0 OrElse setAt < 0 Then Return
            Dim r As New List(Of JetTok)
            r.AddRange(mToks.GetRange(mPos, targetEnd - mPos))
            Dim stopSet As Integer = If(whereAt < 0, mToks.Count, whereAt)
            r.AddRange(mToks.GetRange(setAt, stopSet - setAt))
            r.Add(New JetTok(JetTokKind.Word, "FROM", 0))
            For i As Integer = 0 To tables.Count - 1
                If i > 0 Then r.Add(New JetTok(JetTokKind.Op, ",", 0))
                r.AddRange(tables(i))
            Next
            r.Add(New JetTok(JetTokKind.Word, "WHERE", 0))
            For i As Integer = 0 To conds.Count - 1
                If i > 0 Then r.Add(New JetTok(JetTokKind.Word, "AND", 0))
                r.Add(New JetTok(JetTokKind.Op, "(", 0))
                r.AddRange(conds(i))
                r.Add(New JetTok(JetTokKind.Op, ")", 0))
            Next
            If whereAt >= 0 Then
                r.Add(New JetTok(JetTokKind.Word, "AND", 0))
                r.Add(New JetTok(JetTokKind.Op, "(", 0))
                r.AddRange(mToks.GetRange(whereAt + 1, mToks.Count - whereAt - 1))
                r.Add(New JetTok(JetTokKind.Op, ")", 0))
            End If
            mToks = r
            mPos = 0
        End Sub

#End Region

#Region "Expressions"

        ''' <summary>Left( and Right( are the string functions, LEFT JOIN / RIGHT JOIN the joins.</summary>
        Private Function IsCallWord(ByVal u As String) As Boolean
            Return (u = "LEFT" OrElse u = "RIGHT" OrElse u = "LEFT$" OrElse u = "RIGHT$") AndAlso Peek(1).IsOp("(")
        End Function

        Private Shared Function BinaryPrec(ByVal t As JetTok, ByVal nx As JetTok) As Integer
            If t.Kind = JetTokKind.Op Then
                Select Case t.Text
                    Case "=", "<>", "<", ">", "<=", ">=" : Return 5
                    Case "&" : Return 6
                    Case "+", "-" : Return 7
                    Case "\" : Return 9
                    Case "*", "/" : Return 10
                End Select
            ElseIf t.Kind = JetTokKind.Word Then
                Select Case t.Upper()
                    Case "OR" : Return 1
                    Case "XOR" : Return 2
                    Case "AND" : Return 3
                    Case "IS", "LIKE", "IN", "BETWEEN" : Return 5
                    Case "NOT"
                        Dim v As String = nx.Upper()
                        If v = "LIKE" OrElse v = "IN" OrElse v = "BETWEEN" Then Return 5
                    Case "MOD" : Return 8
                End Select
            End If
            Return -1
        End Function

        Private Function ParseExpr(ByVal minPrec As Integer) As JetExpr
            Dim left As JetExpr = ParseUnary()
            If left.Text = "" Then Return left
            Do
                Dim t As JetTok = Cur()
                Dim prec As Integer = BinaryPrec(t, Peek(1))
                If prec < 0 OrElse prec < minPrec Then Exit Do
                mPos += 1
                Dim u As String = If(t.Kind = JetTokKind.Word, t.Upper(), t.Text)
                Dim neg As String = ""
                If u = "NOT" Then neg = "NOT " : u = Cur().Upper() : mPos += 1
                Select Case u
                    Case "IS"
                        If Cur().Upper() = "NOT" Then neg = "NOT " : mPos += 1
                        If Cur().Upper() <> "NULL" Then Throw OleDbException.Syntax(mText)
                        mPos += 1
                        left = New JetExpr("(" & left.Text & " IS " & neg & "NULL)", 2)
                    Case "IN"
                        Expect("(")
                        Dim inner As String = Seq(False)
                        Expect(")")
                        left = New JetExpr("(" & left.Text & " " & neg & "IN (" & inner & "))", 2)
                    Case "BETWEEN"
                        Dim a As JetExpr = ParseExpr(6)
                        If Cur().Upper() <> "AND" Then Throw OleDbException.Syntax(mText)
                        mPos += 1
                        Dim b As JetExpr = ParseExpr(6)
                        left = New JetExpr("(" & left.Text & " " & neg & "BETWEEN " & a.Text & " AND " & b.Text & ")", 2)
                    Case "LIKE"
                        Dim pat As JetTok = Cur()
                        Dim right As JetExpr
                        If pat.Kind = JetTokKind.Str Then
                            mPos += 1
                            ' Only * and ? of a quoted pattern become SQLite's % and _. Jet's #
                            ' (one digit) and [list] ranges stay literal text here, and a % or _
                            ' in the pattern acts as a SQLite wildcard where Jet reads it
                            ' literally. A pattern given as a parameter or column is passed
                            ' unchanged, and SQLite's LIKE ignores case only for ASCII letters.
                            right = New JetExpr(Lit(pat.Text.Replace("*", "%").Replace("?", "_")), 1)
                        Else
                            right = ParseExpr(6)
                        End If
                        left = New JetExpr("(" & left.Text & " " & neg & "LIKE " & right.Text & ")", 2)
                    Case Else
                        Dim right As JetExpr = ParseExpr(prec + 1)
                        left = Combine(u, left, right)
                End Select
            Loop
            Return left
        End Function

        Private Shared Function Combine(ByVal op As String, ByVal l As JetExpr, ByVal r As JetExpr) As JetExpr
            Select Case op
                Case "&"
                    ' Each Null side becomes '', so Null & Null gives '' here where Jet gives
                    ' Null; with only one Null side the result matches Jet.
                    Return New JetExpr("(ifnull(" & l.Text & ",'') || ifnull(" & r.Text & ",''))", 1)
                Case "+"
                    If l.Kind = 2 AndAlso r.Kind = 2 Then Return New JetExpr("(" & l.Text & " + " & r.Text & ")", 2)
                    If l.Kind = 1 AndAlso r.Kind = 1 Then Return New JetExpr("(" & l.Text & " || " & r.Text & ")", 1)
                    ' Jet joins two texts and adds anything else: decided on the values
                    Return New JetExpr("JETADD(" & l.Text & ", " & r.Text & ")", 0)
                Case "/"
                    Return New JetExpr("(CAST(" & l.Text & " AS REAL) / " & r.Text & ")", 2)
                Case "\"
                    Return New JetExpr("(CAST(round(" & l.Text & ") AS INTEGER) / CAST(round(" & r.Text & ") AS INTEGER))", 2)
                Case "MOD"
                    ' SQLite's % truncates both operands to integers, so 5.7 Mod 3 gives 2 here,
                    ' while Jet first rounds 5.7 to 6 and gives 0.
                    Return New JetExpr("(" & l.Text & " % " & r.Text & ")", 2)
                Case "AND", "OR"
                    Return New JetExpr("(" & l.Text & " " & op & " " & r.Text & ")", 2)
                Case "XOR"
                    Return New JetExpr("((" & l.Text & " <> 0) <> (" & r.Text & " <> 0))", 2)
                Case Else ' comparisons, - *
                    Return New JetExpr("(" & l.Text & " " & op & " " & r.Text & ")", 2)
            End Select
        End Function

        Private Function ParseUnary() As JetExpr
            Dim t As JetTok = Cur()
            If t.IsOp("-") Then
                mPos += 1
                Return New JetExpr("(-" & ParseExpr(11).Text & ")", 2)
            ElseIf t.IsOp("+") Then
                mPos += 1
                Return ParseExpr(11)
            ElseIf t.Upper() = "NOT" Then
                mPos += 1
                Return New JetExpr("(NOT " & ParseExpr(5).Text & ")", 2)
            End If
            Return ParsePrimary()
        End Function

        Private Function ParsePrimary() As JetExpr
            Dim t As JetTok = Cur()
            Select Case t.Kind
                Case JetTokKind.Str
                    mPos += 1
                    Return New JetExpr(Lit(t.Text), 1)
                Case JetTokKind.Num
                    mPos += 1
                    Return New JetExpr(t.Text, 2)
                Case JetTokKind.DateLit
                    mPos += 1
                    Return New JetExpr(Lit(JetDate(t.Text)), 0)
                Case JetTokKind.Param
                    mPos += 1
                    Return New JetExpr(Slot(t.Text), 0)
                Case JetTokKind.Op
                    If t.Text = "*" Then
                        mPos += 1
                        Return New JetExpr("*", 0, True)
                    ElseIf t.Text = "(" Then
                        mPos += 1
                        If Cur().Upper() = "SELECT" Then
                            Dim q As String = Seq(False)
                            Expect(")")
                            Return New JetExpr("(" & q & ")", 0)
                        End If
                        Dim e As JetExpr = ParseExpr(0)
                        If Cur().IsOp(")") Then
                            mPos += 1
                            Return New JetExpr("(" & e.Text & ")", e.Kind)
                        End If
                        Dim rest As String = Seq(False)
                        Expect(")")
                        Return New JetExpr("(" & e.Text & " " & rest & ")", 0)
                    End If
                    Return New JetExpr("", 0)
            End Select
            ' Word or Name
            Dim u As String = t.Upper()
            If t.Kind = JetTokKind.Word Then
                Select Case u
                    Case "NULL" : mPos += 1 : Return New JetExpr("NULL", 0)
                    Case "TRUE", "YES" : mPos += 1 : Return New JetExpr("-1", 2)
                    Case "FALSE", "NO" : mPos += 1 : Return New JetExpr("0", 2)
                    Case "@@IDENTITY" : mPos += 1 : Return New JetExpr("last_insert_rowid()", 2)
                    Case "EXISTS"
                        mPos += 1
                        Return New JetExpr("EXISTS " & ParsePrimary().Text, 2)
                End Select
                If IsCallWord(u) Then Return ParseCall()
                If ClauseWords.Contains(u) OrElse OpWords.Contains(u) OrElse u = "ON" Then Return New JetExpr("", 0)
                If Peek(1).IsOp("(") Then Return ParseCall()
            End If
            mPos += 1
            If Not Cur().IsOp(".") AndAlso mDeclared.Contains(t.Text) Then Return New JetExpr(Slot(t.Text), 0)
            Dim sb As New StringBuilder(Quote(t.Text))
            Dim last As String = t.Text
            While Cur().IsOp(".")
                mPos += 1
                If Cur().IsOp("*") Then
                    sb.Append(".*")
                    last = Nothing
                Else
                    sb.Append(".").Append(Quote(Cur().Text))
                    last = Cur().Text
                End If
                mPos += 1
            End While
            Dim r As New JetExpr(sb.ToString(), 0, True)
            r.Name = last
            Return r
        End Function

        Private Function ParseCall() As JetExpr
            Dim name As String = Cur().Text
            mPos += 2
            Dim args As New List(Of JetExpr)
            Dim distinct As String = ""
            If Cur().Upper() = "DISTINCT" Then distinct = "DISTINCT " : mPos += 1
            While Not Cur().IsOp(")")
                If AtEnd() Then Throw OleDbException.Syntax(mText)
                args.Add(ParseExpr(0))
                If Cur().IsOp(",") Then mPos += 1 Else Exit While
            End While
            Expect(")")
            Dim a As New List(Of String)
            For Each x As JetExpr In args
                a.Add(x.Text)
            Next
            Dim fn As String = name.ToUpperInvariant()
            Dim textResult As Boolean = fn.EndsWith("$")
            fn = fn.TrimEnd("$"c)
            Select Case fn
                Case "IIF"
                    Return New JetExpr("(CASE WHEN " & a(0) & " THEN " & a(1) & " ELSE " & a(2) & " END)", If(args(1).Kind = args(2).Kind, args(1).Kind, 0))
                Case "SWITCH"
                    Dim sb As New StringBuilder("(CASE")
                    For i As Integer = 0 To a.Count - 2 Step 2
                        sb.Append(" WHEN ").Append(a(i)).Append(" THEN ").Append(a(i + 1))
                    Next
                    Return New JetExpr(sb.Append(" END)").ToString(), 0)
                Case "NZ"
                    Return New JetExpr("ifnull(" & a(0) & ", " & If(a.Count > 1, a(1), "''") & ")", 0)
                Case "ISNULL"
                    Return New JetExpr("(CASE WHEN " & a(0) & " IS NULL THEN -1 ELSE 0 END)", 2)
                Case "LEFT"
                    Return New JetExpr("substr(" & a(0) & ", 1, " & a(1) & ")", 1)
                Case "RIGHT"
                    Return New JetExpr("(CASE WHEN " & a(1) & " > 0 THEN substr(" & a(0) & ", -(" & a(1) & ")) ELSE '' END)", 1)
                Case "MID"
                    Return New JetExpr("substr(" & String.Join(", ", a) & ")", 1)
                Case "LEN"
                    Return New JetExpr("length(" & a(0) & ")", 2)
                Case "UCASE"
                    Return New JetExpr("upper(" & a(0) & ")", 1)
                Case "LCASE"
                    Return New JetExpr("lower(" & a(0) & ")", 1)
                Case "TRIM", "LTRIM", "RTRIM"
                    Return New JetExpr(fn.ToLowerInvariant() & "(" & a(0) & ")", 1)
                Case "SPACE"
                    Return New JetExpr("printf('%*s', " & a(0) & ", '')", 1)
                Case "INSTR"
                    ' Always case-insensitive, and only the first two arguments are used. InStr(3,
                    ' s, t) is read here as the position of s in 3, unlike Jet, where the first of
                    ' three arguments is the start position and a fourth chooses the comparison.
                    Return New JetExpr("instr(upper(" & a(0) & "), upper(" & a(1) & "))", 2)
                Case "CLNG", "CINT"
                    ' SQLite's round takes a half away from zero, so CLng(2.5) gives 3 and
                    ' CInt(-2.5) gives -3 here, where Jet rounds a half to the even number (2 and
                    ' -2). There is no range check either, so CInt(40000) gives 40000 instead of
                    ' Jet's overflow error.
                    Return New JetExpr("CAST(round(" & a(0) & ") AS INTEGER)", 2)
                Case "CSTR"
                    Return New JetExpr("CAST(" & a(0) & " AS TEXT)", 1)
                Case "CDBL"
                    Return New JetExpr("CAST(" & a(0) & " AS REAL)", 2)
                Case "CDATE"
                    ' CDate returns its argument unchanged, so CDate('1/2/2000') stays that text
                    ' here, while Jet turns it into a date value; Year() or a comparison on it
                    ' then works on text, not on a date.
                    Return New JetExpr(a(0), 0)
                Case "YEAR"
                    Return New JetExpr("CAST(strftime('%Y', " & a(0) & ") AS INTEGER)", 2)
                Case "MONTH"
                    Return New JetExpr("CAST(strftime('%m', " & a(0) & ") AS INTEGER)", 2)
                Case "DAY"
                    Return New JetExpr("CAST(strftime('%d', " & a(0) & ") AS INTEGER)", 2)
                Case "NOW"
                    Return New JetExpr("strftime('%Y-%m-%d %H:%M:%S', 'now', 'localtime')", 0)
                Case "DATE"
                    Return New JetExpr("strftime('%Y-%m-%d 00:00:00', 'now', 'localtime')", 0)
                Case "FORMAT"
                    Return New JetExpr("JETFORMAT(" & a(0) & ", " & If(a.Count > 1, a(1), "''") & ")", 1)
                Case "COUNT", "SUM", "AVG", "MIN", "MAX"
                    ' Jet's SQL rejects COUNT(DISTINCT x); here the DISTINCT is kept and SQLite
                    ' counts the distinct values.
                    Return New JetExpr(fn & "(" & distinct & String.Join(", ", a) & ")", 2)
            End Select
            Return New JetExpr(name & "(" & distinct & String.Join(", ", a) & ")", If(textResult, 1, 0))
        End Function

        ''' <summary>#m/d/yyyy [h:nn:ss]# (Jet reads US order) → 'yyyy-MM-dd HH:mm:ss'</summary>
        Private Function JetDate(ByVal s As String) As String
            Dim d As Date
            If Not Date.TryParse(s, CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.AllowWhiteSpaces, d) Then Throw OleDbException.Syntax(mText)
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

#End Region

#Region "DDL"

        Private Function RestText() As String
            If AtEnd() Then Return ""
            Return mText.Substring(Cur().Start).Trim().TrimEnd(";"c).Trim()
        End Function

        Private Function NameAt() As String
            Dim t As JetTok = Cur()
            If t.Kind = JetTokKind.Op Then Throw OleDbException.Syntax(mText)
            mPos += 1
            Return t.Text
        End Function

        Private Sub PlanDdl(ByVal p As JetPlan)
            Dim verb As String = Cur().Upper()
            mPos += 1
            Dim unique As Boolean = False
            If Cur().Upper() = "UNIQUE" Then unique = True : mPos += 1
            Dim what As String = Cur().Upper()
            mPos += 1
            Select Case verb & " " & what
                Case "CREATE TABLE"
                    Dim table As String = NameAt()
                    Expect("(")
                    Dim defs As New List(Of String)
                    Do
                        defs.Add(ColumnDef(table))
                        If Cur().IsOp(",") Then mPos += 1 Else Exit Do
                    Loop
                    Expect(")")
                    p.Sql = "CREATE TABLE " & Quote(table) & " (" & String.Join(", ", defs) & ")"
                Case "DROP TABLE"
                    p.Sql = "DROP TABLE " & Quote(NameAt())
                Case "CREATE INDEX"
                    Dim index As String = NameAt()
                    If Cur().Upper() <> "ON" Then Throw OleDbException.Syntax(mText)
                    mPos += 1
                    Dim table As String = NameAt()
                    Expect("(")
                    Dim cols As New List(Of String)
                    While Not AtEnd() AndAlso Not Cur().IsOp(")")
                        Dim t As JetTok = Cur()
                        If t.IsOp(",") Then
                            cols.Add(",")
                        ElseIf t.Upper() = "ASC" OrElse t.Upper() = "DESC" Then
                            cols.Add(" " & t.Upper())
                        Else
                            cols.Add(Quote(t.Text))
                        End If
                        mPos += 1
                    End While
                    Expect(")")
                    While Not AtEnd()
                        ' WITH PRIMARY makes the index the key; SQLite can only add it as a unique index
                        If Cur().Upper() = "PRIMARY" Then unique = True
                        mPos += 1
                    End While
                    p.Sql = "CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & Quote(table & "_" & index) & " ON " & Quote(table) & " (" & String.Join("", cols) & ")"
                Case "DROP INDEX"
                    p.Action = JetAction.DropIndex
                    p.Item = NameAt()
                    If Cur().Upper() = "ON" Then mPos += 1 : p.Table = NameAt()
                Case "CREATE PROC", "CREATE PROCEDURE"
                    p.Action = JetAction.CreateProc
                    p.Item = NameAt()
                    Dim pars As String = ""
                    If Cur().IsOp("(") Then
                        Dim open As Integer = Cur().Start
                        Dim depth As Integer = 0
                        Do
                            If Cur().IsOp("(") Then depth += 1
                            If Cur().IsOp(")") Then depth -= 1
                            mPos += 1
                        Loop Until depth = 0 OrElse AtEnd()
                        pars = mText.Substring(open + 1, Peek(-1).Start - open - 1).Trim()
                    End If
                    If Cur().Upper() <> "AS" Then Throw OleDbException.Syntax(mText)
                    mPos += 1
                    p.Definition = If(pars = "", "", "PARAMETERS " & pars & "; ") & RestText()
                    mPos = mToks.Count
                Case "DROP PROC", "DROP PROCEDURE"
                    p.Action = JetAction.DropProc
                    p.Item = NameAt()
                Case "ALTER TABLE"
                    Dim table As String = NameAt()
                    Dim op As String = Cur().Upper()
                    mPos += 1
                    If Cur().Upper() = "COLUMN" Then mPos += 1
                    Select Case op
                        Case "ADD"
                            If IsCounter(Peek(1).Upper()) Then
                                p.Action = JetAction.AddCounter
                                p.Table = table
                                p.Item = NameAt()
                                mPos = mToks.Count
                            Else
                                Dim def As String = ColumnDef(table)
                                ' SQLite adds no NOT NULL column without a default; Jet leaves the old rows empty
                                If def.Contains(" NOT NULL") AndAlso Not def.Contains(" DEFAULT ") Then def = def.Replace(" NOT NULL", "")
                                p.Sql = "ALTER TABLE " & Quote(table) & " ADD COLUMN " & def
                            End If
                        Case "DROP"
                            p.Sql = "ALTER TABLE " & Quote(table) & " DROP COLUMN " & Quote(NameAt())
                        Case "ALTER"
                            p.Action = JetAction.AlterColumn
                            p.Table = table
                            p.Item = Cur().Text
                            p.Definition = ColumnDef(table)
                        Case Else
                            Throw OleDbException.Syntax(mText)
                    End Select
                Case Else
                    Throw OleDbException.Syntax(mText)
            End Select
            If Cur().IsOp(";") Then mPos += 1
            If Not AtEnd() Then Throw OleDbException.Syntax(mText)
        End Sub

        Private Shared Function IsCounter(ByVal u As String) As Boolean
            Return u = "COUNTER" OrElse u = "AUTOINCREMENT" OrElse u = "AUTONUMBER" OrElse u = "IDENTITY"
        End Function

        ''' <summary>One column of CREATE TABLE / ADD / ALTER COLUMN, or a table constraint, with the type named per the database contract.</summary>
        Private Function ColumnDef(ByVal table As String) As String
            Dim sb As New StringBuilder
            Dim first As String = Cur().Upper()
            Dim counter As Boolean = False
            If first = "CONSTRAINT" OrElse first = "PRIMARY" OrElse first = "UNIQUE" OrElse first = "FOREIGN" Then
                ' a table constraint: keep it, names in brackets
            Else
                sb.Append(Quote(NameAt()))
                Dim type As String = Cur().Upper()
                mPos += 1
                Dim size As String = Nothing
                If Cur().IsOp("(") Then
                    mPos += 1
                    size = Cur().Text
                    While Not AtEnd() AndAlso Not Cur().IsOp(")")
                        mPos += 1
                    End While
                    Expect(")")
                End If
                counter = IsCounter(type)
                sb.Append(" ").Append(SqliteType(type, size))
            End If
            Dim depth As Integer = 0
            While Not AtEnd()
                Dim t As JetTok = Cur()
                If depth = 0 AndAlso (t.IsOp(",") OrElse t.IsOp(")") OrElse t.IsOp(";")) Then Exit While
                If t.IsOp("(") Then depth += 1
                If t.IsOp(")") Then depth -= 1
                mPos += 1
                If counter AndAlso (t.Upper() = "PRIMARY" OrElse t.Upper() = "KEY") Then Continue While
                If counter AndAlso t.Upper() = "CONSTRAINT" Then mPos += 1 : Continue While
                Select Case t.Kind
                    Case JetTokKind.Name : sb.Append(" ").Append(Quote(t.Text))
                    Case JetTokKind.Str : sb.Append(" ").Append(Lit(t.Text))
                    Case JetTokKind.Word
                        If t.Upper() = "CONSTRAINT" OrElse t.Upper() = "REFERENCES" Then
                            sb.Append(" ").Append(t.Upper()).Append(" ").Append(Quote(Cur().Text))
                            mPos += 1
                        Else
                            sb.Append(" ").Append(t.Text)
                        End If
                    Case Else : sb.Append(" ").Append(t.Text)
                End Select
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Jet DDL type → the declared type of the database contract.</summary>
        Private Shared Function SqliteType(ByVal type As String, ByVal size As String) As String
            Select Case type
                Case "COUNTER", "AUTOINCREMENT", "AUTONUMBER", "IDENTITY" : Return "INTEGER PRIMARY KEY AUTOINCREMENT"
                Case "INT", "INTEGER", "LONG", "INTEGER4" : Return "LONG"
                Case "SHORT", "SMALLINT", "INTEGER2" : Return "SHORT"
                Case "BYTE", "TINYINT", "INTEGER1" : Return "BYTE"
                Case "BIT", "YESNO", "LOGICAL", "BOOLEAN" : Return "YESNO"
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP" : Return "DATETIME"
                Case "NUMBER", "DOUBLE", "FLOAT", "FLOAT8" : Return "DOUBLE"
                Case "SINGLE", "REAL", "FLOAT4" : Return "SINGLE"
                Case "CURRENCY", "MONEY" : Return "CURRENCY"
                Case "TEXT", "CHAR", "VARCHAR", "CHARACTER", "STRING", "NCHAR", "NVARCHAR", "ALPHANUMERIC"
                    If size Is Nothing Then size = "255"
                    ' SQLite keeps the size only as part of the declared type and stores longer
                    ' text unchanged, while Jet refuses a value longer than the field. NOCASE also
                    ' folds only ASCII letters, so 'é' and 'É' compare unequal here.
                    Return "TEXT(" & size & ") COLLATE NOCASE"
                Case "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT" : Return "MEMO COLLATE NOCASE"
                Case "LONGBINARY", "OLEOBJECT", "GENERAL", "IMAGE", "BINARY", "VARBINARY" : Return "LONGBINARY"
                Case "GUID", "UNIQUEIDENTIFIER" : Return "GUID"
            End Select
            Return type & If(size Is Nothing, "", "(" & size & ")")
        End Function

#End Region

#Region "Catalogue and DDL actions"

        Private Const CatalogueDdl As String = "CREATE TABLE IF NOT EXISTS MSysQueries (Name TEXT NOT NULL PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL)"

        Private Shared Function Run(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using cmd As New SqliteCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.Add(New SqliteParameter("@v" & i.ToString(), values(i)))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Shared Function Rows(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As List(Of String)
            Dim list As New List(Of String)
            Using cmd As New SqliteCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.Add(New SqliteParameter("@v" & i.ToString(), values(i)))
                Next
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        list.Add(If(r.IsDBNull(0), Nothing, r.GetString(0)))
                    End While
                End Using
            End Using
            Return list
        End Function

        Friend Shared Function SavedQuery(ByVal conn As SqliteConnection, ByVal name As String) As String
            If Rows(conn, "SELECT name FROM sqlite_master WHERE type = 'table' AND name = 'MSysQueries'").Count = 0 Then Return Nothing
            Dim list As List(Of String) = Rows(conn, "SELECT SQL FROM MSysQueries WHERE Name = @v0", name)
            If list.Count = 0 Then Return Nothing
            Return list(0)
        End Function

        ''' <summary>Runs a catalogue or DDL action that is more than one SQLite statement.</summary>
        Friend Shared Sub RunAction(ByVal conn As SqliteConnection, ByVal p As JetPlan)
            Select Case p.Action
                Case JetAction.CreateProc
                    Run(conn, CatalogueDdl)
                    If Rows(conn, "SELECT Name FROM MSysQueries WHERE Name = @v0", p.Item).Count > 0 Then Throw OleDbException.Exists(p.Item)
                    Run(conn, "INSERT INTO MSysQueries (Name, SQL) VALUES (@v0, @v1)", p.Item, p.Definition)
                Case JetAction.DropProc
                    Dim n As Integer = 0
                    If SavedQuery(conn, p.Item) IsNot Nothing Then n = Run(conn, "DELETE FROM MSysQueries WHERE Name = @v0", p.Item)
                    If n = 0 Then Throw OleDbException.NotFound(p.Item)
                Case JetAction.DropIndex
                    Dim found As List(Of String) = Rows(conn, "SELECT name FROM sqlite_master WHERE type = 'index' AND sql IS NOT NULL AND (@v0 IS NULL OR tbl_name = @v0 COLLATE NOCASE) AND (name = @v1 COLLATE NOCASE OR name = @v0 || '_' || @v1 COLLATE NOCASE)", p.Table, p.Item)
                    If found.Count = 0 Then Throw OleDbException.NotFound(p.Item)
                    Run(conn, "DROP INDEX " & Quote(found(0)))
                Case JetAction.AddCounter
                    ' SQLite adds no key column to a filled table: the counter is kept by a trigger
                    Run(conn, "ALTER TABLE " & Quote(p.Table) & " ADD COLUMN " & Quote(p.Item) & " COUNTER")
                    Run(conn, "UPDATE " & Quote(p.Table) & " SET " & Quote(p.Item) & " = rowid")
                    Run(conn, "CREATE TRIGGER " & Quote(p.Table & "_" & p.Item & "_counter") & " AFTER INSERT ON " & Quote(p.Table) &
                        " WHEN NEW." & Quote(p.Item) & " IS NULL BEGIN UPDATE " & Quote(p.Table) & " SET " & Quote(p.Item) &
                        " = NEW.rowid WHERE rowid = NEW.rowid; END")
                Case JetAction.AlterColumn
                    AlterColumn(conn, p)
            End Select
        End Sub

        ''' <summary>ALTER COLUMN: SQLite keeps no such statement, so the table is built again with the new declaration.</summary>
        Private Shared Sub AlterColumn(ByVal conn As SqliteConnection, ByVal p As JetPlan)
            Dim ddl As List(Of String) = Rows(conn, "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @v0 COLLATE NOCASE", p.Table)
            If ddl.Count = 0 Then Throw OleDbException.NotFound(p.Table)
            Dim sql As String = ddl(0)
            Dim open As Integer = sql.IndexOf("("c)
            Dim close As Integer = sql.LastIndexOf(")"c)
            Dim parts As List(Of String) = SplitTop(sql.Substring(open + 1, close - open - 1))
            Dim k As Integer = parts.FindIndex(Function(x) String.Equals(FirstName(x), p.Item, StringComparison.OrdinalIgnoreCase))
            If k < 0 Then Throw OleDbException.NotFound(p.Item)
            Dim old As String = parts(k).ToUpperInvariant()
            Dim def As String = p.Definition
            If old.Contains("PRIMARY KEY") AndAlso Not def.Contains("PRIMARY KEY") Then def &= " PRIMARY KEY" & If(old.Contains("AUTOINCREMENT"), " AUTOINCREMENT", "")
            parts(k) = def
            Dim tmp As String = p.Table & "_alter"
            Dim extras As List(Of String) = Rows(conn, "SELECT sql FROM sqlite_master WHERE type IN ('index', 'trigger') AND tbl_name = @v0 COLLATE NOCASE AND sql IS NOT NULL", p.Table)
            Run(conn, "SAVEPOINT jet_alter")
            Try
                Run(conn, "CREATE TABLE " & Quote(tmp) & " (" & String.Join(", ", parts) & ")")
                Run(conn, "INSERT INTO " & Quote(tmp) & " SELECT * FROM " & Quote(p.Table))
                Run(conn, "DROP TABLE " & Quote(p.Table))
                Run(conn, "ALTER TABLE " & Quote(tmp) & " RENAME TO " & Quote(p.Table))
                For Each x As String In extras
                    Run(conn, x)
                Next
                Run(conn, "RELEASE jet_alter")
            Catch
                Run(conn, "ROLLBACK TO jet_alter")
                Run(conn, "RELEASE jet_alter")
                Throw
            End Try
        End Sub

        Private Shared Function SplitTop(ByVal s As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim depth As Integer = 0
            Dim quote As Char = Nothing
            Dim start As Integer = 0
            For i As Integer = 0 To s.Length - 1
                Dim c As Char = s(i)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    quote = c
                ElseIf c = "["c Then
                    quote = "]"c
                ElseIf c = "("c Then
                    depth += 1
                ElseIf c = ")"c Then
                    depth -= 1
                ElseIf c = ","c AndAlso depth = 0 Then
                    parts.Add(s.Substring(start, i - start).Trim())
                    start = i + 1
                End If
            Next
            parts.Add(s.Substring(start).Trim())
            Return parts
        End Function

        Private Shared Function FirstName(ByVal def As String) As String
            If def = "" Then Return ""
            Dim c As Char = def(0)
            Dim close As Char = If(c = "["c, "]"c, If(c = """"c OrElse c = "`"c, c, " "c))
            If close = " "c Then
                Dim e As Integer = def.IndexOfAny({" "c, vbTab(0), "("c})
                Return If(e < 0, def, def.Substring(0, e))
            End If
            Dim k As Integer = def.IndexOf(close, 1)
            Return If(k < 0, def.Substring(1), def.Substring(1, k - 1))
        End Function

#End Region

    End Class

    ''' <summary>Jet's + : two texts are joined, anything else is added; Null gives Null.</summary>
    <SqliteFunction(Name:="JETADD", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetAddFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim a As Object = args(0), b As Object = args(1)
            If a Is Nothing OrElse b Is Nothing OrElse TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return DBNull.Value
            If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
            If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
            Return Convert.ToDouble(a, CultureInfo.InvariantCulture) + Convert.ToDouble(b, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Jet's Format(value, pattern), with the patterns of Visual Basic's Format.</summary>
    <SqliteFunction(Name:="JETFORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormatFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim v As Object = args(0)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim d As Date
            If TypeOf v Is String AndAlso Date.TryParseExact(CStr(v), OleDbDataReader.DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then v = d
            Return Microsoft.VisualBasic.Strings.Format(v, If(TypeOf args(1) Is String, CStr(args(1)), ""))
        End Function
    End Class

End Namespace
