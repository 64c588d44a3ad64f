' Stand-in for Microsoft SQL Server (which can't be had here): a TDS 7.4 server on 127.0.0.1 for the
' program's System.Data.SqlClient. Each database (the login's Initial Catalog) is a SQLite file
' <data folder>/<name>.sqlite; a new one is made by running src/Database/Schema.sql.
' Usage: mono SqlServer.exe [port (14330)] [data folder (data beside the exe)] [schema file (Schema.sql beside the exe)]
' Any user name and password are accepted.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Module Program
    Private DataFolder As String
    Private SchemaFile As String
    Private ReadOnly CreateLock As New Object

    Sub Main(args As String())
        Dim exeDir = AppDomain.CurrentDomain.BaseDirectory
        Dim port = If(args.Length > 0, CInt(args(0)), 14330)
        DataFolder = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(exeDir, "data")))
        SchemaFile = If(args.Length > 2, args(2), Path.Combine(exeDir, "Schema.sql"))
        SqlFunctions.Register()
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port & "; databases in " & DataFolder)
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient())
            Dim t As New Threading.Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ' The database's SQLite file, opened; made from the schema script the first time.
    Public Function OpenDatabase(name As String) As SqliteConnection
        Dim file = Path.Combine(DataFolder, Regex.Replace(name, "[^\w\-]", "_") & ".sqlite")
        SyncLock CreateLock
            Directory.CreateDirectory(DataFolder)
            Dim isNew = Not IO.File.Exists(file)
            Dim db As New SqliteConnection("Data Source=" & file & ";Version=3;Journal Mode=WAL;Default Timeout=30")
            db.Open()
            Execute(db, "PRAGMA busy_timeout = 30000")
            If isNew Then
                Try
                    Using tr = db.BeginTransaction
                        ' GO separates batches; the two date functions are SQLite functions here (SqlFunctions).
                        For Each batch In Regex.Split(IO.File.ReadAllText(SchemaFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                            For Each stmt In SqlRewriter.Split(batch)
                                If Regex.IsMatch(stmt, "^CREATE\s+FUNCTION\s", RegexOptions.IgnoreCase) Then Exit For
                                Dim sql = SqlRewriter.Translate(stmt, db)
                                If sql <> "" Then Execute(db, sql)
                            Next
                        Next
                        tr.Commit()
                    End Using
                Catch
                    db.Dispose()
                    IO.File.Delete(file)
                    Throw
                End Try
            End If
            Return db
        End SyncLock
    End Function

    Public Sub Execute(db As SqliteConnection, sql As String)
        Using cmd As New SqliteCommand(sql, db)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
