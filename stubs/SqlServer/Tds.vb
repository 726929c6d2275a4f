' Stand-in for Microsoft SQL Server: listens on 127.0.0.1 for TDS as System.Data.SqlClient speaks it and hands
' every statement on to MariaDB (one MariaDB connection per client connection); TSql.vb turns T-SQL into MariaDB's dialect.
' Usage: SqlServer.exe [port] [MariaDB connection string]; defaults come from the appSettings Port and MariaDB.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Threading
Imports MySqlConnector

Module Program
    Public MariaDb As String

    Sub Main(args As String())
        Dim cfg = System.Configuration.ConfigurationManager.AppSettings
        Dim port = CInt(If(args.Length > 0, args(0), If(cfg("Port"), "1433")))
        MariaDb = If(args.Length > 1, args(1), cfg("MariaDB"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port)
        Do
            Dim s As New Session(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module

''' <summary>Little-endian writer of TDS data.</summary>
Class Buf
    Inherits MemoryStream
    Sub B(v As Integer)
        WriteByte(CByte(v And &HFF))
    End Sub
    Sub I16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub Bytes(a As Byte())
        Write(a, 0, a.Length)
    End Sub
    Sub BVar(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVar(s As String)
        I16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    ''' <summary>A token whose body has a 2-byte length.</summary>
    Sub Token(t As Integer, body As Buf)
        B(t) : I16(CInt(body.Length)) : Bytes(body.ToArray())
    End Sub
End Class

''' <summary>Little-endian reader of a TDS message.</summary>
Class Rd
    ReadOnly D As Byte()
    Public P As Integer
    Sub New(d As Byte(), Optional p As Integer = 0)
        Me.D = d : Me.P = p
    End Sub
    Function More() As Boolean
        Return P < D.Length
    End Function
    Function Peek() As Integer
        Return D(P)
    End Function
    Function B() As Integer
        P += 1 : Return D(P - 1)
    End Function
    Function U16() As Integer
        P += 2 : Return BitConverter.ToUInt16(D, P - 2)
    End Function
    Function I32() As Integer
        P += 4 : Return BitConverter.ToInt32(D, P - 4)
    End Function
    Function I64() As Long
        P += 8 : Return BitConverter.ToInt64(D, P - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Array.Copy(D, P, a, 0, n) : P += n
        Return a
    End Function
    Function Str(chars As Integer) As String
        P += chars * 2 : Return Encoding.Unicode.GetString(D, P - chars * 2, chars * 2)
    End Function
    ''' <summary>A partially length-prefixed value; Nothing for NULL.</summary>
    Function Plp() As Byte()
        If I64() = -1 Then Return Nothing
        Dim m As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            m.Write(D, P, n) : P += n
        Loop
        Return m.ToArray()
    End Function
    ''' <summary>Skips ALL_HEADERS at the start of a batch, RPC or transaction request.</summary>
    Sub SkipHeaders()
        Dim n = BitConverter.ToInt32(D, 0)
        If n >= 4 AndAlso n <= D.Length Then P = n
    End Sub
End Class

''' <summary>One client connection and its MariaDB connection.</summary>
Class Session
    Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}  ' SQL_Latin1_General_CP1_CI_AS
    Shared TxCount As Long
    ReadOnly Sock As TcpClient, Net As Stream
    Dim Db As MySqlConnection, Out As New Buf, PacketSize As Integer = 4096, Tx As Long, Failed As Boolean
    ReadOnly Pars As New List(Of MySqlParameter), StrPars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ReadOnly StrCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase), NumCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ReadOnly Procs As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

    Sub New(c As TcpClient)
        Sock = c : Net = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type = 0, status = 0
                Dim msg = Receive(type, status)
                If msg Is Nothing Then Exit Do
                ' A reset-connection flag only rolls back an open transaction here, whereas SQL
                ' Server also resets the rest of the session, such as its SET options and
                ' temporary tables.
                If (status And &H18) <> 0 AndAlso Tx <> 0 Then Quiet("ROLLBACK") : Tx = 0
                Dim r As New Rd(msg)
                Failed = False
                Try
                    Dispatch(type, r, msg)
                Catch ex As Exception When Db IsNot Nothing AndAlso Not TypeOf ex Is IOException
                    Out = New Buf : SendError(3000, ex.Message) : Done(&HFD, 2, 0, 0)
                End Try
                Send()
            Loop
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        Finally
            Sock.Close()
            If Db IsNot Nothing Then Db.Dispose()
        End Try
    End Sub

    Sub Dispatch(type As Integer, r As Rd, msg As Byte())
        Select Case type
            Case &H12 : PreLogin()
            Case &H10 : Login(r)
            Case 1
                r.SkipHeaders()
                Exec(r.Str((msg.Length - r.P) \ 2), &HFD)
                Done(&HFD, If(Failed, 2, 0), 0, 0)
            Case 3 : Rpc(r)
            Case &HE : TransMgr(r)
            ' An attention is acknowledged without cancelling anything, since the request before
            ' it has already run to its end before this message is read; SQL Server stops the
            ' request that is running.
            Case 6 : Done(&HFD, &H20, 0, 0)
            Case Else : SendError(3000, "Unsupported request " & type) : Done(&HFD, 2, 0, 0)
        End Select
    End Sub

    Function Receive(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim m As New MemoryStream, h(7) As Byte
        Do
            If Not Fill(h) Then Return Nothing
            type = h(0) : status = status Or h(1)
            Dim body(h(2) * 256 + h(3) - 9) As Byte
            If Not Fill(body) Then Return Nothing
            m.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return m.ToArray()
        Loop
    End Function

    Function Fill(a As Byte()) As Boolean
        Dim got = 0
        While got < a.Length
            Dim k = Net.Read(a, got, a.Length - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    ''' <summary>Sends the reply built in Out as packets of the agreed size.</summary>
    Sub Send()
        Dim data = Out.ToArray(), m As New MemoryStream, pos = 0, id = 1
        Out = New Buf
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim h As Byte() = {4, CByte(If(pos + n >= data.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            m.Write(h, 0, 8) : m.Write(data, pos, n)
            pos += n : id += 1
        Loop While pos < data.Length
        m.WriteTo(Net)
    End Sub

    Sub PreLogin()
        ' VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
        Dim opts = {New Byte() {11, 0, 11, &HB8, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            Out.B(i) : Out.B(off >> 8) : Out.B(off) : Out.B(0) : Out.B(opts(i).Length)
            off += opts(i).Length
        Next
        Out.B(&HFF)
        For Each o In opts : Out.Bytes(o) : Next
    End Sub

    ''' <summary>
    ''' The login name and password in the packet are never read: MariaDB is reached with the
    ''' credentials of the configured connection string, whereas SQL Server checks the client's
    ''' login.
    ''' </summary>
    Sub Login(r As Rd)
        r.P = 4 : Dim version = r.Bytes(4) : PacketSize = Math.Max(512, Math.Min(32767, r.I32()))
        r.P = 68 : Dim off = r.U16(), len = r.U16()
        r.P = off : Dim dbName = r.Str(len)
        If dbName = "" Then dbName = "information_schema" ' none named: the server's own catalogue, as SQL Server's master
        Try
            Dim cs As New MySqlConnectionStringBuilder(MariaDb) With {.Database = dbName, .AllowUserVariables = True,
                .ConvertZeroDateTime = True, .NoBackslashEscapes = True, .GuidFormat = MySqlGuidFormat.None, .CharacterSet = "utf8mb4"}
            Db = New MySqlConnection(cs.ConnectionString)
            Db.Open()
            Quiet("SET SESSION sql_mode='NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION', collation_connection = @@collation_database")
            Using c As New MySqlCommand("SELECT COLUMN_NAME, DATA_TYPE FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE()", Db), rd = c.ExecuteReader()
                While rd.Read()
                    If "char varchar text tinytext mediumtext longtext enum set".Split(" "c).Contains(rd.GetString(1)) Then StrCols.Add(rd.GetString(0)) Else NumCols.Add(rd.GetString(0))
                End While
            End Using
        Catch ex As Exception
            SendError(18456, "Login failed for the database " & dbName & ": " & ex.Message) : Done(&HFD, 2, 0, 0)
            Return
        End Try
        Env(1, dbName, "master")
        Dim b As New Buf : b.B(7) : b.B(5) : b.Bytes(Collation) : b.B(0) : Out.Token(&HE3, b)
        b = New Buf : b.B(1) : Array.Reverse(version) : b.Bytes(version) : b.BVar("Microsoft SQL Server") : b.Bytes({11, 0, 11, &HB8}) : Out.Token(&HAD, b)
        Env(4, CStr(PacketSize), CStr(PacketSize))
        Done(&HFD, 0, 0, 0)
    End Sub

    Sub Env(type As Integer, nv As String, ov As String)
        Dim b As New Buf : b.B(type) : b.BVar(nv) : b.BVar(ov) : Out.Token(&HE3, b)
    End Sub

    Sub Done(token As Integer, status As Integer, cmd As Integer, count As Long)
        Out.B(token) : Out.I16(status) : Out.I16(cmd) : Out.I64(count)
    End Sub

    Sub SendError(num As Integer, msg As String)
        Console.WriteLine("error " & num & ": " & msg)
        Dim b As New Buf : b.I32(num) : b.B(1) : b.B(16) : b.UsVar(msg) : b.BVar("SqlServer") : b.BVar("") : b.I32(1)
        Out.Token(&HAA, b) : Failed = True
    End Sub

    Sub Quiet(sql As String)
        Using c As New MySqlCommand(sql, Db) : c.ExecuteNonQuery() : End Using
    End Sub

    ''' <summary>Runs a T-SQL text, one translated statement after another; stops at the first failure.</summary>
    Sub Exec(sql As String, tok As Integer)
        Dim sts As List(Of String)
        Try
            sts = TSql.Translate(sql, AddressOf Kind)
        Catch ex As Exception
            SendError(102, "Incorrect syntax: " & ex.Message) : Done(tok, 2, 0, 0) : Return
        End Try
        For Each st In sts
            ' Unlike SQL Server, where most statement errors let the rest of the batch go on, the
            ' first failing statement ends the batch here.
            If Not Run(st, tok) Then Return
        Next
    End Sub

    ''' <summary>For the + rewrite: 1 when a parameter or column holds text, -1 a number, 0 unknown.</summary>
    Function Kind(n As String) As Integer
        If n.StartsWith("@") Then Return If(StrPars.Contains(n), 1, If(Pars.Any(Function(p) p.ParameterName.Equals(n, StringComparison.OrdinalIgnoreCase)), -1, 0))
        If StrCols.Contains(n) Then Return If(NumCols.Contains(n), 0, 1)
        Return If(NumCols.Contains(n), -1, 0)
    End Function

    Function Run(st As String, tok As Integer) As Boolean
        Try
            Using c As New MySqlCommand(st, Db)
                For Each p In Pars : c.Parameters.Add(p.Clone()) : Next
                Using r = c.ExecuteReader()
                    Dim sets = False
                    Do
                        If r.FieldCount > 0 Then Rows(r, tok) : sets = True
                    Loop While r.NextResult()
                    If Not sets Then Done(tok, If(r.RecordsAffected >= 0, &H11, 1), &HC3, Math.Max(0, r.RecordsAffected))
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.WriteLine(st)
            ' Every MariaDB error reaches the client as number 50000 and any other failure as
            ' 3000, always with class 16, not the number SQL Server would give for the same fault.
            SendError(If(TypeOf ex Is MySqlException, 50000, 3000), ex.Message)
            Done(tok, 3, 0, 0)
            Return False
        End Try
    End Function

    ''' <summary>Writes a MariaDB result set as COLMETADATA, ROWs and DONE.</summary>
    Sub Rows(r As MySqlDataReader, tok As Integer)
        Dim n = r.FieldCount, kind(n - 1) As Integer, scale(n - 1) As Integer, sch = r.GetSchemaTable()
        Out.B(&H81) : Out.I16(n)
        For i = 0 To n - 1
            Dim t = r.GetFieldType(i), size = If(IsDBNull(sch.Rows(i)("ColumnSize")), 0L, CLng(sch.Rows(i)("ColumnSize")))
            Out.I32(0) : Out.I16(1)
            If t Is GetType(Boolean) OrElse (t Is GetType(ULong) AndAlso size = 1) Then
                kind(i) = 1 : Out.B(&H68) : Out.B(1)
            ElseIf t Is GetType(Integer) OrElse t Is GetType(Short) OrElse t Is GetType(UShort) OrElse t Is GetType(Byte) OrElse t Is GetType(SByte) Then
                kind(i) = 2 : Out.B(&H26) : Out.B(4)
            ElseIf t Is GetType(Long) OrElse t Is GetType(UInteger) OrElse t Is GetType(ULong) Then
                kind(i) = 3 : Out.B(&H26) : Out.B(8)
            ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                kind(i) = 4 : Out.B(&H6D) : Out.B(8)
            ElseIf t Is GetType(Decimal) Then
                ' The decimal scale is capped at 10, or set to 4 when MariaDB gives none, and
                ' values are rounded to it below, whereas SQL Server carries scales up to 38.
                kind(i) = 5 : scale(i) = If(IsDBNull(sch.Rows(i)("NumericScale")), 4, Math.Min(10, CInt(sch.Rows(i)("NumericScale"))))
                Out.B(&H6A) : Out.B(17) : Out.B(38) : Out.B(scale(i))
            ElseIf t Is GetType(DateTime) Then
                kind(i) = 6 : Out.B(&H6F) : Out.B(8)
            ElseIf t Is GetType(Byte()) Then
                kind(i) = 7 : Out.B(&HA5) : Out.I16(&HFFFF)
            Else
                ' Any other field type, such as TimeSpan, is sent as nvarchar text with the fixed
                ' collation, not as the matching SQL Server type.
                kind(i) = If(size > 0 AndAlso size <= 4000, 8, 9) : Out.B(&HE7) : Out.I16(If(kind(i) = 8, 8000, &HFFFF)) : Out.Bytes(Collation)
            End If
            Out.BVar(Left(r.GetName(i), 128))
        Next
        Dim count = 0L
        While r.Read()
            count += 1 : Out.B(&HD1)
            For i = 0 To n - 1
                Dim v = If(r.IsDBNull(i), Nothing, r.GetValue(i))
                Select Case kind(i)
                    Case 1 To 6
                        If v Is Nothing Then Out.B(0) : Continue For
                        Select Case kind(i)
                            Case 1 : Out.B(1) : Out.B(If(Convert.ToBoolean(v), 1, 0))
                            Case 2 : Out.B(4) : Out.I32(Convert.ToInt32(v))
                            Case 3 : Out.B(8) : Out.I64(Convert.ToInt64(v))
                            Case 4 : Out.B(8) : Out.Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
                            Case 5
                                Dim d = Math.Round(CDec(v), scale(i), MidpointRounding.AwayFromZero)
                                Dim a = BigInteger.Abs(New BigInteger(d * CDec(10 ^ scale(i)))).ToByteArray(), a16(15) As Byte
                                Array.Copy(a, a16, Math.Min(16, a.Length))
                                Out.B(17) : Out.B(If(d < 0, 0, 1)) : Out.Bytes(a16)
                            Case 6
                                Dim d = CDate(v)
                                Out.B(8) : Out.I32((d.Date - #1/1/1900#).Days) : Out.I32(CInt(d.TimeOfDay.TotalMilliseconds * 0.3))
                        End Select
                    Case 7 : Plp(CType(v, Byte()))
                    Case 8
                        If v Is Nothing Then Out.I16(&HFFFF) Else Dim a = Encoding.Unicode.GetBytes(Convert.ToString(v)) : Out.I16(a.Length) : Out.Bytes(a)
                    Case 9 : Plp(If(v Is Nothing, Nothing, Encoding.Unicode.GetBytes(Convert.ToString(v))))
                End Select
            Next
        End While
        Done(tok, &H11, &HC1, count)
    End Sub

    Sub Plp(b As Byte())
        If b Is Nothing Then Out.I64(-1) : Return
        Out.I64(b.Length)
        If b.Length > 0 Then Out.I32(b.Length) : Out.Bytes(b)
        Out.I32(0)
    End Sub

    ''' <summary>Remote procedure calls: sp_executesql with its parameters, or a stored procedure by name.</summary>
    Sub Rpc(r As Rd)
        r.SkipHeaders()
        Do While r.More()
            Dim nameLen = r.U16(), name = "", procId = 0
            If nameLen = &HFFFF Then procId = r.U16() Else name = r.Str(nameLen)
            r.U16()
            Pars.Clear() : StrPars.Clear()
            While r.More() AndAlso r.Peek() <> &HFF AndAlso r.Peek() <> &H80
                ' The output flag is read but no RETURNVALUE token is ever sent, so output
                ' parameters get no value back, unlike in SQL Server.
                Dim pn = r.Str(r.B()), output = (r.B() And 1) <> 0, isStr = False
                Dim v = Value(r, isStr)
                If Not pn.StartsWith("@") Then pn = "@" & pn
                Pars.Add(New MySqlParameter(pn, v))
                If isStr Then StrPars.Add(pn)
            End While
            If r.More() Then r.B()
            name = TSql.Unquote(name)
            If procId = 10 OrElse name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim sql = Convert.ToString(Pars(0).Value)
                Pars.RemoveRange(0, Math.Min(2, Pars.Count))
                Exec(sql, &HFF)
            ElseIf procId <> 0 Then
                ' Of the numbered system procedures, only sp_executesql is served; the others that
                ' SQL Server handles are refused.
                SendError(2812, "Unsupported system procedure " & procId) : Done(&HFF, 2, 0, 0)
            Else
                CallProc(name)
            End If
            ' The return status is always 0, whatever the procedure did.
            Out.B(&H79) : Out.I32(0)
            Done(&HFE, If(Failed, 2, 0) Or If(r.More(), 1, 0), 0, 0)
        Loop
    End Sub

    ''' <summary>CALL name(...), each caller parameter matched by name (case and a leading p_ ignored) with the procedure's.</summary>
    Sub CallProc(name As String)
        If Not Procs.ContainsKey(name) Then
            Dim l As New List(Of String)
            Using c As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE' ORDER BY ORDINAL_POSITION", Db)
                c.Parameters.AddWithValue("@n", name)
                Using rd = c.ExecuteReader()
                    While rd.Read() : l.Add(rd.GetString(0)) : End While
                End Using
            End Using
            Procs(name) = l
        End If
        Dim norm = Function(s As String) As String
                       s = s.TrimStart("@"c).ToLowerInvariant()
                       Return If(s.StartsWith("p_"), s.Substring(2), s)
                   End Function
        ' A procedure parameter that the caller did not pass is given NULL, not the default SQL
        ' Server would use.
        Dim args = If(Procs(name).Count = 0, Pars.Select(Function(p) p.ParameterName),
                      Procs(name).Select(Function(pn) If(Pars.FirstOrDefault(Function(p) norm(p.ParameterName) = norm(pn))?.ParameterName, "NULL")))
        Run("CALL `" & name & "`(" & String.Join(", ", args) & ")", &HFF)
    End Sub

    ''' <summary>Reads one RPC parameter value after its TYPE_INFO.</summary>
    Function Value(r As Rd, ByRef isStr As Boolean) As Object
        Dim t = r.B()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24, &H6A, &H6C
                r.B()
                Dim sc = 0
                If t = &H6A OrElse t = &H6C Then r.B() : sc = r.B()
                Dim n = r.B()
                If n = 0 Then Return DBNull.Value
                Dim b = r.Bytes(n)
                Select Case t
                    Case &H26 : Return If(n = 1, b(0), If(n = 2, BitConverter.ToInt16(b, 0), If(n = 4, BitConverter.ToInt32(b, 0), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 4, BitConverter.ToSingle(b, 0), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return If(n = 4, BitConverter.ToInt32(b, 0), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                    Case &H6F
                        If n = 4 Then Return #1/1/1900#.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return #1/1/1900#.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
                    Case &H24 : Return New Guid(b).ToString()
                    Case Else
                        Dim d = CType(New BigInteger(b.Skip(1).Concat({CByte(0)}).ToArray()), Decimal)
                        For i = 1 To sc : d /= 10 : Next
                        Return If(b(0) = 0, -d, d)
                End Select
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD
                Dim ml = r.U16(), chars = t <> &HA5 AndAlso t <> &HAD, b As Byte()
                If chars Then r.Bytes(5) : isStr = True
                If ml = &HFFFF Then
                    b = r.Plp()
                Else
                    Dim n = r.U16()
                    b = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                Return Decode(t, b)
            Case &H63, &H23, &H22
                r.I32()
                If t <> &H22 Then r.Bytes(5) : isStr = True
                Dim n = r.I32()
                Return Decode(t, If(n = -1, Nothing, r.Bytes(n)))
            Case &H28, &H29, &H2A, &H2B
                Dim sc = If(t = &H28, 0, r.B()), n = r.B()
                If n = 0 Then Return DBNull.Value
                Dim b = r.Bytes(n), tl = If(t = &H28, 0, If(sc <= 2, 3, If(sc <= 4, 4, 5))), d = Date.MinValue
                If t <> &H29 Then d = d.AddDays(b(tl) Or (CInt(b(tl + 1)) << 8) Or (CInt(b(tl + 2)) << 16))
                If t <> &H28 Then
                    Dim ticks = 0L
                    For i = tl - 1 To 0 Step -1 : ticks = ticks * 256 + b(i) : Next
                    d = d.AddTicks(ticks * CLng(10 ^ (7 - sc)))
                End If
                Return d
            Case Else
                Throw New NotSupportedException("parameter type 0x" & Hex(t))
        End Select
    End Function

    Shared Function Decode(t As Integer, b As Byte()) As Object
        If b Is Nothing Then Return DBNull.Value
        If t = &HA5 OrElse t = &HAD OrElse t = &H22 Then Return b
        ' The five collation bytes were skipped, so varchar, char and text parameters are always
        ' decoded as ISO-8859-1, whatever code page the client's collation names.
        Return If(t = &HE7 OrElse t = &HEF OrElse t = &H63, Encoding.Unicode, Encoding.GetEncoding(28591)).GetString(b)
    End Function

    ''' <summary>Transaction manager requests: begin, commit and rollback.</summary>
    Sub TransMgr(r As Rd)
        r.SkipHeaders()
        Dim req = r.U16(), b As New Buf
        Try
            Select Case req
                Case 5
                    Quiet("START TRANSACTION")
                    Tx = Interlocked.Increment(TxCount)
                    b.B(8) : b.B(8) : b.I64(Tx) : b.B(0)
                Case 7, 8
                    Quiet(If(req = 7, "COMMIT", "ROLLBACK"))
                    b.B(If(req = 7, 9, 10)) : b.B(0) : b.B(8) : b.I64(Tx)
                    Tx = 0
                Case Else
                    SendError(3000, "Unsupported transaction request " & req)
            End Select
            If b.Length > 0 Then Out.Token(&HE3, b)
        Catch ex As Exception
            SendError(3902, ex.Message)
        End Try
        Done(&HFD, If(Failed, 2, 0), 0, 0)
    End Sub
End Class
