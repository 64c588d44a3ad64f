' Part of the SQL Server stand-in: the T-SQL functions the program's SQL calls (getdate, DATEADD,
' DATEDIFF, CONCAT and the database's own dbo.fn_DateShamsi / dbo.fn_DatePersianToGregorian), as SQLite
' user functions. Dates are kept as text 'yyyy-MM-dd HH:mm:ss.fff'.
Imports System.Globalization
Imports Mono.Data.Sqlite

Public Module SqlFunctions
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private ReadOnly Persian As New PersianCalendar

    Public Sub Register()
        For Each t In {GetType(GetDateFunction), GetType(DateAddFunction), GetType(DateDiffFunction), GetType(ConcatFunction),
                       GetType(DateShamsiFunction), GetType(PersianToGregorianFunction)}
            SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    Public Function DateText(d As Date) As String
        Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
    End Function

    ' A date from a stored value (text or number of days since 1900-01-01, as SQL Server converts), or Nothing.
    Public Function ToDate(v As Object) As Date?
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        If TypeOf v Is Date Then Return CDate(v)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New Date(1900, 1, 1).AddDays(CDbl(v))
        Dim d As Date
        If Date.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    Public Function PersianText(d As Date) As String
        Return String.Format("{0:0000}/{1:00}/{2:00}", Persian.GetYear(d), Persian.GetMonth(d), Persian.GetDayOfMonth(d))
    End Function

    ' 'yyyy/MM/dd' or 'yy/MM/dd' (13yy) -> Gregorian date.
    Public Function FromPersian(text As String) As Date
        Dim p = text.Trim.Split("/"c, "-"c)
        Dim y = CInt(p(0))
        If y < 100 Then y += 1300
        Return Persian.ToDateTime(y, CInt(p(1)), CInt(p(2)), 0, 0, 0, 0)
    End Function
End Module

<SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
Public Class GetDateFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return DateText(Now)
    End Function
End Class

' DATEADD(part, n, date); the rewriter quotes the part.
<SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class DateAddFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Dim d = ToDate(args(2))
        If d Is Nothing OrElse IsDBNull(args(1)) Then Return DBNull.Value
        Dim n = CInt(Fix(Convert.ToDouble(args(1), CultureInfo.InvariantCulture)))
        Dim v = d.Value
        Select Case LCase(CStr(args(0)))
            Case "year", "yy", "yyyy" : v = v.AddYears(n)
            Case "quarter", "qq", "q" : v = v.AddMonths(3 * n)
            Case "month", "mm", "m" : v = v.AddMonths(n)
            Case "dayofyear", "dy", "y", "day", "dd", "d", "weekday", "dw", "w" : v = v.AddDays(n)
            Case "week", "wk", "ww" : v = v.AddDays(7 * n)
            Case "hour", "hh" : v = v.AddHours(n)
            Case "minute", "mi", "n" : v = v.AddMinutes(n)
            Case "second", "ss", "s" : v = v.AddSeconds(n)
            Case "millisecond", "ms" : v = v.AddMilliseconds(n)
            ' An unknown date part gives NULL here, while SQL Server rejects it with an error.
            Case Else : Return DBNull.Value
        End Select
        Return DateText(v)
    End Function
End Class

' DATEDIFF(part, start, end): the number of part boundaries crossed, as SQL Server counts.
<SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class DateDiffFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Dim a = ToDate(args(1)), b = ToDate(args(2))
        If a Is Nothing OrElse b Is Nothing Then Return DBNull.Value
        Dim x = a.Value, y = b.Value
        ' Here weekday/dw and any unknown part fall through to NULL, while SQL Server counts dw
        ' like day and raises an error for an unknown part.
        Select Case LCase(CStr(args(0)))
            Case "year", "yy", "yyyy" : Return CLng(y.Year - x.Year)
            Case "quarter", "qq", "q" : Return CLng((y.Year * 4 + (y.Month - 1) \ 3) - (x.Year * 4 + (x.Month - 1) \ 3))
            Case "month", "mm", "m" : Return CLng((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month))
            Case "dayofyear", "dy", "y", "day", "dd", "d" : Return CLng((y.Date - x.Date).TotalDays)
            Case "week", "wk", "ww" : Return CLng((y.Date.AddDays(-y.DayOfWeek) - x.Date.AddDays(-x.DayOfWeek)).TotalDays / 7)
            Case "hour", "hh" : Return y.Ticks \ TimeSpan.TicksPerHour - x.Ticks \ TimeSpan.TicksPerHour
            Case "minute", "mi", "n" : Return y.Ticks \ TimeSpan.TicksPerMinute - x.Ticks \ TimeSpan.TicksPerMinute
            Case "second", "ss", "s" : Return y.Ticks \ TimeSpan.TicksPerSecond - x.Ticks \ TimeSpan.TicksPerSecond
            Case "millisecond", "ms" : Return y.Ticks \ TimeSpan.TicksPerMillisecond - x.Ticks \ TimeSpan.TicksPerMillisecond
        End Select
        Return DBNull.Value
    End Function
End Class

' CONCAT(...): NULLs count as empty text.
<SqliteFunction(Name:="CONCAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class ConcatFunction
    Inherits SqliteFunction
    ''' <summary>
    ''' Takes any number of arguments, while SQL Server's CONCAT requires at least two.
    ''' </summary>
    Public Overrides Function Invoke(args() As Object) As Object
        Dim s As New System.Text.StringBuilder
        For Each a In args
            If a IsNot Nothing AndAlso Not IsDBNull(a) Then s.Append(Convert.ToString(a, CultureInfo.InvariantCulture))
        Next
        Return s.ToString
    End Function
End Class

<SqliteFunction(Name:="fn_DateShamsi", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class DateShamsiFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Dim d = ToDate(args(0))
        If d Is Nothing Then Return DBNull.Value
        Try
            Return PersianText(d.Value)
        Catch ex As ArgumentException
            Return DBNull.Value
        End Try
    End Function
End Class

<SqliteFunction(Name:="fn_DatePersianToGregorian", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class PersianToGregorianFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
        Try
            Return DateText(FromPersian(CStr(args(0))))
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
End Class
