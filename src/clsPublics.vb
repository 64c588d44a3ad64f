Imports System.Globalization

Public Class clsPublics

    Public Enum baseConfigEnum
        BC_Check = 0
        BC_Desc = 1
        BC_Code = 2
    End Enum

    ' Reads one row of the base configuration (tbl_BaseConfig) by group and row. A missing row gives
    ' DefaultValue for BC_Check (as Boolean) and BC_Code, and "" for BC_Desc.
    Public Function FillBaseConfig(ByVal BC_Group As Integer, ByVal BC_Row As Integer, Optional ByVal DefaultValue As Integer = 0, Optional ByVal Kind As baseConfigEnum = baseConfigEnum.BC_Check) As Object
        Dim mSpc As New List(Of omgParameterValue) From {
            New omgParameterValue With {.Name = "@BC_Group", .Value = BC_Group},
            New omgParameterValue With {.Name = "@BC_Row", .Value = BC_Row}}
        Dim dt As DataTable = clsDATA.GetDataTableByParameter("SELECT BC_Check , BC_Desc , BC_Code FROM tbl_BaseConfig WHERE BC_Group = @BC_Group AND BC_Row = @BC_Row ;", mSpc)
        Select Case Kind
            Case baseConfigEnum.BC_Desc
                If dt.Rows.Count = 0 Then Return ""
                Return Cnulltrim(dt.Rows(0)("BC_Desc")).ToString
            Case baseConfigEnum.BC_Code
                If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("BC_Code")) Then Return DefaultValue
                Return CInt(dt.Rows(0)("BC_Code"))
            Case Else
                If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("BC_Check")) Then Return CBool(DefaultValue)
                Return CBool(dt.Rows(0)("BC_Check"))
        End Select
    End Function

    ' Persian date yyyy/MM/dd: " " is today, a shorter date (yy/M/d) is widened, a long one stays.
    Public Function FarsiCHDateLong(ByVal StrDate As String) As String
        Dim pc As New PersianCalendar
        If StrDate Is Nothing OrElse StrDate.Trim = "" Then
            Return pc.GetYear(Now).ToString("0000") & "/" & pc.GetMonth(Now).ToString("00") & "/" & pc.GetDayOfMonth(Now).ToString("00")
        End If
        Dim parts() As String = StrDate.Trim.Split("/"c)
        If parts.Length <> 3 Then Return StrDate.Trim
        Dim y As Integer = Val(parts(0))
        If parts(0).Trim.Length <= 2 Then y += IIf(y < 50, 1400, 1300)
        Return y.ToString("0000") & "/" & CInt(Val(parts(1))).ToString("00") & "/" & CInt(Val(parts(2))).ToString("00")
    End Function

    ' Time HH:mm: " " is now, otherwise H:mm is widened.
    Public Function FarsiCHTime(ByVal StrTime As String) As String
        If StrTime Is Nothing OrElse StrTime.Trim = "" Then Return Now.ToString("HH:mm")
        Dim parts() As String = StrTime.Trim.Split(":"c)
        If parts.Length < 2 Then Return StrTime.Trim
        Return CInt(Val(parts(0))).ToString("00") & ":" & CInt(Val(parts(1))).ToString("00")
    End Function

    ' Gregorian date dd/MM/yy to Persian yyyy/MM/dd.
    Public Function FarsiDate(ByVal StrDate As String) As String
        Dim pc As New PersianCalendar
        Dim d As Date = Date.ParseExact(StrDate.Trim, "dd/MM/yy", CultureInfo.InvariantCulture)
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function

    Public Function Cnulltrim(ByVal Filde As Object) As Object
        If Filde Is Nothing OrElse IsDBNull(Filde) Then Return ""
        If TypeOf Filde Is String Then Return CStr(Filde).Trim
        Return Filde
    End Function

    ' Text for an N'...' literal: trimmed, quotes doubled.
    Public Function CheckTrim(ByVal StrText As String) As String
        If StrText Is Nothing Then Return ""
        Return StrText.Trim.Replace("'", "''")
    End Function

    Public Function CheckDigitRight(ByVal StrCode As String, ByVal Digits As Integer) As String
        Return StrCode.Trim.PadRight(Digits, "0"c)
    End Function

    ' The dongle (hardware lock) check. No dongle or dongle server is part of this program; when
    ' none answers the result is "" and the caller ends the program.
    Public Function CheckLock(ByVal DongleServer As String) As String
        Return ""
    End Function

End Class
