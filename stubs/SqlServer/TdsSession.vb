' Part of the SQL Server stand-in: one client connection. TDS packets come in (PRELOGIN, LOGIN7, SQLBatch,
' RPC sp_executesql, transaction manager requests, attention); statements run on the database's SQLite
' file and their results go back as COLMETADATA/ROW/DONE/ERROR tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class TdsSession
    Private ReadOnly Client As TcpClient
    Private Net As NetworkStream
    Private Db As SqliteConnection
    Private Database As String = "master"
    Private PacketSize As Integer = 4096
    Private TranId As Long
    Private InTran As Boolean
    Private ReadOnly Out As New Buf
    ' Latin1_General CI_AS, code page 1252.
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(c As TcpClient)
        Client = c
    End Sub

    Public Sub Run()
        Try
            Net = Client.GetStream
            Do
                Dim type, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                Out.Clear()
                ' Header status bit 8 asks for a session reset. Here only a transaction begun
                ' through a transaction manager request is rolled back, while SQL Server resets
                ' the whole session state.
                If (status And &H8) <> 0 AndAlso InTran Then EndTran("ROLLBACK", 0) : Out.Clear()
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(msg)
                    Case &H1 : RunBatch(Encoding.Unicode.GetString(msg, BitConverter.ToInt32(msg, 0), msg.Length - BitConverter.ToInt32(msg, 0)), Nothing, False)
                    Case &H3 : Rpc(msg)
                    Case &HE : TransactionRequest(msg)
                    ' Attention is acknowledged at once with DONE status ATTN. Each request has
                    ' already run to completion before the next message is read, so nothing is
                    ' cancelled.
                    Case &H6 : Done(&HFD, &H20, 0, 0)
                    Case Else : Throw New InvalidDataException("TDS packet type " & type & " is not served")
                End Select
                Send()
                If Db Is Nothing AndAlso type = &H10 Then Exit Do
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString)
        Finally
            If Db IsNot Nothing Then Db.Dispose()
            Client.Close()
        End Try
    End Sub

#Region " Packets "
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadExact(header, 8) Then Return Nothing
            type = header(0)
            status = header(1)
            Dim data((header(2) * 256 + header(3)) - 9) As Byte
            If Not ReadExact(data, data.Length) Then Return Nothing
            body.Write(data, 0, data.Length)
        Loop Until (status And 1) = 1
        Return body.ToArray
    End Function

    Private Function ReadExact(buffer As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = Net.Read(buffer, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    Private Sub Send()
        Dim data = Out.ToArray
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim header As Byte() = {&H4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}
            Net.Write(header, 0, 8)
            Net.Write(data, pos, n)
            pos += n
            id += 1
        Loop Until pos >= data.Length
    End Sub
#End Region

#Region " Login "
    ' VERSION 11.0, ENCRYPTION = ENCRYPT_NOT_SUP, INSTOPT ok, THREADID empty, MARS off.
    Private Sub PreLogin()
        Dim opts As Byte()() = {New Byte() {11, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim offset = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            Out.B(CByte(i)).B(CByte(offset >> 8)).B(CByte(offset And 255)).B(0).B(CByte(opts(i).Length))
            offset += opts(i).Length
        Next
        Out.B(&HFF)
        For Each o In opts
            Out.Bytes(o)
        Next
    End Sub

    Private Sub Login(msg As Byte())
        ' No user name or password is checked and every login is accepted, unlike SQL Server,
        ' which authenticates the login.
        Dim size = BitConverter.ToInt32(msg, 8)
        Dim name = Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), BitConverter.ToUInt16(msg, 70) * 2)
        If name.Trim <> "" Then Database = name.Trim
        Try
            Db = Program.OpenDatabase(Database)
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString)
            ErrorToken(4060, "Cannot open database """ & Database & """ requested by the login. " & ex.Message)
            Done(&HFD, 2, 0, 0)
            Return
        End Try
        EnvChange(1, Str(Database), Str("master"))
        EnvChange(7, New Buf().B(5).Bytes(Collation).ToArray, New Byte() {0})
        Out.B(&HAD).Token(New Buf().B(1).Bytes({&H74, 0, 0, 4}).BStr("SqlServer stand-in").Bytes({11, 0, 0, 0}))
        If size >= 512 AndAlso size <= 32767 Then
            EnvChange(4, Str(size.ToString), Str(PacketSize.ToString))
            PacketSize = size
        End If
        Done(&HFD, 0, 0, 0)
    End Sub

    Private Shared Function Str(s As String) As Byte()
        Return New Buf().BStr(s).ToArray
    End Function

    Private Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        Out.B(&HE3).Token(New Buf().B(type).Bytes(newValue).Bytes(oldValue))
    End Sub
#End Region

#Region " Requests "
    ' RPC: sp_executesql (@stmt, @params, the values) or a procedure called by name.
    Private Sub Rpc(msg As Byte())
        Dim p = BitConverter.ToInt32(msg, 0)
        Dim nameLen As Integer = BitConverter.ToUInt16(msg, p)
        Dim proc = "sp_executesql"
        p += 2
        If nameLen = &HFFFF Then
            ' Only procedure id 10 (sp_executesql) is served by id. SQL Server also accepts other
            ' ids, such as sp_prepare and sp_execute.
            If BitConverter.ToUInt16(msg, p) <> 10 Then Throw New InvalidDataException("RPC procedure id " & BitConverter.ToUInt16(msg, p))
            p += 2
        Else
            proc = Encoding.Unicode.GetString(msg, p, nameLen * 2)
            p += nameLen * 2
        End If
        p += 2
        Dim args As New List(Of KeyValuePair(Of String, Object))
        While p < msg.Length AndAlso msg(p) < &H80
            Dim n = Encoding.Unicode.GetString(msg, p + 1, msg(p) * 2)
            ' The parameter's status byte is skipped, so output parameters never get the
            ' RETURNVALUE token SQL Server would send back.
            p += 1 + msg(p) * 2 + 1
            args.Add(New KeyValuePair(Of String, Object)(n, ReadValue(msg, p)))
        End While
        If proc.ToLower.EndsWith("sp_executesql") Then
            RunBatch(CStr(args(0).Value), args.Skip(2).ToList, True)
        Else
            Dim named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each a In args
                named(a.Key) = a.Value
            Next
            RunBatch(Nothing, Nothing, True, proc, named)
        End If
    End Sub

    ' Transaction manager request: 5 begin, 7 commit, 8 rollback.
    Private Sub TransactionRequest(msg As Byte())
        ' The isolation level carried by a begin request is ignored, and BEGIN IMMEDIATE is used
        ' every time.
        Select Case BitConverter.ToUInt16(msg, BitConverter.ToInt32(msg, 0))
            Case 5
                Try
                    Program.Execute(Db, "BEGIN IMMEDIATE")
                    InTran = True
                    TranId += 1
                    EnvChange(8, New Buf().B(8).I64(TranId).ToArray, New Byte() {0})
                    Done(&HFD, 0, 0, 0)
                Catch ex As Exception
                    Failed(ex, &HFD)
                End Try
            Case 7 : EndTran("COMMIT", 9)
            Case 8 : EndTran("ROLLBACK", 10)
            Case Else : ErrorToken(50000, "Transaction request not served.") : Done(&HFD, 2, 0, 0)
        End Select
    End Sub

    Private Sub EndTran(sql As String, envType As Byte)
        Try
            Program.Execute(Db, sql)
            InTran = False
            EnvChange(envType, New Byte() {0}, New Buf().B(8).I64(TranId).ToArray)
            Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Failed(ex, &HFD)
        End Try
    End Sub

    ' Runs the statements of a batch (or one procedure call) and ends the answer with DONE or DONEPROC.
    Private Sub RunBatch(sql As String, prms As List(Of KeyValuePair(Of String, Object)), inProc As Boolean,
                         Optional proc As String = Nothing, Optional procArgs As Dictionary(Of String, Object) = Nothing)
        Dim doneToken As Byte = If(inProc, &HFF, &HFD)
        Try
            If proc IsNot Nothing Then
                CallProcedure(proc, procArgs, doneToken)
            Else
                For Each stmt In SqlRewriter.Split(sql)
                    Dim args As Dictionary(Of String, Object) = Nothing
                    If SqlRewriter.ParseExec(stmt, proc, args) Then
                        CallProcedure(proc, args, doneToken)
                    Else
                        Run(SqlRewriter.Translate(stmt, Db), prms, doneToken)
                    End If
                Next
            End If
        Catch ex As Exception
            ' The first failing statement ends the whole batch, while SQL Server carries on after
            ' many statement-level errors.
            Failed(ex, If(inProc, &HFE, &HFD))
            Return
        End Try
        If inProc Then
            ' The RETURNSTATUS token always carries 0, whatever the procedure did.
            Out.B(&H79).I32(0)
            Done(&HFE, 0, 0, 0)
        Else
            Done(&HFD, 0, 0, 0)
        End If
    End Sub

    ' The procedures the program calls with EXEC: sp_executesql @statement, and the remote system's
    ' Ict.S_SmsList_Save (SenderType 0), which queues a message there and answers with its new id.
    Private Sub CallProcedure(proc As String, args As Dictionary(Of String, Object), doneToken As Byte)
        Select Case proc.Substring(proc.LastIndexOf("."c) + 1).ToLower
            Case "sp_executesql"
                For Each stmt In SqlRewriter.Split(CStr(args("@statement")))
                    ' An EXEC sp_executesql inside a batch runs only @statement. Its @params and
                    ' values are not bound, as SQL Server would bind them.
                    Run(SqlRewriter.Translate(stmt, Db), Nothing, doneToken)
                Next
            Case "s_smslist_save"
                Program.Execute(Db, "CREATE TABLE IF NOT EXISTS S_SmsList (SmsList_ID INTEGER PRIMARY KEY AUTOINCREMENT, User_ID bigint, " &
                    "MobileNumber nvarchar COLLATE NOCASE, Message nvarchar COLLATE NOCASE, SendDateTime datetime, AfterMinute int, SmsNumberInc int, RegDate datetime)")
                Dim prms As New List(Of KeyValuePair(Of String, Object))
                For Each n In {"@User_ID", "@MobileNumber", "@Message", "@DateTime", "@AfterMinute", "@SmsNumberInc"}
                    prms.Add(New KeyValuePair(Of String, Object)(n, If(args.ContainsKey(n), args(n), DBNull.Value)))
                Next
                Run("INSERT INTO S_SmsList (User_ID, MobileNumber, Message, SendDateTime, AfterMinute, SmsNumberInc, RegDate) " &
                    "VALUES (@User_ID, @MobileNumber, @Message, @DateTime, @AfterMinute, @SmsNumberInc, GETDATE())", prms, doneToken)
                Run("SELECT last_insert_rowid() AS SmsList_ID", Nothing, doneToken)
            Case Else
                Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
        End Select
    End Sub

    ' One SQLite statement: a result set (COLMETADATA, ROWs) or a row count, then DONE(IN PROC) with MORE.
    Private Sub Run(sql As String, prms As List(Of KeyValuePair(Of String, Object)), doneToken As Byte)
        If sql = "" Then Done(doneToken, 1, 0, 0) : Return
        Using cmd As New SqliteCommand(sql, Db)
            If prms IsNot Nothing Then
                For Each p In prms
                    If Not Regex.IsMatch(sql, Regex.Escape(p.Key) & "\b", RegexOptions.IgnoreCase) Then Continue For
                    Dim v = p.Value
                    If TypeOf v Is Date Then v = SqlFunctions.DateText(CDate(v))
                    ' Decimal values are bound as Double, so digits beyond double precision are
                    ' lost, unlike with a SQL Server decimal.
                    If TypeOf v Is Decimal Then v = CDbl(v)
                    If TypeOf v Is Guid OrElse TypeOf v Is TimeSpan Then v = v.ToString
                    cmd.Parameters.Add(New SqliteParameter(p.Key, v))
                Next
            End If
            Using r = cmd.ExecuteReader
                If r.FieldCount > 0 Then
                    Done(doneToken, &H11, &HC1, WriteResult(r))
                Else
                    r.Close()
                    Dim counted = Regex.IsMatch(sql, "^\s*(INSERT|UPDATE|DELETE)\s", RegexOptions.IgnoreCase)
                    Done(doneToken, CUShort(If(counted, &H11, 1)), 0, If(counted, Math.Max(r.RecordsAffected, 0), 0))
                End If
            End Using
        End Using
    End Sub

    Private Sub Failed(ex As Exception, doneToken As Byte)
        Dim se = TryCast(ex, SqlError)
        If se IsNot Nothing Then
            ErrorToken(se.Number, se.Message)
        Else
            Dim text = ex.Message.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last.Trim
            Dim m = Regex.Match(text, "^no such (table|column): (.*)$")
            If m.Success AndAlso m.Groups(1).Value = "table" Then
                ErrorToken(208, "Invalid object name '" & m.Groups(2).Value & "'.")
            ElseIf m.Success Then
                ErrorToken(207, "Invalid column name '" & m.Groups(2).Value & "'.")
            Else
                ErrorToken(If(text.Contains("syntax error"), 102, 50000), text)
            End If
        End If
        If doneToken = &HFE Then Out.B(&H79).I32(1)
        Done(doneToken, 2, 0, 0)
    End Sub
#End Region

#Region " Tokens "
    Private Sub Done(token As Byte, status As UShort, curCmd As UShort, count As Long)
        Out.B(token).U16(status).U16(curCmd).I64(count)
    End Sub

    Private Sub ErrorToken(number As Integer, text As String)
        Out.B(&HAA).Token(New Buf().I32(number).B(1).B(16).U16(CUShort(text.Length)).Text(text).BStr("SqlServer").BStr("").I32(1))
    End Sub

    ' The rows are read first: a column with no declared type takes its SQL Server type from its values.
    Private Function WriteResult(r As SqliteDataReader) As Integer
        Dim n = r.FieldCount
        Dim rows As New List(Of Object())
        While r.Read
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                Try
                    row(i) = r.GetValue(i)
                Catch ex As Exception
                    row(i) = r.GetString(i)
                End Try
            Next
            rows.Add(row)
        End While
        Dim kinds(n - 1) As String
        Out.B(&H81).U16(n)
        For i = 0 To n - 1
            kinds(i) = Kind(r.GetDataTypeName(i), rows, i)
            Out.I32(0).U16(1)
            Select Case kinds(i)
                Case "int" : Out.B(&H26).B(4)
                Case "bigint" : Out.B(&H26).B(8)
                Case "float" : Out.B(&H6D).B(8)
                Case "bit" : Out.B(&H68).B(1)
                Case "datetime" : Out.B(&H6F).B(8)
                ' Text of up to 4000 characters goes out as nvarchar(4000) and longer text as
                ' nvarchar(max), whatever length the column declares.
                Case "nvarchar" : Out.B(&HE7).U16(8000).Bytes(Collation)
                Case Else : Out.B(&HE7).U16(&HFFFF).Bytes(Collation)
            End Select
            Dim name = r.GetName(i)
            Out.BStr(If(name.Length > 128, name.Substring(0, 128), name))
        Next
        For Each row In rows
            Out.B(&HD1)
            For i = 0 To n - 1
                WriteValue(kinds(i), row(i))
            Next
        Next
        Return rows.Count
    End Function

    Private Shared Function Kind(declared As String, rows As List(Of Object()), i As Integer) As String
        Dim d = If(declared, "").ToLower
        Dim k = ""
        If d.Contains("char") OrElse d.Contains("text") OrElse d.Contains("clob") Then
            k = "nvarchar"
        ElseIf d.Contains("bigint") OrElse d = "integer" Then
            k = "bigint"
        ElseIf d.Contains("int") Then
            k = "int"
        ElseIf d.StartsWith("bit") OrElse d.StartsWith("bool") Then
            k = "bit"
        ElseIf d.Contains("float") OrElse d.Contains("real") OrElse d.Contains("double") OrElse d.Contains("dec") OrElse d.Contains("num") OrElse d.Contains("money") Then
            ' Decimal, numeric and money columns are sent as float, not as SQL Server's decimal or
            ' money types.
            k = "float"
        ElseIf d.Contains("date") OrElse d.Contains("time") Then
            k = "datetime"
        End If
        Dim values = rows.Select(Function(row) row(i)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList
        If k = "" Then
            If values.Count = 0 Then
                k = "nvarchar"
            ElseIf values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer) Then
                k = If(values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint")
            ElseIf values.All(Function(v) TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer) Then
                k = "float"
            ElseIf values.All(Function(v) TypeOf v Is Boolean) Then
                k = "bit"
            ElseIf values.All(Function(v) TypeOf v Is Date OrElse (TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d( \d\d:\d\d(:\d\d(\.\d+)?)?)?$"))) Then
                k = "datetime"
            Else
                k = "nvarchar"
            End If
        End If
        If k = "nvarchar" AndAlso values.Any(Function(v) Convert.ToString(v).Length > 4000) Then k = "nvarcharmax"
        Return k
    End Function

    Private Sub WriteValue(kind As String, v As Object)
        Dim isNull = v Is Nothing OrElse IsDBNull(v)
        Try
            Select Case kind
                Case "int" : If Not isNull Then Out.B(4).I32(Convert.ToInt32(v)) : Return
                Case "bigint" : If Not isNull Then Out.B(8).I64(Convert.ToInt64(v)) : Return
                Case "float" : If Not isNull Then Out.B(8).Bytes(BitConverter.GetBytes(Convert.ToDouble(v))) : Return
                Case "bit" : If Not isNull Then Out.B(1).B(CByte(If(Convert.ToBoolean(v), 1, 0))) : Return
                Case "datetime"
                    Dim d = SqlFunctions.ToDate(v)
                    If d IsNot Nothing Then
                        Dim ticks = CInt(Math.Round(d.Value.TimeOfDay.TotalMilliseconds * 0.3))
                        Out.B(8).I32((d.Value.Date - New Date(1900, 1, 1)).Days).I32(ticks)
                        Return
                    End If
                Case "nvarchar"
                    If Not isNull Then
                        Dim s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                        Out.U16(s.Length * 2).Text(s)
                        Return
                    End If
                    Out.U16(&HFFFF)
                    Return
                Case Else
                    If Not isNull Then
                        Dim s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                        Out.I64(s.Length * 2)
                        If s.Length > 0 Then Out.I32(s.Length * 2).Text(s)
                        Out.I32(0)
                        Return
                    End If
                    Out.I64(-1)
                    Return
            End Select
        Catch ex As InvalidCastException
        Catch ex As FormatException
        Catch ex As OverflowException
        End Try
        Out.B(0)
    End Sub

    ' A parameter value of an RPC: TYPE_INFO, then the value.
    Private Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p)
        p += 1
        Dim n As Integer
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30, &H32 : n = 1
            Case &H34 : n = 2
            Case &H38, &H3A, &H3B, &H7A : n = 4
            Case &H3C, &H3D, &H3E, &H7F : n = 8
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F
                n = m(p + 1)
                p += 2
                If n = 0 Then Return DBNull.Value
            Case &H6A, &H6C
                Dim scale = m(p + 2)
                n = m(p + 3)
                p += 4
                If n = 0 Then Return DBNull.Value
                Dim mag(11) As Byte
                Array.Copy(m, p + 1, mag, 0, Math.Min(12, n - 1))
                p += n
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), m(p - n) = 0, scale)
            Case &H28, &H29, &H2A, &H2B
                Dim scale = If(t = &H28, 0, m(p))
                If t <> &H28 Then p += 1
                n = m(p)
                p += 1
                If n = 0 Then Return DBNull.Value
                Dim tl = If(t = &H28, 0, If(scale <= 2, 3, If(scale <= 4, 4, 5)))
                Dim ticks As Long = 0
                For i = tl - 1 To 0 Step -1
                    ticks = ticks * 256 + m(p + i)
                Next
                ticks *= CLng(10 ^ (7 - scale))
                If t = &H29 Then p += n : Return New TimeSpan(ticks)
                Dim d = New Date(1, 1, 1).AddDays(m(p + tl) + m(p + tl + 1) * 256 + m(p + tl + 2) * 65536).AddTicks(ticks)
                If t = &H2B Then d = d.AddMinutes(BitConverter.ToInt16(m, p + tl + 3))
                p += n
                Return d
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max As Integer = BitConverter.ToUInt16(m, p)
                p += 2
                If t <> &HA5 AndAlso t <> &HAD Then p += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    Dim total = BitConverter.ToInt64(m, p)
                    p += 8
                    If total = -1 Then Return DBNull.Value
                    Dim ms As New MemoryStream
                    Do
                        Dim chunk = BitConverter.ToInt32(m, p)
                        p += 4
                        If chunk = 0 Then Exit Do
                        ms.Write(m, p, chunk)
                        p += chunk
                    Loop
                    data = ms.ToArray
                Else
                    Dim len As Integer = BitConverter.ToUInt16(m, p)
                    p += 2
                    If len = &HFFFF Then Return DBNull.Value
                    data = New Byte(len - 1) {}
                    Array.Copy(m, p, data, 0, len)
                    p += len
                End If
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                If t = &HA7 OrElse t = &HAF Then Return Encoding.GetEncoding(1252).GetString(data)
                Return data
            Case Else
                Throw New InvalidDataException("RPC parameter type " & t & " is not served")
        End Select
        Dim v As Object
        Select Case t
            Case &H30, &H32, &H34, &H38, &H7F, &H26
                v = If(n = 1, CLng(m(p)), If(n = 2, CLng(BitConverter.ToInt16(m, p)), If(n = 4, CLng(BitConverter.ToInt32(m, p)), BitConverter.ToInt64(m, p))))
                If t = &H32 Then v = m(p) <> 0
            Case &H68 : v = m(p) <> 0
            Case &H3B, &H3E, &H6D : v = If(n = 4, CDbl(BitConverter.ToSingle(m, p)), BitConverter.ToDouble(m, p))
            Case &H3C, &H7A, &H6E
                v = If(n = 4, BitConverter.ToInt32(m, p), (CLng(BitConverter.ToInt32(m, p)) << 32) Or BitConverter.ToUInt32(m, p + 4)) / 10000D
            Case &H24 : v = New Guid(m.Skip(p).Take(16).ToArray)
            Case Else
                If n = 4 Then
                    v = New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2))
                Else
                    v = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(BitConverter.ToUInt32(m, p + 4) / 0.3)
                End If
        End Select
        p += n
        Return v
    End Function
#End Region
End Class

' A SQL Server error with its number.
Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, text As String)
        MyBase.New(text)
        Me.Number = number
    End Sub
End Class

' Little-endian byte writer for tokens.
Public Class Buf
    Private ReadOnly S As New MemoryStream

    Public Function B(v As Byte) As Buf
        S.WriteByte(v)
        Return Me
    End Function
    Public Function Bytes(v As Byte()) As Buf
        S.Write(v, 0, v.Length)
        Return Me
    End Function
    Public Function U16(v As Integer) As Buf
        Return B(CByte(v And 255)).B(CByte((v >> 8) And 255))
    End Function
    Public Function I32(v As Integer) As Buf
        Return Bytes(BitConverter.GetBytes(v))
    End Function
    Public Function I64(v As Long) As Buf
        Return Bytes(BitConverter.GetBytes(v))
    End Function
    Public Function Text(v As String) As Buf
        Return Bytes(Encoding.Unicode.GetBytes(v))
    End Function
    Public Function BStr(v As String) As Buf
        Return B(CByte(v.Length)).Text(v)
    End Function
    ' A token body behind its 2-byte length.
    Public Function Token(body As Buf) As Buf
        Dim data = body.ToArray
        Return U16(data.Length).Bytes(data)
    End Function
    Public Function ToArray() As Byte()
        Return S.ToArray
    End Function
    Public Sub Clear()
        S.SetLength(0)
    End Sub
End Class
