' SenderType 24 (Radcom), 25 (Rahyab account) and 27 (AFE): the calls frmSMSCartable.ProccessSMS makes for
' each (frmSMSCartable.vb:371-405), in its order and with its arguments, against the stand-ins in
' stubs/SmsGateways (Radcom.vb, RahyabAccount.vb, Afe.vb).
<Collection("StandIns")>
Public Class SenderTypes24To27Tests

    Private Const Line As String = "10004347"

    ' Queues one message as frmSmsValue does and returns its SMS_ID; the send queue and the rows the
    ' delivery polls read hold nothing else.
    Private Shared Function Queue(number As String, text As String) As Long
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 0 OR (SMS_Status = 1 AND SMS_ROWID > 0) OR SMS_Number = N'" & number & "'")
        Assert.True(New clsSMS().AddToSmsList(number, text, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
        Return CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)(0))
    End Function

    Private Shared Function Received(from As String) As DataRowCollection
        Return StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'" & from & "' ORDER BY SMS_ID").Rows
    End Function

    ' The row went out: status 1, the flag the case writes, and the id the provider gave the message.
    Private Shared Sub AssertSent(provider As String, smsId As Long, flag As Integer)
        Dim sent = StandIns.Row(smsId)
        Assert.Equal(1, CInt(sent("SMS_Status")))
        Assert.Equal(flag, CInt(sent("SMS_Flag")))
        Assert.Contains("""Id"":" & sent("SMS_ROWID") & ",""User"":""user"",""Line"":""" & Line & """,""Number"":""" & sent("SMS_Number") & """,""Text"":""" & sent("SMS_DESC") & """",
                        StandIns.Store("op=sent&provider=" & provider))
    End Sub

    <Fact>
    Public Sub RadcomSendGivesQueuedRowsTheProvidersId()
        Dim smsId = Queue("09121280001", "رادکام")
        Assert.True(New clsSMS().AddToSmsList("09121280009", "رادکام دوم", 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
        Dim output = New clsSMS().sendSmsFromListByRadcom("user", "pass", Line, "")
        AssertSent("radcom", smsId, 80)
        ' The report holds every row of the batch, each once.
        Assert.Equal(1, Split(output, "09121280001").Length - 1)
        Assert.Equal(1, Split(output, "09121280009").Length - 1)
    End Sub

    ' A message the service refuses itself (here an empty text, code 1) leaves the queue as failed.
    <Fact>
    Public Sub RadcomRefusedMessageIsMarkedFailed()
        Dim smsId = Queue("09121280010", "")
        Call New clsSMS().sendSmsFromListByRadcom("user", "pass", Line, "")
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub RadcomDeliveryPollWritesTheProvidersState()
        Dim smsId = Queue("09121280002", "رسید رادکام")
        Call New clsSMS().sendSmsFromListByRadcom("user", "pass", Line, "")
        StandIns.Store("op=state&provider=radcom&id=" & StandIns.Row(smsId)("SMS_ROWID") & "&state=Delivered")

        Assert.Contains("رسیده به گوشی", New clsSMS().ReciveMsgDeliveryFromRadcom("user", "pass"))
        Assert.Equal(85, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub RadcomCreditShowsTheAccountsCredit()
        StandIns.Store("op=account&provider=radcom&user=radcredit&password=secret&credit=750")
        Assert.Equal(" مانده حساب برابر با :  [0,""750""]", New clsSMS().ReciveMsgcreditFromRadcom("radcredit", "secret"))
    End Sub

    <Fact>
    Public Sub RahyabAccountSendGivesQueuedRowsTheProvidersId()
        Dim smsId = Queue("09121280003", "رهیاب حساب")
        Assert.Contains("Successfull", New clsSMS().sendSmsONLINE("user", "pass", Line))
        AssertSent("rahyabaccount", smsId, 77)
    End Sub

    <Fact>
    Public Sub RahyabAccountDeliveryPollWritesTheProvidersState()
        Dim smsId = Queue("09121280004", "رسید رهیاب")
        Call New clsSMS().sendSmsONLINE("user", "pass", Line)
        StandIns.Store("op=state&provider=rahyabaccount&id=" & StandIns.Row(smsId)("SMS_ROWID") & "&state=Delivered")

        Assert.Contains("رسیده به گوشی", New clsSMS().ReciveMsgDeliveryFromRahyabAccount("user", "pass"))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    ' The receive asks from the highest stored position on: each message is stored once, at its position.
    <Fact>
    Public Sub RahyabAccountReceiveStoresEachMessageOnceAsStatus11()
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 11 OR SMS_Number = N'09121280005'")
        For Each body In {"اول", "دوم"}
            StandIns.Store("op=inbox&provider=rahyabaccount&line=" & Line & "&from=09121280005&text=" & Uri.EscapeDataString(body))
        Next

        Assert.Contains("دوم", New clsSMS().ReciveMsgFromRahyabAccount("user", "pass", Line, PUBUser.User_CustomerID, False, ""))
        Assert.Equal("هیچ پیام کوتاهی دریافت نشد", New clsSMS().ReciveMsgFromRahyabAccount("user", "pass", Line, PUBUser.User_CustomerID, False, ""))

        Dim rows = Received("09121280005")
        Assert.Equal(2, rows.Count)
        Assert.Equal({"اول", "دوم"}, {rows(0)("SMS_DESC"), rows(1)("SMS_DESC")})
        Assert.Equal({1L, 2L}, {CLng(rows(0)("SMS_ROWID")), CLng(rows(1)("SMS_ROWID"))})
    End Sub

    <Fact>
    Public Sub AfeSendGivesQueuedRowsTheProvidersId()
        Dim smsId = Queue("09121280006", "عصر فرا")
        Call New clsSMS().sendSmsAFE("user", "pass", Line)
        AssertSent("afe", smsId, 77)
    End Sub

    ' A message no rule answers gets the acknowledgement, which the receive sends at once.
    ' A body of 3 characters gets the acknowledgement, also with the serial reply (148/5) switched on.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub AfeReceiveStoresMessagesAsStatus11AndSendsTheReply(serialReply As Boolean)
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row IN (5, 14)")
        If serialReply Then StandIns.Exec("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (148, 5, 1, N'سریال @PR_Serial', 0)")
        Dim from As String = If(serialReply, "09121280017", "09121280007")
        Dim id = StandIns.Store("op=inbox&provider=afe&line=" & Line & "&from=" & from & "&text=" & Uri.EscapeDataString("بله"))
        StandIns.Exec("DELETE tbl_SMS WHERE (SMS_Status = 11 AND SMS_ROWID >= " & id & ") OR SMS_Number = N'" & from & "'")

        Assert.Contains("بله", New clsSMS().getMessageReciveFromAFE("user", "pass", Line, PUBUser.User_CustomerID, False, "", ""))
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")

        Assert.Equal(CLng(id), CLng(Received(from)(0)("SMS_ROWID")))
        Dim reply = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 1 AND SMS_Number = N'" & from & "'").Rows(0)
        Assert.StartsWith("پبام شما دریافت گردید", CStr(reply("SMS_DESC")))
        AssertSent("afe", CLng(reply("SMS_ID")), 77)
    End Sub

    <Fact>
    Public Sub AfeCreditShowsTheAccountsCredit()
        StandIns.Store("op=account&provider=afe&user=afecredit&password=secret&credit=640")
        Assert.Equal("مانده اعتبار 640", New clsSMS().GetRemainingCreditAFE("afecredit", "secret"))
    End Sub

    ' Each send shows its provider's refusal of a wrong password and leaves the row queued.
    <Fact>
    Public Sub WrongPasswordIsShownAsTheProvidersRefusal()
        Dim smsId = Queue("09121280008", "رمز نادرست")
        Assert.Contains("نام کاربری یا رمز عبور اشتباه می باشد", New clsSMS().sendSmsFromListByRadcom("user", "wrong", Line, ""))
        Assert.Contains("InvalidUserPass", New clsSMS().sendSmsONLINE("user", "wrong", Line))
        Assert.Equal("username or password wrong", New clsSMS().sendSmsAFE("user", "wrong", Line))
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Status")))
    End Sub
End Class
