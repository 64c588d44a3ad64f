Imports System.Globalization

' The program's data access against the SQL Server stand-in.
<Collection("StandIns")>
Public Class DataAccessTests

    <Fact>
    Public Sub QueriesCommandsAndScalarsReachTheDatabase()
        Dim data As New clsDataAccess("")
        ' Earlier rows for the number are removed so the count below is exactly one.
        Assert.True(data.ExecuteSQL("DELETE tbl_SMS WHERE SMS_Number = N'09120000001'"))
        Assert.True(data.ExecuteSQL("INSERT INTO tbl_SMS (SMS_Number, SMS_DESC, SMS_Status) VALUES (N'09120000001', N'سلام', 0)"))
        Dim dt As DataTable = data.GetDataTable("SELECT TOP 1 * FROM tbl_SMS WHERE SMS_Number = N'09120000001'")
        Assert.Equal("سلام", dt.Rows(0)("SMS_DESC"))
        ' ExecuteScalar returns the count as text, "1", not as a number.
        Assert.Equal("1", data.ExecuteScalar("SELECT count(*) FROM tbl_SMS WHERE SMS_Number = N'09120000001'"))
        ' FindCountRecord takes its condition with the WHERE keyword, while FindMaxRecord below
        ' takes the bare condition.
        Assert.Equal(1L, ClsGenrals.FindCountRecord("tbl_SMS", "WHERE SMS_Number = N'09120000001'"))
        Assert.Equal(CLng(dt.Rows(0)("SMS_ID")), ClsGenrals.FindMaxRecord("tbl_SMS", "SMS_ID", "SMS_Number = N'09120000001'"))
    End Sub

    <Fact>
    Public Sub ParameterisedCommandCommitsAndRollsBackItsTransaction()
        Dim data As New clsDataAccess("")
        Dim good As New List(Of omgParameterValue) From {
            New omgParameterValue With {.Name = "@Number", .Value = "09120000002"},
            New omgParameterValue With {.Name = "@Text", .Value = "it's"}}
        ' Bound parameters store the quote as typed, unlike CheckTrim, which doubles it for
        ' literals.
        Assert.True(data.ExecuteSQLByParameter("INSERT INTO tbl_SMS (SMS_Number, SMS_DESC, SMS_Status) VALUES (@Number, @Text, 0)", good))
        Assert.Equal("it's", data.GetDataTable("SELECT SMS_DESC FROM tbl_SMS WHERE SMS_Number = N'09120000002'").Rows(0)(0))
        Dim message As String = ""
        ' A failing command returns False and hands its error text back through the message
        ' argument instead of throwing.
        Assert.False(data.ExecuteSQLByParameter("INSERT INTO tbl_NoSuchTable (X) VALUES (@Number)", good, 0, message))
        Assert.NotEqual("", message)
        ' The failure is also written to tbl_ErrorLog, whose text names the missing table.
        Assert.Equal(1, data.GetDataTable("SELECT count(*) FROM tbl_ErrorLog WHERE ERR_DESC LIKE N'%tbl_NoSuchTable%'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub FormRightsAndBaseConfigComeFromTheirTables()
        ' Access comes from the rights table rows for form 147: user 1 has them, user 2 does not.
        Assert.True(ClsGenrals.CheckUserAccessFrom("1", 147))
        Assert.False(ClsGenrals.CheckUserAccessFrom("2", 147))
        ' Group 900 is cleared first, so a rerun still finds one row.
        clsDATA.ExecuteSQL("DELETE tbl_BaseConfig WHERE BC_Group = 900")
        clsDATA.ExecuteSQL("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (900, 1, 1, N'متن', 12)")
        ' With no field named, the result is the row's BC_Check as a Boolean.
        Assert.Equal(True, ClsPublic.FillBaseConfig(900, 1))
        Assert.Equal("متن", ClsPublic.FillBaseConfig(900, 1, , clsPublics.baseConfigEnum.BC_Desc))
        Assert.Equal(12, ClsPublic.FillBaseConfig(900, 1, 0, clsPublics.baseConfigEnum.BC_Code))
        ' A missing row gives the empty value of the field asked for: False, "" or 0.
        Assert.Equal(False, ClsPublic.FillBaseConfig(900, 2))
        Assert.Equal("", ClsPublic.FillBaseConfig(900, 2, 0, clsPublics.baseConfigEnum.BC_Desc))
        Assert.Equal(0, ClsPublic.FillBaseConfig(900, 2, 0, clsPublics.baseConfigEnum.BC_Code))
    End Sub

    <Fact>
    Public Sub ServerDatesAreTodayInPersianAndMoveByDays()
        Dim pc As New PersianCalendar
        Dim today As String = pc.GetYear(Now) & "/" & pc.GetMonth(Now).ToString("00") & "/" & pc.GetDayOfMonth(Now).ToString("00")
        Assert.Equal(today, clsDATA.GetServerDateFarsi())
        ' Esfand 1402 has 29 days, so three days on from 1402/12/29 passes 1403/01/01 and ends at
        ' 1403/01/03.
        Assert.Equal("1403/01/03", clsDATA.GetServerDatePersianAdd("1402/12/29", 3))
        ' Negative days move back within the month: 29 minus 3 is 26.
        Assert.Equal("1402/12/26", clsDATA.GetServerDatePersianAdd("1402/12/29", -3))
    End Sub
End Class
