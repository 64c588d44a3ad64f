Imports Newtonsoft.Json.Linq

' SenderType 7 to 12 as frmSMSCartable.ProccessSMS runs them: each job through clsSMS, with the arguments the pass
' gives it, against the providers' stand-ins.
<Collection("StandIns")>
Public Class SenderTypes7To12Tests

    Private Const User As String = "user", Pass As String = "pass", Line As String = "30007000"
    Private ReadOnly sms As New clsSMS
    Private ReadOnly isResponseSerial As Boolean = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Check)
    Private ReadOnly isResponseSerialDesc As String = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Desc)

    ' Empties the queue (and the rows waiting for a delivery report), then queues one message per text.
    Private Function Queue(number As String, ParamArray texts As String()) As Long()
        ' Rows left at status 0 or flag 77 by earlier tests are removed first, so the ids returned
        ' below belong only to this call and a send pass picks up no leftover row.
        clsDATA.ExecuteSQL("DELETE tbl_SMS WHERE SMS_Status = 0 OR SMS_Flag = 77")
        For Each body In texts
            ' Every body goes to the same number with the same remaining arguments, and a False
            ' return fails the test at once instead of leaving a shorter queue.
            Assert.True(sms.AddToSmsList(number, body, 0, " ", 0, Today))
        Next
        ' Ids come back in SMS_ID order, which is the order of texts, so Queue(n, "a", "b")(1) is
        ' the row for "b", as the Melli test relies on.
        Return StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Status = 0 ORDER BY SMS_ID").Rows.Cast(Of DataRow).Select(Function(r) CLng(r(0))).ToArray()
    End Function

    ' The stand-in's record of a message the program sent.
    Private Shared Function Sent(provider As String, id As Object) As JToken
        Return JArray.Parse(StandIns.Store("op=sent&provider=" & provider)).Single(Function(m) CLng(m("Id")) = CLng(id))
    End Function

    Private Shared Sub SetState(provider As String, id As Object, state As String)
        ' The store answers "true" when it accepts the new state, so a rejected change fails here
        ' rather than later as an unexpected flag.
        Assert.Equal("true", StandIns.Store("op=state&provider=" & provider & "&id=" & CLng(id) & "&state=" & state))
    End Sub

    Private Shared Function Credit(provider As String) As Long
        Return CLng(JArray.Parse(StandIns.Store("op=accounts&provider=" & provider)).Single(Function(a) CStr(a("User")) = User)("Credit"))
    End Function

    ' A message from number to our line, whose body names a serial that config 148/5 answers; the provider's id of it.
    Private Shared Function Inbox(provider As String, number As String, body As String, serial As String) As Long
        ' Clearing this number's rows and rewriting config 148/5 and the serial row makes
        ' AssertReceived's row count and reply text depend only on this call.
        clsDATA.ExecuteSQL("DELETE tbl_SMS WHERE SMS_Number = N'" & number & "'")
        clsDATA.ExecuteSQL("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")
        clsDATA.ExecuteSQL("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (148, 5, 1, N'سریال @PR_Serial ثبت شده است', 0)")
        clsDATA.ExecuteSQL("DELETE tbl_serialList WHERE PR_Serial = N'" & serial & "'")
        clsDATA.ExecuteSQL("INSERT INTO tbl_serialList (PR_Serial, SE_Code4) VALUES (N'" & serial & "', 0)")
        ' The body is escaped because it travels in a query string, where a body such as
        ' "#SN-9001" would otherwise be cut at the '#'. The store answers with the provider's id
        ' of the new message.
        Return CLng(StandIns.Store("op=inbox&provider=" & provider & "&line=" & Line & "&from=" & number & "&text=" & Uri.EscapeDataString(body)))
    End Function

    ' The message is stored as received (status 11) and the serial's reply is queued (status 0) to its sender.
    Private Shared Sub AssertReceived(number As String, body As String, serial As String)
        ' Ordering by SMS_ID puts the stored message first and the queued reply, inserted after
        ' it, second.
        Dim rows = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Number = N'" & number & "' ORDER BY SMS_ID").Rows
        ' Exactly two rows means the message was stored once and answered once. A second storing
        ' of the same message, which the Melli test checks for, would make it three.
        Assert.Equal(2, rows.Count)
        Assert.Equal(11, CInt(rows(0)("SMS_Status")))
        Assert.Equal(body, rows(0)("SMS_DESC"))
        Assert.Equal(0, CInt(rows(1)("SMS_Status")))
        ' The reply must hold the serial, not the whole body, followed by the rest of the template
        ' Inbox wrote.
        Assert.Contains(serial & "  ثبت شده است", CStr(rows(1)("SMS_DESC")))
    End Sub

    <Fact>
    Public Sub IranPayamakSendsQueuedRowsAndPollsTheirDelivery()
        Dim id = Queue("09121000701", "P7")(0)
        Assert.Contains("ارسال با موفقيت انجام شد", sms.sendSmsFromListBySqlWebService1000IranPayamak(User, Pass, Line))
        Dim r = StandIns.Row(id)
        ' A successful send moves the row from status 0 to status 1 and sets flag 77. The delivery
        ' poll below then changes that flag.
        Assert.Equal({1, 77}, {CInt(r("SMS_Status")), CInt(r("SMS_Flag"))})
        Dim m = Sent("iranpayamak", r("SMS_ROWID"))
        Assert.Equal({Line, "09121000701", "P7"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})

        SetState("iranpayamak", r("SMS_ROWID"), "Delivered")
        Assert.Contains("رسیده به گوشی", sms.ReciveMsgDeliveryFrom1000IranPayamak(User, Pass, 0, PUBUser.User_CustomerID))
        ' A "Delivered" state ends as flag 1 here, while Ahra's poll stores 5 for the same state.
        Assert.Equal(1, CInt(StandIns.Row(id)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub IranPayamakReceiveStoresNewMessagesAndReplies()
        sms.ReciveMsgFrom1000IranPayamak(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc)
        Inbox("iranpayamak", "09121000702", "SN-7001", "SN-7001")
        ' The largest sms_refid is read before receiving, and one new message must raise it by
        ' exactly one, for example 40 to 41.
        Dim refId = ClsGenrals.FindMaxRecord("tbl_Sms", "sms_refid", "")
        Assert.Contains("SN-7001", sms.ReciveMsgFrom1000IranPayamak(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
        AssertReceived("09121000702", "SN-7001", "SN-7001")
        Assert.Equal(refId + 1, ClsGenrals.FindMaxRecord("tbl_Sms", "sms_refid", ""))
        ' The next pass finds nothing new.
        Assert.Equal("هیچ پیام کوتاهی دریافت نشد", sms.ReciveMsgFrom1000IranPayamak(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
    End Sub

    <Fact>
    Public Sub NeginSendsQueuedRowsAndShowsTheCredit()
        Dim id = Queue("09121000801", "P8")(0)
        Dim log = sms.sendSmsFromListBySqlWebService3000Negin(User, Pass, Line)
        Dim r = StandIns.Row(id)
        Assert.Equal(1, CInt(r("SMS_Status")))
        Dim m = Sent("negin", r("SMS_Flag"))
        Assert.Equal({Line, "09121000801", "P8"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})
        Assert.EndsWith(" مانده اعتبار برابر با : " & Credit("negin"), log)
    End Sub

    <Fact>
    Public Sub NeginReceiveStoresTheInboxAndReplies()
        ' The body "GSN-8001" contains the serial "SN-8001": the stored row keeps the full body,
        ' while the reply names only the serial found in it.
        Inbox("negin", "09121000802", "GSN-8001", "SN-8001")
        Assert.Contains("GSN-8001", sms.ReciveMsgFrom3000Negins(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
        AssertReceived("09121000802", "GSN-8001", "SN-8001")
    End Sub

    <Fact>
    Public Sub AhraSendsQueuedRowsAndPollsTheirDelivery()
        Dim id = Queue("09121000901", "P9")(0)
        Assert.Contains("Successfull!", sms.sendSmsFromListBySqlWebService3000Ahra(User, Pass, Line))
        Dim r = StandIns.Row(id)
        Assert.Equal({1, 77}, {CInt(r("SMS_Status")), CInt(r("SMS_Flag"))})
        ' Ahra also copies the provider's id into SMS_Orginal, as text.
        Assert.Equal(CStr(r("SMS_ROWID")), r("SMS_Orginal"))
        Dim m = Sent("ahra", r("SMS_ROWID"))
        Assert.Equal({Line, "09121000901", "P9"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})

        SetState("ahra", r("SMS_ROWID"), "Delivered")
        Assert.Contains("رسیده به گوشی", sms.ReciveMsgDeliveryFrom3000Ahra(User, Pass, Line, PUBUser.User_CustomerID))
        Assert.Equal(5, CInt(StandIns.Row(id)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub AhraReceiveStoresTheTableAndReplies()
        Inbox("ahra", "09121000902", "#SN-9001", "SN-9001")
        Assert.Contains("#SN-9001", sms.ReciveMsgFrom3000Ahra(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
        AssertReceived("09121000902", "#SN-9001", "SN-9001")
    End Sub

    <Fact>
    Public Sub TellSmsAndSorenaSendQueuedRows()
        Dim id = Queue("09121001001", "P10")(0)
        Dim log = sms.sendSmsFromListBySqlWebServiceTellSms(User, Pass, Line)
        Assert.Equal({1, 77}, {CInt(StandIns.Row(id)("SMS_Status")), CInt(StandIns.Row(id)("SMS_Flag"))})
        Dim m = Sent("tellsms", log.Split({vbCrLf}, StringSplitOptions.None)(0))
        Assert.Equal({Line, "09121001001", "P10"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})

        id = Queue("09121001101", "P11")(0)
        log = sms.sendSmsFromListBySqlWebServiceSorenaSMS(User, Pass, Line)
        Assert.Equal({1, 77}, {CInt(StandIns.Row(id)("SMS_Status")), CInt(StandIns.Row(id)("SMS_Flag"))})
        m = Sent("sorena", log.Split({vbCrLf}, StringSplitOptions.None)(0))
        Assert.Equal({Line, "09121001101", "P11"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})
        ' Sorena's log ends with the remaining credit, read after both sends.
        Assert.EndsWith("باقی مانده اعتبار  : " & Credit("sorena"), log)
    End Sub

    <Fact>
    Public Sub MelliSendsTextsAndPatternsAndPollsTheirDelivery()
        Dim ids = Queue("09121001201", "P12", "Ali;1403/01/05")
        sms.sendSmsFromListBySqlWebServiceMelli(User, Pass, Line, 12)
        Dim text = StandIns.Row(ids(0)), pattern = StandIns.Row(ids(1))
        Assert.Equal({1, 77, 1, 77}, {CInt(text("SMS_Status")), CInt(text("SMS_Flag")), CInt(pattern("SMS_Status")), CInt(pattern("SMS_Flag"))})
        Dim m = Sent("mellipayamak", text("SMS_ROWID"))
        Assert.Equal({Line, "09121001201", "P12"}, {CStr(m("Line")), CStr(m("Number")), CStr(m("Text"))})
        Assert.Equal("Ali;1403/01/05", CStr(Sent("mellipayamak", pattern("SMS_ROWID"))("Text")))

        SetState("mellipayamak", text("SMS_ROWID"), "Delivered")
        SetState("mellipayamak", pattern("SMS_ROWID"), "Failed")
        sms.ReciveMsgDeliveryFromMelli()
        ' One poll maps both rows: the delivered text to flag 1 and the failed pattern to flag 2.
        Assert.Equal({1, 2}, {CInt(StandIns.Row(ids(0))("SMS_Flag")), CInt(StandIns.Row(ids(1))("SMS_Flag"))})
    End Sub

    <Fact>
    Public Sub MelliReceiveStoresEachMessageOnceAndReplies()
        ' Rows of other providers' tests that hold the same id would make the message look already stored.
        clsDATA.ExecuteSQL("DELETE tbl_SMS WHERE SMS_ROWID = " & Inbox("mellipayamak", "09121001202", "#SN-12001", "SN-12001"))
        Assert.Contains("#SN-12001", sms.ReciveMsgFromMelli(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
        ' The provider lists the message again on the next pass; it is not stored twice.
        sms.ReciveMsgFromMelli(User, Pass, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc)
        ' Two rows after two passes show the repeated listing was recognised by its id and not
        ' stored again.
        AssertReceived("09121001202", "#SN-12001", "SN-12001")
    End Sub

    <Fact>
    Public Sub MelliCreditShowsTheProvidersCredit()
        ' The credit appears on a line of its own within the returned text.
        Assert.Contains(vbNewLine & Credit("mellipayamak") & vbNewLine, sms.getCreaditgFromMelli(User, Pass, Line))
    End Sub

    ' A wrong password: each provider's refusal, as each send records and shows it.
    <Fact>
    Public Sub WrongLoginsComeBackAsEachProvidersRefusal()
        Dim id = Queue("09121000799", "P7")(0)
        Assert.Contains("نام كاربري يا رمز عبور صحيح نمي باشد", sms.sendSmsFromListBySqlWebService1000IranPayamak(User, "wrong", Line))
        ' A refused IranPayamak send leaves the row unsent at status 0, yet still with flag 77.
        Assert.Equal({0, 77}, {CInt(StandIns.Row(id)("SMS_Status")), CInt(StandIns.Row(id)("SMS_Flag"))})

        id = Queue("09121000899", "P8")(0)
        Assert.Contains("نام كاربري يا رمز عبور صحيح نمي باشد", sms.sendSmsFromListBySqlWebService3000Negin(User, "wrong", Line))
        ' A refused Negin send marks the row as handled, at status 1, with flag -2.
        Assert.Equal({1, -2}, {CInt(StandIns.Row(id)("SMS_Status")), CInt(StandIns.Row(id)("SMS_Flag"))})

        id = Queue("09121000999", "P9")(0)
        Assert.Equal("نام کاربری یا رمز عبور اشتباه است", sms.sendSmsFromListBySqlWebService3000Ahra(User, "wrong", Line))
        ' A refused Ahra send returns only the refusal text and leaves the row at status 0.
        Assert.Equal(0, CInt(StandIns.Row(id)("SMS_Status")))

        Queue("09121001099", "P10")
        Assert.StartsWith("Error: wrong username or password", sms.sendSmsFromListBySqlWebServiceTellSms(User, "wrong", Line))

        Queue("09121001199", "P11")
        ' A refused Sorena send reports its credit as -1.
        Assert.EndsWith("باقی مانده اعتبار  : -1", sms.sendSmsFromListBySqlWebServiceSorenaSMS(User, "wrong", Line))

        id = Queue("09121001299", "P12")(0)
        Assert.Contains("نام کاربری یا رمز عبور اشتباه می باشد.", sms.sendSmsFromListBySqlWebServiceMelli(User, "wrong", Line, 12))
        ' A refused Melli send marks the row status 1 with flag 0.
        Assert.Equal({1, 0}, {CInt(StandIns.Row(id)("SMS_Status")), CInt(StandIns.Row(id)("SMS_Flag"))})
        ' With a wrong password the credit query returns this fixed text instead of a number.
        Assert.Equal("مبلغ موجودی دریافت شده صفر می باشد", sms.getCreaditgFromMelli(User, "wrong", Line))
        ' Rows that refused sends left at status 0 are removed, so later tests start without them.
        clsDATA.ExecuteSQL("DELETE tbl_SMS WHERE SMS_Status = 0")
    End Sub
End Class
