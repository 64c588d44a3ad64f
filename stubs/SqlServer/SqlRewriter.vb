' Part of the SQL Server stand-in: turns the T-SQL the program (and src/Database/Schema.sql) sends into
' SQLite. String literals are set aside first, so the rewrites below only see code.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Module SqlRewriter
    Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ' Replaces each '...' literal by a marker (dropping an N prefix) and drops comments.
    Private Function Mask(sql As String, lits As List(Of String)) As String
        Dim sb As New StringBuilder
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            Dim nx = If(i + 1 < sql.Length, sql(i + 1), ChrW(0))
            If c = "'"c Then
                Dim j = i + 1
                Do
                    j = sql.IndexOf("'"c, j)
                    If j < 0 Then j = sql.Length - 1 : Exit Do
                    If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 Else Exit Do
                Loop
                If sb.Length > 0 AndAlso Char.ToUpper(sb(sb.Length - 1)) = "N"c AndAlso (sb.Length = 1 OrElse Not (Char.IsLetterOrDigit(sb(sb.Length - 2)) OrElse sb(sb.Length - 2) = "_"c)) Then sb.Length -= 1
                lits.Add(sql.Substring(i, j - i + 1))
                sb.Append(ChrW(1)).Append(lits.Count - 1).Append(ChrW(2))
                i = j + 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim j = sql.IndexOf("*/", i + 2)
                i = If(j < 0, sql.Length, j + 2)
                sb.Append(" "c)
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString
    End Function

    Private Function Unmask(s As String, lits As List(Of String)) As String
        Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    ' The statements of a batch, split at ';' outside literals.
    Public Function Split(sql As String) As List(Of String)
        Dim lits As New List(Of String)
        Dim result As New List(Of String)
        ' Only ';' separates statements here, so T-SQL statements written without semicolons stay
        ' together as one statement.
        For Each part In Mask(sql, lits).Split(";"c)
            If part.Trim.Length > 0 Then result.Add(Unmask(part, lits).Trim)
        Next
        Return result
    End Function

    ' EXEC proc @name = value, ...: the procedure's name and its arguments.
    Public Function ParseExec(stmt As String, ByRef proc As String, ByRef args As Dictionary(Of String, Object)) As Boolean
        Dim lits As New List(Of String)
        Dim m = Regex.Match(Mask(stmt, lits), "^\s*EXEC(UTE)?\s+([\w.\[\]]+)\s*(.*)$", Opts)
        If Not m.Success Then Return False
        proc = m.Groups(2).Value.Replace("[", "").Replace("]", "")
        args = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ' Only @name = value arguments are read. Positional arguments, which SQL Server accepts,
        ' are skipped.
        For Each a In m.Groups(3).Value.Split(","c)
            Dim p = Regex.Match(a, "^\s*(@\w+)\s*=\s*(.*?)\s*$", Opts)
            If Not p.Success Then Continue For
            Dim v = Unmask(p.Groups(2).Value, lits)
            Dim num As Double
            If v.StartsWith("'") Then
                args(p.Groups(1).Value) = v.Substring(1, v.Length - 2).Replace("''", "'")
            ElseIf v.ToUpper = "NULL" Then
                args(p.Groups(1).Value) = DBNull.Value
            ElseIf Double.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, num) Then
                args(p.Groups(1).Value) = If(num = Math.Floor(num) AndAlso Math.Abs(num) < 9.0E+18, CObj(CLng(num)), num)
            Else
                args(p.Groups(1).Value) = v
            End If
        Next
        Return True
    End Function

    ' One T-SQL statement as SQLite; "" for statements that have nothing to do here (SET options).
    Public Function Translate(stmt As String, db As SqliteConnection) As String
        Dim lits As New List(Of String)
        Dim s = Mask(stmt, lits).Trim
        ' SET statements are dropped, so session options and variable assignments have no effect,
        ' unlike in SQL Server.
        If Regex.IsMatch(s, "^SET\s", Opts) Then Return ""
        s = Regex.Replace(s, "(\[dbo\]|\bdbo)\s*\.\s*", "", Opts)
        s = Regex.Replace(s, "@@IDENTITY|\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", Opts)
        s = Regex.Replace(s, "\b(DATEADD|DATEDIFF)\s*\(\s*(\w+)\s*,", "$1('$2',", Opts)
        s = Regex.Replace(s, "^DELETE\s+(?!FROM\b)", "DELETE FROM ", Opts)
        Dim m = Regex.Match(s, "^SELECT\s+(DISTINCT\s+)?TOP\s*\(?\s*(\d+)\s*\)?\s*", Opts)
        If m.Success Then s = "SELECT " & m.Groups(1).Value & s.Substring(m.Length) & " LIMIT " & m.Groups(2).Value
        If Regex.IsMatch(s, "^CREATE\s+TABLE\s", Opts) Then
            ' The IDENTITY seed and increment are ignored, and numbering follows SQLite's
            ' AUTOINCREMENT instead.
            s = Regex.Replace(s, "\b\w+\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s*(NOT\s+NULL\s+)?PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", Opts)
            ' The declared length is dropped, so over-long text is stored in full instead of
            ' raising SQL Server's truncation error.
            s = Regex.Replace(s, "\b(n?varchar|n?char|n?text)\s*(\(\s*(\d+|max)\s*\))?", "$1 COLLATE NOCASE", Opts)
        End If
        ' SQLite views can't be updated: UPDATE the view's first table for the rows the view selects.
        m = Regex.Match(s, "^UPDATE\s+(\w+)\s+SET\s+(.+?)(\s+WHERE\s+(.*))?$", Opts)
        If m.Success Then
            Dim view = Scalar(db, "SELECT sql FROM sqlite_master WHERE type = 'view' AND name = @n COLLATE NOCASE", m.Groups(1).Value)
            If view IsNot Nothing Then
                Dim table = Regex.Match(CStr(view), "\bFROM\s+(\w+)", Opts).Groups(1).Value
                Dim key = Scalar(db, "SELECT name FROM pragma_table_info(@n) WHERE pk = 1", table)
                s = "UPDATE " & table & " SET " & m.Groups(2).Value & " WHERE " & CStr(key) & " IN (SELECT " & CStr(key) &
                    " FROM " & m.Groups(1).Value & m.Groups(3).Value & ")"
            End If
        End If
        Return Unmask(s, lits)
    End Function

    Private Function Scalar(db As SqliteConnection, sql As String, name As String) As Object
        Using cmd As New SqliteCommand(sql, db)
            cmd.Parameters.AddWithValue("@n", name)
            Dim v = cmd.ExecuteScalar
            Return If(IsDBNull(v), Nothing, v)
        End Using
    End Function
End Module
