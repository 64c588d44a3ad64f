' SenderType 0 (the SQL sender), 1 (sms1000), 2 (adpdigital), 3 (Parsa and its REST branch), 4 (Magfa) and
' 5 (Kasra): the calls frmSMSCartable.ProccessSMS makes for each (frmSMSCartable.vb:199-243), in its order and
' with its arguments, against the SQL Server stand-in's second database and the stand-ins in stubs/SmsGateways
' (Sms1000.vb, Adp.vb, Parsa.vb with IranSmsService.vb, Magfa.vb, Kasra.vb).
<Collection("StandIns")>
Public Class SenderTypes0To5Tests

    ''' <summary>
    ''' The sender line every send and inbox call here uses. AssertSent expects it back in the
    ''' provider's record, except on the REST branch, where the line is empty.
    ''' </summary>
    Private Const Line As String = "30001001"

    ' Queues one message as frmSmsValue does; the send queue and the rows the delivery polls pick hold nothing
    ' else. Returns its SMS_ID.
    Private Shared Function Queue(number As String, text As String) As Long
        ' Clearing first means the send routines, which take the oldest queued rows, see this
        ' message alone.
        ClearQueue()
        ' Removing older rows for the number lets the SMS_ID lookup below read Rows(0) as the new
        ' row; a second row would make that pick unreliable.
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & number & "'")
        ' Assert.True stops the test at once when AddToSmsList reports False, so no later step
        ' runs on a row that was never queued.
        Assert.True(New clsSMS().AddToSmsList(number, text, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
        Return CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)(0))
    End Function

    Private Shared Sub ClearQueue()
        ' Status 0 rows are the send queue. Status 1 rows with a positive SMS_ROWID and a flag in
        ' this list are sent rows a delivery poll may still pick, so both kinds go.
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 0 OR (SMS_Status = 1 AND SMS_ROWID > 0 AND SMS_Flag IN (0, 30, 32, 46, 77))")
    End Sub

    ' The provider's message (as the store's JSON) with this id holds this line, number and text.
    Private Shared Sub AssertSent(provider As String, id As Long, line As String, number As String, text As String)
        ' The expected text stops after Text's closing quote, so later fields may follow. Field
        ' order and exact JSON spelling must match, so a text holding a double quote, which JSON
        ' escapes, would not be found.
        Assert.Contains("{""Id"":" & id & ",""User"":""user"",""Line"":""" & line & """,""Number"":""" & number & """,""Text"":""" & text & """",
                        StandIns.Store("op=sent&provider=" & provider))
    End Sub

    ' The id the provider gave its last message.
    Private Shared Function LastSentId(provider As String) As Long
        ' Takes every "Id": number in the provider's sent listing and keeps the last; Last throws
        ' when the listing has none.
        Return CLng(Text.RegularExpressions.Regex.Matches(StandIns.Store("op=sent&provider=" & provider), """Id"":(\d+)").Cast(Of Text.RegularExpressions.Match).Last.Groups(1).Value)
    End Function

    ' The credit the provider's default account has left.
    Private Shared Function Credit(provider As String) As Long
        ' Reads the credit of the account with user "user" and password "pass". If that account is
        ' absent the group is empty and CLng("") throws.
        Return CLng(Text.RegularExpressions.Regex.Match(StandIns.Store("op=accounts&provider=" & provider), """User"":""user"",""Password"":""pass"",""Credit"":(\d+)").Groups(1).Value)
    End Function

    Private Shared Sub Deliver(provider As String, id As Long)
        ' The store must answer "true" when the message with this id is set to Delivered,
        ' otherwise the test fails here before any poll runs.
        Assert.Equal("true", StandIns.Store("op=state&provider=" & provider & "&id=" & id & "&state=Delivered"))
    End Sub

    Private Shared Function Inbox(provider As String, line As String, from As String, text As String) As Long
        ' Rows for the sender are deleted so counts by number afterwards cover only what the
        ' receive pass writes.
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & from & "'")
        ' The text is escaped because it goes into a query string and may hold Persian letters,
        ' spaces or "@". The store's reply, the new inbox id, is returned.
        Return CLng(StandIns.Store("op=inbox&provider=" & provider & "&line=" & line & "&from=" & from & "&text=" & Uri.EscapeDataString(text)))
    End Function

    ' ---- SenderType 0: each queued row goes to the remote system's Ict.S_SmsList_Save (company 5 or 7).

    Private Const Remote As String = "Data Source=127.0.0.1,14330;Initial Catalog=SmsRemote;Persist Security Info=False;User ID=sa;Password=pass"

    ''' <summary>
    ''' Company 5 expects an empty SmsNumberInc and company 7 expects "2"; both must leave the local
    ''' row at status 1.
    ''' </summary>
    <Theory>
    <InlineData(5, "")>
    <InlineData(7, "2")>
    Public Sub SqlSenderSavesQueuedRowsInTheRemoteList(company As Integer, numberInc As String)
        ' For company 5 the number is "09121000501". The apostrophe checks that a single quote
        ' reaches the remote row intact, which is why the lookup doubles it inside its SQL
        ' literal.
        Dim smsId = Queue("09121000" & company & "01", "P0 it's " & company)
        Dim output = New clsSMS().sendSmsFromListBySqlWeb(Remote, 12, company)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Dim saved = clsDATA.GetDataTableFromRemoteServer("SELECT * FROM S_SmsList WHERE Message = N'P0 it''s " & company & "'", New SqlClient.SqlConnection(Remote)).Rows
        Assert.Equal(1, saved.Count)
        Assert.Equal(12, CInt(saved(0)("User_ID")))
        Assert.Equal("09121000" & company & "01", saved(0)("MobileNumber"))
        Assert.Equal(numberInc, saved(0)("SmsNumberInc").ToString())
        ' The whole output must be the remote row's SmsList_ID and one CRLF, which also shows
        ' exactly one row was sent.
        Assert.Equal(saved(0)("SmsList_ID").ToString() & vbCrLf, output)
    End Sub

    <Fact>
    Public Sub SqlSenderMarksTheRowFailedForAnotherCompany()
        Dim smsId = Queue("09121000001", "P0 company 0")
        ' Company 0 is neither 5 nor 7. The exact match means nothing, not even an id, follows the
        ' dots, and the row must end with status and flag 2.
        Assert.Equal("Error To Send SMS To Server ...... ", New clsSMS().sendSmsFromListBySqlWeb(Remote, 12, 0))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    ' ---- SenderType 1: sms1000.

    <Fact>
    Public Sub Sms1000SendKeepsTheIdAndShowsTheCredit()
        Dim smsId = Queue("09121001001", "P1 ارسال")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService1000("user", "pass", Line)
        Dim id = LastSentId("sms1000")
        ' Status 1 with flag 77 is a state ClearQueue treats as awaiting a delivery poll;
        ' SMS_ROWID must hold the id the provider gave.
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(id, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        AssertSent("sms1000", id, Line, "09121001001", "P1 ارسال")
        ' The label has two spaces before the figure, and the figure must equal the account's
        ' credit after the send.
        Assert.Contains("مانده حساب اعتباری پیام کوتاه :  " & Credit("sms1000"), output)
    End Sub

    ' An "@job-status" message from the job's agent changes the job's status (clsSMS.Sms1000DeliveryAndReservations.vb passes the sender).
    <Fact>
    Public Sub Sms1000ReceiveStoresTheMessageAndRunsItsReply()
        ' The agent gets no notice of the change (179/9 off).
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 179 AND BC_Row = 9")
        StandIns.Exec("DELETE tbl_Customer WHERE CU_ID = 8101")
        StandIns.Exec("DELETE tbl_Reserv WHERE RE_ID = 8101")
        ' CU_Mobile matches the sender, and customer 8101 is the reservation's CU_ID2, which ties
        ' the message to that reservation.
        StandIns.Exec("INSERT INTO tbl_Customer (CU_ID, CU_TYPE2, CU_FName, CU_Mobile) VALUES (8101, 1, N'P1', N'09121001002')")
        ' RE_Status starts at 1, so the 9 asserted later can only come from the message "@8101-9":
        ' reservation 8101 and status 9.
        StandIns.Exec("INSERT INTO tbl_Reserv (RE_ID, CU_ID2, RE_PayDate, RE_Status) VALUES (8101, 8101, N'', 1)")
        Dim id = Inbox("sms1000", Line, "09121001002", "@8101-9")

        Dim output = New clsSMS().ReciveMsgFrom1000("user", "pass", 0, PUBUser.User_CustomerID)

        Dim received = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Number = N'09121001002'").Rows
        Assert.Equal(1, received.Count)
        ' Status 20 here, where the ADP and Parsa receive checks expect 11.
        Assert.Equal(20, CInt(received(0)("SMS_Status")))
        Assert.Equal("@8101-9", received(0)("SMS_DESC"))
        ' SMS_ROWID keeps the provider's inbox id and SMS_Orginal the line the message came in on.
        Assert.Equal(id, CLng(received(0)("SMS_ROWID")))
        Assert.Equal(Line, received(0)("SMS_Orginal"))
        Assert.Equal(9, CInt(StandIns.Sql("SELECT RE_Status FROM tbl_Reserv WHERE RE_ID = 8101").Rows(0)(0)))
        Assert.Contains("@8101-9", output)
    End Sub

    <Fact>
    Public Sub Sms1000DeliveryWritesTheStateDigit()
        Dim smsId = Queue("09121001003", "P1 تحویل")
        Call New clsSMS().sendSmsFromListBySqlWebService1000("user", "pass", Line)
        ' The id handed to the store is the provider id that the send wrote into SMS_ROWID.
        Deliver("sms1000", CLng(StandIns.Row(smsId)("SMS_ROWID")))
        Dim output = New clsSMS().ReciveMsgDeliveryFrom1000("user", "pass", 0, PUBUser.User_CustomerID)
        ' Flag 2 with "دریافت شد", the text SMS1000Result gives for code 2, followed by a space
        ' and the local SMS_ID.
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("دریافت شد " & smsId, output)
    End Sub

    <Fact>
    Public Sub Sms1000RefusalIsLoggedAndNoIdKept()
        Dim smsId = Queue("09121001004", "P1 رمز")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService1000("user", "wrong", Line)
        ' A refused send keeps SMS_ROWID at 0, so no provider id exists for a later poll.
        Assert.Equal(0, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        Assert.Contains("Invalid username or password", output)
        ' The output must end with the credit label and its trailing space, so no credit figure is
        ' printed after a refusal.
        Assert.EndsWith("اعتبار شما ", output)
    End Sub

    ' ---- SenderType 2: adpdigital.

    <Fact>
    Public Sub AdpSendKeepsTheIdAndShowsTheBalance()
        Dim smsId = Queue("09121002001", "P2 ارسال")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService2000("user", "pass", Line)
        Dim id = LastSentId("adp")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(id, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        ' The provider receives "989121002001": the leading 0 of "09121002001" is replaced by 98.
        AssertSent("adp", id, Line, "989121002001", "P2 ارسال")
        Assert.EndsWith("مانده اعتبار  " & Credit("adp"), output)
    End Sub

    <Fact>
    Public Sub AdpReceiveStoresTheMessage()
        Inbox("adp", Line, "09121002002", "P2 دریافت")
        Dim output = New clsSMS().ReciveMsgFrom2000("user", "pass", 0, PUBUser.User_CustomerID)
        Dim received = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Number = N'09121002002'").Rows
        Assert.Equal(1, received.Count)
        ' Received messages get status 11; the output lists the number, two spaces, the text and a
        ' CRLF.
        Assert.Equal(11, CInt(received(0)("SMS_Status")))
        Assert.Equal("P2 دریافت", received(0)("SMS_DESC"))
        Assert.Contains("09121002002  P2 دریافت" & vbCrLf, output)
    End Sub

    <Fact>
    Public Sub AdpDeliveryWritesTheStatus()
        Dim smsId = Queue("09121002003", "P2 تحویل")
        Call New clsSMS().sendSmsFromListBySqlWebService2000("user", "pass", Line)
        Deliver("adp", CLng(StandIns.Row(smsId)("SMS_ROWID")))
        ' Unlike the other delivery polls here, this one takes the line as its third argument
        ' rather than 0.
        Dim output = New clsSMS().ReciveMsgDeliveryFrom2000("user", "pass", Line, PUBUser.User_CustomerID)
        ' Flag 31, and the text SMSResultAriana gives for code 1, whose own trailing space plus
        ' one more precede the SMS_ID.
        Assert.Equal(31, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("رسیده به گوشی  " & smsId, output)
    End Sub

    <Fact>
    Public Sub AdpRefusalMarksTheRowFailed()
        Dim smsId = Queue("09121002004", "P2 رمز")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService2000("user", "wrong", Line)
        ' A refused ADP send fails the row with status and flag 2, and the log names the SMS_ID
        ' right after the dots.
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("Error To Send SMS To Server ...... " & smsId, output)
    End Sub

    ' A number of eight digits or fewer is not sent and fails its row alone; one with a plus sign is sent.
    <Fact>
    Public Sub AdpFailsAShortNumberAndSendsTheRest()
        Dim shortId = Queue("12345678", "P2 کوتاه")
        Dim plus As String = "+9891210020"
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number IN (N'" & plus & "', N'09121002008')")
        ' These rows are queued after Queue, because its ClearQueue would otherwise delete them.
        ' The short number is therefore the oldest row and is met first.
        Assert.True(New clsSMS().AddToSmsList(plus, "P2 بعلاوه", 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
        Assert.True(New clsSMS().AddToSmsList("09121002008", "P2 بعدی", 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
        Call New clsSMS().sendSmsFromListBySqlWebService2000("user", "pass", Line)
        ' "12345678" has eight digits, so its row alone is failed; both later rows still reach
        ' status 1 with a provider id.
        Assert.Equal(2, CInt(StandIns.Row(shortId)("SMS_Status")))
        For Each number In {plus, "09121002008"}
            Dim sent = StandIns.Sql("SELECT SMS_Status, SMS_ROWID FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)
            Assert.Equal(1, CInt(sent("SMS_Status")))
            Assert.True(CLng(sent("SMS_ROWID")) > 0)
        Next
    End Sub

    ' The ADP calls of clsSMS.RadcomDeliveryAdp.vb that no SenderType makes, on the same service: send, receive, delivery.
    <Fact>
    Public Sub AdpCallsOfNoCaseSendReceiveAndPoll()
        Dim smsId = Queue("09121002005", "P2 ADP")
        Dim sms As New clsSMS()
        sms.sendSmsFromListBySqlWebServiceADP("user", "pass", Line)
        ' The ADP send leaves flag 0, where the 2000 send writes 77, yet it still stores the
        ' provider id checked next.
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Flag")))
        AssertSent("adp", CLng(StandIns.Row(smsId)("SMS_ROWID")), Line, "989121002005", "P2 ADP")

        Inbox("adp", Line, "09121002006", "P2 ADP in")
        sms.ReciveMsgFromADP("user", "pass", Line, PUBUser.User_CustomerID)
        Assert.Equal(1, StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'09121002006'").Rows.Count)

        ' Queue clears again, so a sent row with flag 0 and a provider id, like the one above, is
        ' removed before this row goes through the 2000 routine and is polled.
        Dim polled = Queue("09121002007", "P2 ADP poll")
        sms.sendSmsFromListBySqlWebService2000("user", "pass", Line)
        Deliver("adp", CLng(StandIns.Row(polled)("SMS_ROWID")))
        sms.ReciveMsgDeliveryFromADP("user", "pass", 0, PUBUser.User_CustomerID)
        Assert.Equal(31, CInt(StandIns.Row(polled)("SMS_Flag")))
    End Sub

    ' ---- SenderType 3: Parsa (SOAP when the database setting has 3 characters or fewer, else iransmsservice REST).

    <Fact>
    Public Sub ParsaSendKeepsTheIdOnEitherBranch()
        Dim smsId = Queue("09121003001", "P3 SOAP")
        ' An empty fourth argument takes the SOAP branch; "user" below has four characters, more
        ' than three, and takes the REST branch.
        Call New clsSMS().sendSmsFromListBySqlWebService3000Parsa("user", "pass", Line, "", "test1")
        Dim id = LastSentId("parsasms")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(id, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        AssertSent("parsasms", id, Line, "09121003001", "P3 SOAP")

        smsId = Queue("09121003002", "P3 REST")
        Call New clsSMS().sendSmsFromListBySqlWebService3000Parsa("user", "pass", Line, "user", "test1")
        id = LastSentId("iransmsservice")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        ' On the REST branch the flag stays 0. The provider record has an empty line and the text
        ' prefixed with "test1: ", from the fifth argument.
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(id, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        AssertSent("iransmsservice", id, "", "09121003002", "test1: P3 REST")
    End Sub

    <Fact>
    Public Sub ParsaDeliveryWritesTheStatus()
        Dim smsId = Queue("09121003003", "P3 تحویل")
        Call New clsSMS().sendSmsFromListBySqlWebService3000Parsa("user", "pass", Line, "", "test1")
        Deliver("parsasms", CLng(StandIns.Row(smsId)("SMS_ROWID")))
        Dim output = New clsSMS().ReciveMsgDeliveryFrom3000("user", "pass", 0, PUBUser.User_CustomerID)
        Assert.Equal(31, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("رسیده به گوشی  " & smsId, output)
    End Sub

    ' The message is stored, its acknowledgement (no serial replies configured) queued and sent by the
    ' receive's own send pass.
    <Fact>
    Public Sub ParsaReceiveStoresTheMessageAndSendsItsReply()
        ClearQueue()
        ' Removing base config 148 rows 5 and 14 switches off the serial replies, so the reply
        ' queued is the plain acknowledgement.
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row IN (5, 14)")
        Inbox("parsasms", Line, "09121003004", "P3 دریافت")
        Dim output = New clsSMS().ReciveMsgFrom3000("user", "pass", Line, PUBUser.User_CustomerID, False, "", "")
        Dim received = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Number = N'09121003004' ORDER BY SMS_ID").Rows
        ' Two rows for the sender: the stored message at status 11, then the reply, sent within
        ' the same call and found in the provider's record with its own text.
        Assert.Equal(2, received.Count)
        Assert.Equal(11, CInt(received(0)("SMS_Status")))
        Assert.Equal("P3 دریافت", received(0)("SMS_DESC"))
        Assert.Equal(1, CInt(received(1)("SMS_Status")))
        AssertSent("parsasms", CLng(received(1)("SMS_ROWID")), Line, "09121003004", CStr(received(1)("SMS_DESC")))
        ' The log shows the text, two spaces and "از شماره" before the sender's number.
        Assert.Contains("P3 دریافت  از شماره 09121003004", output)
    End Sub

    <Fact>
    Public Sub ParsaRefusalIsKeptAsTheServicesCode()
        Dim smsId = Queue("09121003005", "P3 رمز")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService3000Parsa("user", "wrong", Line, "", "test1")
        ' The SOAP refusal still leaves flag 1, and SMS_ROWID holds -1 instead of a provider id.
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(-1, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        Assert.Contains("نام کاربری یا رمز عبور معتبر نمی باشد", output)

        ' REST: the row stays queued with the answer's code.
        smsId = Queue("09121003006", "P3 کلید")
        Call New clsSMS().sendSmsFromListBySqlWebService3000Parsa("user", "pass", Line, "wrongkey", "test1")
        ' "wrongkey" has eight characters, so it takes the REST branch. The row stays at status 0,
        ' where the next send run picks it again.
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(401, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    ' ---- SenderType 4: Magfa (domain = the server setting, sender = SmsUser).

    <Fact>
    Public Sub MagfaSendQueuesTheRowAndShowsTheCredit()
        Dim smsId = Queue("09121004001", "P4 ارسال")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService3000Magfa("user", "pass", "magfa", Line)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        ' Magfa rows keep their own SMS_ID in SMS_ROWID, not the provider's id, which is read from
        ' the store instead.
        Assert.Equal(smsId, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        AssertSent("magfa", LastSentId("magfa"), Line, "09121004001", "P4 ارسال")
        ' The output ends with "]", two spaces, a dash, two spaces and the remaining credit.
        Assert.EndsWith("]  -  " & Credit("magfa"), output)
    End Sub

    ' With the serial answer on (base config 7/2), a message holding a free serial claims it for the sender.
    <Fact>
    Public Sub MagfaReceiveStoresTheMessageAndClaimsItsSerial()
        StandIns.Exec("DELETE tbl_serialList WHERE PR_Serial = N'P4S8101'")
        ' SE_Code4 0 leaves the serial free. 10 marks it claimed, the value
        ' getSerialFromSerialList writes together with the sender's number.
        StandIns.Exec("INSERT INTO tbl_serialList (PR_Serial, SE_Code4) VALUES (N'P4S8101', 0)")
        Inbox("magfa", Line, "09121004002", "P4S8101")
        ' CInt turns the line "30001001" into 30001001. True turns the serial answer on, and "P4
        ' گارانتی" is the reply text expected in the second row.
        Dim output = New clsSMS().ReciveMsgFrom3000Magfa("user", "pass", "magfa", CInt(Line), PUBUser.User_CustomerID, True, "P4 گارانتی")
        Dim rows = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Number = N'09121004002' ORDER BY SMS_ID").Rows
        Assert.Equal(2, rows.Count)
        Assert.Equal(11, CInt(rows(0)("SMS_Status")))
        Assert.Equal("P4S8101", rows(0)("SMS_DESC"))
        Assert.Equal("P4 گارانتی", rows(1)("SMS_DESC"))
        Dim serial = StandIns.Sql("SELECT SE_Code4, CU_Mobil FROM tbl_serialList WHERE PR_Serial = N'P4S8101'").Rows(0)
        Assert.Equal(10, CInt(serial("SE_Code4")))
        Assert.Equal("09121004002", serial("CU_Mobil"))
        ' The log numbers the message "#1:" and puts its text on the next line.
        Assert.Contains("#1:" & vbCrLf & "P4S8101", output)
    End Sub

    <Fact>
    Public Sub MagfaDeliveryWritesTheMessagesId()
        Dim smsId = Queue("09121004003", "P4 تحویل")
        Call New clsSMS().sendSmsFromListBySqlWebService3000Magfa("user", "pass", "magfa", Line)
        Dim output = New clsSMS().ReciveMsgDeliveryFrom3000Magfa("user", "pass", "magfa", 0, PUBUser.User_CustomerID)
        ' After the poll, SMS_Flag holds the provider's message id, and the output ends with the
        ' same number.
        Assert.Equal(LastSentId("magfa"), CLng(StandIns.Row(smsId)("SMS_Flag")))
        Assert.EndsWith(LastSentId("magfa").ToString(), output)
    End Sub

    <Fact>
    Public Sub MagfaRefusalIsKeptAsTheServicesCode()
        Dim smsId = Queue("09121004004", "P4 رمز")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService3000Magfa("user", "wrong", "magfa", Line)
        ' The provider's refusal code 19 goes into SMS_Flag, and its English message into the log.
        Assert.Equal(19, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("Error occurred, code: 19, You're not entering the correct combination of Username/Password", output)
    End Sub

    ' ---- SenderType 5: Kasra (panelesms), send only.

    <Fact>
    Public Sub KasraSendKeepsTheServicesCode()
        Dim smsId = Queue("09121005001", "P5 ارسال")
        Dim output = New clsSMS().sendSmsFromListBySqlWebService3000Kasra("user", "pass", Line)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(smsId, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        ' Kasra's record holds "9121005001", with the leading 0 dropped; SMS_ROWID keeps the local
        ' SMS_ID.
        AssertSent("panelesms", LastSentId("panelesms"), Line, "9121005001", "P5 ارسال")
        ' Flag 1 and the opening text are the code 1 entry of SMS3000ResultKasra.
        Assert.StartsWith("موفقیت آمیز بود", output)
    End Sub

    <Fact>
    Public Sub KasraRefusalIsLogged()
        Queue("09121005002", "P5 رمز")
        ' A wrong password must put the code 0 text of SMS3000ResultKasra at the start of the log;
        ' the queued row itself is not checked.
        Assert.StartsWith("کاربر مورد نظر صحیح نیست", New clsSMS().sendSmsFromListBySqlWebService3000Kasra("user", "wrong", Line))
    End Sub

End Class
