Imports System.Globalization
Imports System.Text.RegularExpressions

' The rules an incoming message runs, fed through Armaghan's receive (getMessageReciveFromArghavan,
' as ProccessSMS calls it) against the stand-ins.
<Collection("StandIns")>
Public Class IncomingRulesTests

    ' The base config the rules read: group 148, (7,2) and (179,9) start empty; then the rows given.
    Private Shared Sub Config(ParamArray rows() As Object)
        ' Each test starts from only the base config rows it names: all of group 148 and the rows
        ' (7,2) and (179,9) are cleared.
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 OR (BC_Group = 7 AND BC_Row = 2) OR (BC_Group = 179 AND BC_Row = 9)")
        ' Arguments are read in threes, group, row and text; nine arguments give i = 0, 3 and 6,
        ' and one or two extra arguments are skipped.
        For i As Integer = 0 To rows.Length - 3 Step 3
            ' Every row gets BC_Check 1 and BC_Code 0; only the text varies.
            StandIns.Exec("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (" & rows(i) & ", " & rows(i + 1) & ", 1, N'" & rows(i + 2) & "', 0)")
        Next
    End Sub

    ' The replies queued (and sent on) to a number, oldest first, with runs of spaces made one.
    Private Shared Function Replies(number As String) As String()
        ' Status 0 and 1 take the queued and sent replies and leave out the received status 11
        ' rows; runs of whitespace are collapsed so template spacing does not change the result.
        Return StandIns.Sql("SELECT SMS_DESC FROM tbl_SMS WHERE SMS_Number = N'" & number & "' AND SMS_Status IN (0, 1) ORDER BY SMS_ID").Rows.
            Cast(Of DataRow).Select(Function(r) Regex.Replace(CStr(r(0)), "\s+", " ").Trim()).ToArray()
    End Function

    Private Shared Function Persian(d As Date) As String
        Dim pc As New PersianCalendar
        ' Same yyyy/MM/dd shape as FarsiCHDateLong, so the results compare directly with stored
        ' dates.
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function

    Private Shared Function Reserv(id As Long) As DataRow
        Return StandIns.Sql("SELECT * FROM tbl_Reserv WHERE RE_ID = " & id).Rows(0)
    End Function

    ' A customer (or agent, type2 1) with a mobile of its own; returns its CU_ID.
    Private Shared Function Customer(mobile As String, firstName As String, lastName As String, type2 As Integer, Optional cityId As Long = 0) As Long
        ' The mobile is cleared first so the lookup below finds exactly one customer.
        StandIns.Exec("DELETE tbl_Customer WHERE CU_Mobile = N'" & mobile & "'")
        StandIns.Exec("INSERT INTO tbl_Customer (CT_ID, CU_TYPE2, CU_FName, CU_LName, CU_Mobile) VALUES (" & cityId & ", " & type2 & ", N'" & firstName & "', N'" & lastName & "', N'" & mobile & "')")
        Return CLng(StandIns.Sql("SELECT CU_ID FROM tbl_Customer WHERE CU_Mobile = N'" & mobile & "'").Rows(0)(0))
    End Function

    ' A city with this area code alone; returns its CT_ID.
    Private Shared Function City(name As String, areaCode As String) As Long
        ' Area codes are cleared first, so the code matches this city alone.
        StandIns.Exec("DELETE tbl_City WHERE CT_AreaCode = N'" & areaCode & "'")
        StandIns.Exec("INSERT INTO tbl_City (CT_Name, CT_AreaCode) VALUES (N'" & name & "', N'" & areaCode & "')")
        Return CLng(StandIns.Sql("SELECT CT_ID FROM tbl_City WHERE CT_AreaCode = N'" & areaCode & "'").Rows(0)(0))
    End Function

    Private Shared Sub Reservation(id As Long, customerId As Long, agentId As Long)
        StandIns.Exec("DELETE tbl_Reserv WHERE RE_ID = " & id)
        ' Every reservation starts at status 1 with an empty RE_PayDate, the values the agent
        ' tests check.
        StandIns.Exec("INSERT INTO tbl_Reserv (RE_ID, CU_ID, CU_ID2, RE_Status, RE_PayDate) VALUES (" & id & ", " & customerId & ", " & agentId & ", 1, N'')")
    End Sub

    <Fact>
    Public Sub RepliesChosenByFirstCharacterAreFilledFromTheDatabase()
        Const sender As String = "09121271001"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & sender & "'")
        ' Row 4 is the reply to a message starting with ?, row 5 to one starting with #, row 6 to
        ' an area code; each @name is filled from the record found.
        Config(148, 4, "کار @RE_ID وضعیت @RE_Status مشتری @CU_FName",
               148, 5, "سریال @PR_Serial تا @SE_EndDate",
               148, 6, "نماینده @CU_FName @CU_Mobile")
        Reservation(7101, Customer("09121271002", "کیوان", "راد", 0), 0)
        StandIns.Exec("DELETE tbl_serialList WHERE PR_Serial = N'SN7101'")
        StandIns.Exec("INSERT INTO tbl_serialList (PR_Serial, SE_Code4, SE_EndDate) VALUES (N'SN7101', 0, N'1405/06/31')")
        ' An agent (type2 1) in the city with area code 0761, so the message "0761" is answered
        ' with this agent's details.
        Customer("09121271003", "بهرام", "بندری", 1, City("بندر", "0761"))

        ' Three messages from one sender in a single receive, answered in the order they came.
        ArmaghanTests.Receive("pass", sender, "?7101", sender, "#SN7101", sender, "0761")

        Assert.Equal({"کار 7101 وضعیت 1 مشتری کیوان", "سریال SN7101 تا 1405/06/31", "نماینده بهرام 09121271003"}, Replies(sender))
    End Sub

    ' Green Land's receive splits a city reply into parts of 180 characters: one of about 100 is one message.
    <Fact>
    Public Sub CityReplyShorterThan180CharactersIsOneMessage()
        Const sender As String = "09121271021"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & sender & "'")
        Config(148, 6, "نماینده @CU_FName @CU_Mobile")
        ' An 80-letter name makes the reply 8 + 80 + 1 + 11 = 100 characters, under the 180 split.
        Dim name As String = New String("ک"c, 80)
        Customer("09121271022", name, "کیشی", 1, City("کیش", "0762"))
        StandIns.Store("op=inbox&provider=greenland&line=30001234&from=" & sender & "&text=0762")

        ' Call discards the returned text; only the queued replies are checked.
        Call New clsSMS().ReciveGreenLand("user", "pass", "30001234", PUBUser.User_CustomerID)

        Assert.Equal({"نماینده " & name & " 09121271022"}, Replies(sender))
    End Sub

    <Fact>
    Public Sub FirstCharacterWithoutTemplateGetsNoReply()
        Const sender As String = "09121271011"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & sender & "'")
        ' Only the # template exists, so neither ? nor * has a reply text.
        Config(148, 5, "سریال @PR_Serial")
        Reservation(7111, 0, 0)

        ArmaghanTests.Receive("pass", sender, "?7111", sender, "*7111")

        ' Both messages are still stored as received even though neither is answered.
        Assert.Equal(2, StandIns.Sql("SELECT count(*) FROM tbl_SMS WHERE SMS_Number = N'" & sender & "' AND SMS_Status = 11").Rows(0)(0))
        Assert.Empty(Replies(sender))
    End Sub

    <Fact>
    Public Sub SerialIsRegisteredAndGExtendsTheWarrantyTo18Months()
        Const sender As String = "09121272001"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & sender & "'")
        ' (7,2) holds the reply to a registered serial; row 18 of group 148 is the reply after a G
        ' extension.
        Config(7, 2, "سریال شما ثبت شد",
               148, 18, "گارانتی @PR_Serial تا @SE_EndDate")
        ' SN7202's warranty started two months ago and ends twelve months after that start.
        Dim start As Date = Today.AddMonths(-2)
        StandIns.Exec("DELETE tbl_serialList WHERE PR_Serial IN (N'SN7201', N'SN7202')")
        ' SN7201 is a fresh serial with SE_Code4 0 and no dates.
        StandIns.Exec("INSERT INTO tbl_serialList (PR_Serial, SE_Code4) VALUES (N'SN7201', 0)")
        StandIns.Exec("INSERT INTO tbl_serialList (PR_Serial, CO_ID, SE_Code4, SE_StartDate, SE_StartDateEng, SE_EndDate, SE_EndDate2) VALUES (N'SN7202', 40, 0, N'" &
             Persian(start) & "', '" & start.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "', N'" & Persian(start.AddMonths(12)) & "', N'')")

        ' A bare serial registers it; the G prefix asks for the extension of SN7202.
        ArmaghanTests.Receive("pass", sender, "SN7201", sender, "GSN7202")

        Dim claimed = StandIns.Sql("SELECT SE_Code4, CU_Mobil FROM vw_SerialList WHERE PR_Serial = N'SN7201'").Rows(0)
        ' Registration sets SE_Code4 to 10 and ties the sender's mobile to the serial.
        Assert.Equal(10, CInt(claimed("SE_Code4")))
        Assert.Equal(sender, claimed("CU_Mobil"))
        Dim extended = StandIns.Sql("SELECT SE_EndDate, SE_EndDate2, SE_Time FROM tbl_serialList WHERE PR_Serial = N'SN7202'").Rows(0)
        ' The new end is 18 months from the start, the old 12-month end moves to SE_EndDate2, and
        ' SE_Time records 18.
        Assert.Equal(Persian(start.AddMonths(18)), extended("SE_EndDate"))
        Assert.Equal(Persian(start.AddMonths(12)), extended("SE_EndDate2"))
        Assert.Equal(18, CInt(extended("SE_Time")))
        ' The extension answers twice, with a fixed text naming 18 months and then the row 18
        ' template.
        Assert.Equal({"سریال شما ثبت شد", "از امروز شما دارای گارانتی 18 ماه می باشید", "گارانتی SN7202 تا " & Persian(start.AddMonths(18))}, Replies(sender))
    End Sub

    <Fact>
    Public Sub AgentsMessageChangesTheReservationAndIsNoticed()
        Const agentMobile As String = "09121273001"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & agentMobile & "'")
        ' (179,9) is present but with empty text.
        Config(179, 9, "")
        Dim agent = Customer(agentMobile, "سامان", "نیک", 1)
        Reservation(7301, 0, agent)

        ' "@7301-7" names reservation 7301 and status 7.
        ArmaghanTests.Receive("pass", agentMobile, "@7301-7")

        Dim today As String = ClsPublic.FarsiCHDateLong(" ")
        Dim r = Reserv(7301)
        Assert.Equal(7, CInt(r("RE_Status")))
        ' The pay, end and last dates all become today, the time is HH:mm and CU_LastUser holds
        ' the agent's CU_ID.
        Assert.Equal(today, r("RE_PayDate"))
        Assert.Equal(today, r("RE_EndDate"))
        Assert.Equal(today, r("RE_LastDate"))
        Assert.Matches("^\d\d:\d\d$", CStr(r("RE_LastTime")))
        Assert.Equal(agent, CLng(r("CU_LastUser")))
        ' The reply names the agent and quotes the message as received.
        Assert.Equal({"نماینده محترم سامان نیک پیام شما دریافت و کار شماره @7301-7 بسته شد - با تشکر"}, Replies(agentMobile))
    End Sub

    <Fact>
    Public Sub ReservationIdUnder10AndAnotherSendersMobileChangeNothing()
        Const agentMobile As String = "09121273011", otherMobile As String = "09121273012"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number IN (N'" & agentMobile & "', N'" & otherMobile & "')")
        Config(179, 9, "")
        Dim agent = Customer(agentMobile, "آرش", "نیک", 1)
        ' Reservation 7 has an id under 10, and the message for 7302 comes from a mobile that is
        ' not its agent's.
        Reservation(7, 0, agent)
        Reservation(7302, 0, agent)

        ArmaghanTests.Receive("pass", agentMobile, "@7-7", otherMobile, "@7302-7")

        For Each id In {7, 7302}
            ' Both reservations keep their starting status 1 and empty RE_PayDate.
            Assert.Equal(1, CInt(Reserv(id)("RE_Status")))
            Assert.Equal("", Reserv(id)("RE_PayDate"))
        Next
        ' Neither rejected message gets a reply.
        Assert.Empty(Replies(agentMobile))
        Assert.Empty(Replies(otherMobile))
    End Sub
End Class
