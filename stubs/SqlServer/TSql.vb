' Part of the stand-in for Microsoft SQL Server: turns the T-SQL the program sends into MariaDB's dialect
' ([names], dbo. and three-part names, N'', ISNULL and other functions, TOP, CAST/CONVERT types, DATEPART,
' + on strings, DELETE without FROM, UPDATE ... FROM, sys.databases, a, * FROM t).
Imports System.Text

''' <summary>A token, or a parenthesised group of tokens.</summary>
Class Node
    Public Text As String, Sp As Boolean, Kids As List(Of Node)
    Sub New(t As String, sp As Boolean, Optional kids As List(Of Node) = Nothing)
        Text = t : Me.Sp = sp : Me.Kids = kids
    End Sub
    Function Eq(ParamArray words As String()) As Boolean
        Return Kids Is Nothing AndAlso words.Any(Function(w) w.Equals(Text, StringComparison.OrdinalIgnoreCase))
    End Function
    ReadOnly Property IsWord As Boolean
        Get
            Return Kids Is Nothing AndAlso (Char.IsLetter(Text(0)) OrElse Text(0) = "_"c OrElse Text(0) = "`"c)
        End Get
    End Property
End Class

Module TSql
    ReadOnly Keywords As New HashSet(Of String)(("SELECT FROM WHERE AND OR NOT IN ON THEN ELSE WHEN CASE END AS LIKE IS EXISTS VALUES SET JOIN " &
        "INNER LEFT RIGHT OUTER CROSS FULL BY ORDER GROUP HAVING UNION ALL DISTINCT BETWEEN INTO ANY SOME INTERVAL LIMIT NULL TOP " &
        "UPDATE DELETE INSERT").Split(" "c), StringComparer.OrdinalIgnoreCase)
    ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "IFNULL"}, {"LEN", "CHAR_LENGTH"}, {"GETDATE", "NOW"}, {"CHARINDEX", "LOCATE"}, {"DATALENGTH", "LENGTH"},
        {"NEWID", "UUID"}, {"SCOPE_IDENTITY", "LAST_INSERT_ID"}, {"REPLICATE", "REPEAT"}, {"IIF", "IF"}, {"CEILING", "CEIL"}}
    ReadOnly StrFuncs As New HashSet(Of String)("CONCAT SUBSTRING LEFT RIGHT LTRIM RTRIM TRIM UPPER LOWER REPLACE REPEAT SPACE FORMAT CHAR NCHAR STR".Split(" "c), StringComparer.OrdinalIgnoreCase)
    ReadOnly NumFuncs As New HashSet(Of String)("SUM COUNT AVG ROUND ABS FLOOR CEIL POWER SQRT CHAR_LENGTH LENGTH LOCATE YEAR MONTH DAY DAYOFWEEK ROW_NUMBER".Split(" "c), StringComparer.OrdinalIgnoreCase)
    ReadOnly SetOptions As New HashSet(Of String)(("NOCOUNT FMTONLY NO_BROWSETABLE XACT_ABORT ANSI_NULLS ANSI_PADDING ANSI_WARNINGS ANSI_NULL_DFLT_ON " &
        "QUOTED_IDENTIFIER ARITHABORT CONCAT_NULL_YIELDS_NULL TEXTSIZE DATEFORMAT DATEFIRST LANGUAGE IMPLICIT_TRANSACTIONS CURSOR_CLOSE_ON_COMMIT " &
        "NUMERIC_ROUNDABORT LOCK_TIMEOUT DEADLOCK_PRIORITY TRANSACTION").Split(" "c), StringComparer.OrdinalIgnoreCase)

    ''' <summary>The statements of a T-SQL text in MariaDB's dialect. cls(name) tells of a column or @parameter:
    ''' 1 text, -1 number, 0 unknown.</summary>
    Function Translate(sql As String, cls As Func(Of String, Integer)) As List(Of String)
        Dim res As New List(Of String), st As New List(Of Node)
        For Each n In Lex(sql).Concat({New Node(";", False)})
            If Not n.Eq(";") Then st.Add(n) : Continue For
            ' The listed SET options, and SET TRANSACTION ISOLATION LEVEL with its four or five
            ' words, are removed here and have no effect, whereas SQL Server applies them to the
            ' session; a statement made only of such options sends nothing to MariaDB.
            While st.Count >= 3 AndAlso st(0).Eq("SET") AndAlso SetOptions.Contains(st(1).Text)
                st.RemoveRange(0, Math.Min(st.Count, If(st(1).Eq("TRANSACTION"), If(st.Count > 4 AndAlso st(4).Eq("READ", "REPEATABLE"), 6, 5), 3)))
            End While
            If st.Count > 0 Then
                Rewrite(st, cls)
                If st(0).Eq("DELETE") AndAlso st.Count > 1 AndAlso Not st(1).Eq("FROM") Then st.Insert(1, New Node("FROM", True))
                If st(0).Eq("UPDATE") Then UpdateFrom(st)
                res.Add(Emit(st))
            End If
            st = New List(Of Node)
        Next
        Return res
    End Function

    ''' <summary>A name without brackets, schema or database: [dbo].[X] -> X.</summary>
    Function Unquote(name As String) As String
        Return name.Split("."c).Last().Trim("["c, "]"c, "`"c, """"c)
    End Function

    Function Lex(s As String) As List(Of Node)
        Dim root As New List(Of Node), stack As New Stack(Of List(Of Node)), cur = root, i = 0, sp = False
        While i < s.Length
            Dim c = s(i), nx = If(i + 1 < s.Length, s(i + 1), " "c), j = i + 1, t As String
            If Char.IsWhiteSpace(c) Then sp = True : i += 1 : Continue While
            If c = "-"c AndAlso nx = "-"c Then
                j = s.IndexOf(ChrW(10), i) : i = If(j < 0, s.Length, j) : sp = True : Continue While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                j = s.IndexOf("*/", i + 2) : i = If(j < 0, s.Length, j + 2) : sp = True : Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                If c <> "'"c Then i += 1
                j = i + 1
                Do
                    Dim q = s.IndexOf("'"c, j)
                    If q < 0 Then j = s.Length : Exit Do
                    j = q + 1
                    If j < s.Length AndAlso s(j) = "'"c Then j += 1 Else Exit Do
                Loop
                t = s.Substring(i, j - i)
            ElseIf c = "["c OrElse c = """"c Then
                j = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1) + 1
                If j = 0 Then j = s.Length
                t = "`" & s.Substring(i + 1, j - i - 2) & "`"
            ElseIf Char.IsLetterOrDigit(c) OrElse "_@#$".IndexOf(c) >= 0 Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0 OrElse (s(j) = "."c AndAlso Char.IsDigit(c)))
                    j += 1
                End While
                t = s.Substring(i, j - i)
            Else
                If "<>!=|".IndexOf(c) >= 0 AndAlso "=>|".IndexOf(nx) >= 0 Then j += 1
                t = s.Substring(i, j - i)
            End If
            If t = "(" Then
                Dim g As New Node("(", sp AndAlso Not (cur.Count > 0 AndAlso cur.Last().IsWord AndAlso Not Keywords.Contains(cur.Last().Text)), New List(Of Node))
                cur.Add(g) : stack.Push(cur) : cur = g.Kids
            ElseIf t = ")" AndAlso stack.Count > 0 Then
                cur = stack.Pop()
            Else
                cur.Add(New Node(t, sp))
            End If
            sp = False : i = j
        End While
        Return root
    End Function

    Function Emit(l As List(Of Node)) As String
        Dim sb As New StringBuilder
        Emit(sb, l)
        Return sb.ToString()
    End Function

    Sub Emit(sb As StringBuilder, l As List(Of Node))
        For Each n In l
            If n.Sp AndAlso sb.Length > 0 Then sb.Append(" "c)
            If n.Kids Is Nothing Then sb.Append(n.Text) Else sb.Append("(") : Emit(sb, n.Kids) : sb.Append(")")
        Next
    End Sub

    Function W(t As String, Optional sp As Boolean = True) As Node
        Return New Node(t, sp)
    End Function

    ''' <summary>Rewrites one level (the groups inside first); TOP n becomes LIMIT n at the end of its level.</summary>
    Sub Rewrite(l As List(Of Node), cls As Func(Of String, Integer))
        For Each n In l
            If n.Kids IsNot Nothing Then Rewrite(n.Kids, cls)
        Next
        Dim limit As String = Nothing, i = 0
        While i < l.Count
            Dim n = l(i), nx = If(i + 1 < l.Count, l(i + 1), Nothing), fn = nx IsNot Nothing AndAlso nx.Kids IsNot Nothing AndAlso n.IsWord
            If n.Kids IsNot Nothing Then i += 1 : Continue While
            If n.Eq("dbo", "`dbo`") AndAlso nx IsNot Nothing AndAlso nx.Eq(".") AndAlso i + 2 < l.Count Then
                Dim s = i
                If i >= 2 AndAlso l(i - 1).Eq(".") AndAlso l(i - 2).IsWord Then s = i - 2
                l(i + 2).Sp = l(s).Sp : l.RemoveRange(s, i + 2 - s) : i = s : Continue While
            End If
            If fn AndAlso Renames.ContainsKey(n.Text) Then n.Text = Renames(n.Text)
            If n.Eq("@@IDENTITY") Then n.Text = "LAST_INSERT_ID()"
            If n.Eq("TOP") AndAlso nx IsNot Nothing Then
                limit = If(nx.Kids IsNot Nothing, Emit(nx.Kids), nx.Text)
                l.RemoveRange(i, 2)
                If i < l.Count Then l(i).Sp = True
                Continue While
            End If
            If n.Eq("*") AndAlso i > 0 AndAlso l(i - 1).Eq(",") AndAlso nx IsNot Nothing AndAlso nx.Eq("FROM", ",") Then
                ' a, * -> a, Table.*
                Dim f = l.FindIndex(i, Function(x) x.Eq("FROM"))
                If f > 0 AndAlso f + 1 < l.Count AndAlso l(f + 1).IsWord Then
                    Dim t = If(f + 2 < l.Count AndAlso l(f + 2).IsWord AndAlso Not Keywords.Contains(l(f + 2).Text) OrElse (f + 3 < l.Count AndAlso l(f + 2).Eq("AS")), l(f + If(l(f + 2).Eq("AS"), 3, 2)), l(f + 1))
                    n.Text = t.Text & ".*"
                End If
            End If
            If fn AndAlso n.Eq("DATEPART") AndAlso nx.Kids.Count > 2 Then
                Dim u = Unit(nx.Kids(0).Text)
                n.Text = If(u = "WEEKDAY", "DAYOFWEEK", u) : nx.Kids.RemoveRange(0, 2)
            ElseIf fn AndAlso n.Eq("DATEDIFF") AndAlso nx.Kids.Count > 2 Then
                n.Text = "TIMESTAMPDIFF" : nx.Kids(0).Text = Unit(nx.Kids(0).Text)
            ElseIf fn AndAlso n.Eq("DATEADD") Then
                Dim a = Args(nx.Kids)
                If a.Count = 3 Then
                    n.Text = "DATE_ADD"
                    nx.Kids = a(2).Concat({W(",", False), W("INTERVAL")}).Concat(a(1)).Concat({W(Unit(a(0)(0).Text))}).ToList()
                End If
            ElseIf fn AndAlso n.Eq("CAST") Then
                Dim k = nx.Kids.FindLastIndex(Function(x) x.Eq("AS"))
                If k > 0 Then nx.Kids = nx.Kids.Take(k + 1).Concat(MapType(nx.Kids.Skip(k + 1).ToList())).ToList()
            ElseIf fn AndAlso n.Eq("CONVERT") Then
                Dim a = Args(nx.Kids)
                ' A third CONVERT argument, the style, is dropped, so dates and numbers do not
                ' come out in the formats SQL Server gives for that style.
                If a.Count >= 2 Then
                    n.Text = "CAST"
                    Dim t = MapType(a(0))
                    t(0).Sp = True : a(1)(0).Sp = False
                    nx.Kids = a(1).Concat({W("AS")}).Concat(t).ToList()
                End If
            ElseIf n.Eq("sys") AndAlso i + 2 < l.Count AndAlso l(i + 1).Eq(".") AndAlso l(i + 2).Eq("databases") Then
                ' Every database listed here gets database_id 5, whereas SQL Server gives each
                ' database its own number.
                Dim g As New Node("(", n.Sp, Lex("SELECT SCHEMA_NAME AS name, 5 AS database_id FROM information_schema.SCHEMATA WHERE SCHEMA_NAME NOT IN ('mysql', 'information_schema', 'performance_schema', 'sys')"))
                l.RemoveRange(i, 3) : l.Insert(i, g)
                If i + 1 >= l.Count OrElse Not l(i + 1).IsWord OrElse (Keywords.Contains(l(i + 1).Text) AndAlso Not l(i + 1).Eq("AS")) Then l.Insert(i + 1, W("`databases`"))
            End If
            i += 1
        End While
        Concat(l, cls)
        If limit IsNot Nothing Then l.Add(W("LIMIT " & limit))
    End Sub

    Function Unit(part As String) As String
        Select Case part.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return "YEAR"
            Case "qq", "q", "quarter" : Return "QUARTER"
            Case "mm", "m", "month" : Return "MONTH"
            Case "dy", "y", "dayofyear" : Return "DAYOFYEAR"
            Case "wk", "ww", "week" : Return "WEEK"
            Case "dw", "w", "weekday" : Return "WEEKDAY"
            Case "hh", "hour" : Return "HOUR"
            Case "mi", "n", "minute" : Return "MINUTE"
            Case "ss", "s", "second" : Return "SECOND"
            ' An unknown datepart falls to DAY here, along with d, dd and day, whereas SQL Server
            ' rejects a datepart it does not know.
            Case Else : Return "DAY"
        End Select
    End Function

    ''' <summary>A T-SQL type (name and optional group) as a MariaDB CAST type.</summary>
    Function MapType(t As List(Of Node)) As List(Of Node)
        If t.Count = 0 Then Return t
        Dim r As String
        Select Case t(0).Text.Trim("`"c).ToLowerInvariant()
            Case "int", "bigint", "smallint", "tinyint", "bit" : r = "SIGNED"
            Case "float", "real" : r = "DOUBLE"
            Case "money", "smallmoney" : r = "DECIMAL(19,4)"
            Case "decimal", "numeric" : Return {W("DECIMAL", t(0).Sp), If(t.Count > 1, t(1), New Node("(", False, Lex("18,0")))}.ToList()
            ' The length group after these type names is dropped, so CAST(x AS varchar(5)) keeps
            ' the whole text, whereas SQL Server cuts the text to the length given.
            Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname" : r = "CHAR"
            Case "date" : r = "DATE"
            Case "datetime", "datetime2", "smalldatetime" : r = "DATETIME"
            Case "time" : r = "TIME"
            Case Else : Return t
        End Select
        Return {W(r, t(0).Sp)}.ToList()
    End Function

    ''' <summary>The comma-separated arguments of a group.</summary>
    Function Args(l As List(Of Node)) As List(Of List(Of Node))
        Dim res As New List(Of List(Of Node)) From {New List(Of Node)}
        For Each n In l
            If n.Eq(",") Then res.Add(New List(Of Node)) Else res.Last().Add(n)
        Next
        Return res
    End Function

    ''' <summary>End (exclusive) of the operand that starts at i, or i when none does.</summary>
    Function OpEnd(l As List(Of Node), i As Integer) As Integer
        If i >= l.Count Then Return i
        Dim n = l(i)
        If n.Kids IsNot Nothing Then Return i + 1
        If n.Eq("CASE") Then
            Dim depth = 0
            For k = i To l.Count - 1
                If l(k).Eq("CASE") Then depth += 1
                If l(k).Eq("END") Then depth -= 1 : If depth = 0 Then Return k + 1
            Next
            Return i
        End If
        If Keywords.Contains(n.Text) OrElse Not (n.IsWord OrElse n.Text(0) = "'"c OrElse n.Text(0) = "@"c OrElse Char.IsDigit(n.Text(0))) Then Return i
        Dim e = i + 1
        While e + 1 < l.Count AndAlso l(e).Eq(".") AndAlso l(e + 1).Kids Is Nothing : e += 2 : End While
        If e < l.Count AndAlso l(e).Kids IsNot Nothing AndAlso n.IsWord Then e += 1
        If e + 1 < l.Count AndAlso l(e).Eq("OVER") AndAlso l(e + 1).Kids IsNot Nothing Then e += 2
        Return e
    End Function

    ''' <summary>Start of the operand that ends at j (inclusive), or -1.</summary>
    Function OpStart(l As List(Of Node), j As Integer) As Integer
        Dim n = l(j)
        If n.Kids IsNot Nothing Then
            If j >= 2 AndAlso l(j - 1).Eq("OVER") AndAlso l(j - 2).Kids IsNot Nothing Then j -= 2
            Return If(j >= 1 AndAlso l(j - 1).IsWord AndAlso Not Keywords.Contains(l(j - 1).Text), j - 1, j)
        End If
        If n.Eq("END") Then
            Dim depth = 0
            For k = j To 0 Step -1
                If l(k).Eq("END") Then depth += 1
                If l(k).Eq("CASE") Then depth -= 1 : If depth = 0 Then Return k
            Next
            Return -1
        End If
        If Keywords.Contains(n.Text) OrElse Not (n.IsWord OrElse n.Text(0) = "'"c OrElse n.Text(0) = "@"c OrElse Char.IsDigit(n.Text(0))) Then Return -1
        While j >= 2 AndAlso l(j - 1).Eq(".") AndAlso l(j - 2).IsWord : j -= 2 : End While
        Return j
    End Function

    ''' <summary>What an operand holds: 2 a text literal, 1 text, -1 a number, 0 unknown.</summary>
    Function OpKind(l As List(Of Node), s As Integer, e As Integer, cls As Func(Of String, Integer)) As Integer
        Dim n = l(s)
        If n.Kids IsNot Nothing Then Return If(n.Kids.Count = 0, 0, OpKind(n.Kids, 0, Math.Max(1, OpEnd(n.Kids, 0)), cls))
        If n.Text(0) = "'"c Then Return 2
        If Char.IsDigit(n.Text(0)) Then Return -1
        If n.Text(0) = "@"c Then Return cls(n.Text)
        If n.Eq("CASE") Then
            For k = s + 1 To e - 2
                If l(k).Eq("THEN", "ELSE") AndAlso l(k + 1).Kids Is Nothing AndAlso l(k + 1).Text(0) = "'"c Then Return 1
            Next
            Return 0
        End If
        If e - s = 2 AndAlso l(s + 1).Kids IsNot Nothing Then
            If StrFuncs.Contains(n.Text) Then Return If(n.Eq("CONCAT"), 2, 1)
            If NumFuncs.Contains(n.Text) Then Return -1
            If n.Eq("CAST") Then Return If(l(s + 1).Kids.Last().Eq("CHAR"), 1, -1)
            If n.Eq("IFNULL", "COALESCE", "NULLIF", "MAX", "MIN") AndAlso l(s + 1).Kids.Count > 0 Then Return OpKind(l(s + 1).Kids, 0, Math.Max(1, OpEnd(l(s + 1).Kids, 0)), cls)
            Return 0
        End If
        Return cls(l(e - 1).Text.Trim("`"c))
    End Function

    ''' <summary>a + b + ... becomes CONCAT(a, b, ...) where an operand is a text literal, or text and none a number.</summary>
    Sub Concat(l As List(Of Node), cls As Func(Of String, Integer))
        Dim i = 1
        While i < l.Count
            If Not l(i).Eq("+") Then i += 1 : Continue While
            Dim s = OpStart(l, i - 1)
            If s < 0 Then i += 1 : Continue While
            Dim ops As New List(Of Tuple(Of Integer, Integer)) From {Tuple.Create(s, i)}, k = i
            While k < l.Count AndAlso l(k).Eq("+")
                Dim e = OpEnd(l, k + 1)
                If e <= k + 1 Then Exit While
                ops.Add(Tuple.Create(k + 1, e)) : k = e
            End While
            Dim kinds = ops.Select(Function(o) OpKind(l, o.Item1, o.Item2, cls)).ToList()
            If ops.Count > 1 AndAlso (kinds.Contains(2) OrElse (kinds.Contains(1) AndAlso Not kinds.Contains(-1))) Then
                Dim g As New Node("(", False, New List(Of Node))
                For Each o In ops
                    If g.Kids.Count > 0 Then g.Kids.Add(W(",", False))
                    Dim part = l.GetRange(o.Item1, o.Item2 - o.Item1)
                    part(0) = New Node(part(0).Text, g.Kids.Count > 0, part(0).Kids)
                    g.Kids.AddRange(part)
                Next
                Dim c = W("CONCAT", s > 0)
                l.RemoveRange(s, k - s) : l.Insert(s, c) : l.Insert(s + 1, g)
                i = s + 2
            Else
                i = k + 1
            End If
        End While
    End Sub

    ''' <summary>UPDATE t SET ... FROM t JOIN u ... WHERE ... becomes UPDATE t JOIN u ... SET ... WHERE ...</summary>
    Sub UpdateFrom(st As List(Of Node))
        Dim s = st.FindIndex(Function(x) x.Eq("SET"))
        Dim f = If(s < 0, -1, st.FindIndex(s, Function(x) x.Eq("FROM")))
        If f < 0 Then Return
        Dim wh = st.FindIndex(f, Function(x) x.Eq("WHERE"))
        If wh < 0 Then wh = st.Count
        Dim target = st.GetRange(1, s - 1), src = st.GetRange(f + 1, wh - f - 1), res As New List(Of Node) From {st(0)}
        If src.Count = 0 Then Return
        If Not src.Any(Function(x) x.Eq(target.Last().Text)) Then res.AddRange(target) : res.Add(W(",", False))
        src(0).Sp = True
        res.AddRange(src) : res.AddRange(st.GetRange(s, f - s)) : res.AddRange(st.GetRange(wh, st.Count - wh))
        st.Clear() : st.AddRange(res)
    End Sub
End Module
