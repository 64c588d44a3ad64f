' SenderType 26, Armaghan: the three calls frmSMSCartable.ProccessSMS makes (frmSMSCartable.vb:388-396),
' with its arguments, against the Armaghan stand-in (stubs/SmsGateways/Armaghan.vb).
<Collection("StandIns")>
Public Class ArmaghanTests

    ''' <summary>
    ''' The line number both the inbox entries and the send, receive and state calls use, so what is
    ''' stored under this line is what the receive asks for; IncomingRulesTests reaches it through
    ''' Receive.
    ''' </summary>
    Friend Const Line As String = "3000"

    ' Puts the messages (from, text, from, text, ...) in the stand-in's inbox of the line and runs the receive
    ' as ProccessSMS does. Status 11 rows whose SMS_ROWID is not below the new ids (other providers' tests)
    ' are removed first, since the receive asks only for ids above the highest one.
    Friend Shared Function Receive(password As String, ParamArray fromAndText() As String) As String
        ' Stays 0 when no pairs are given: the loop then never runs and the DELETE below drops
        ' every status 11 row with SMS_ROWID of 0 or more.
        Dim first As Long = 0
        ' Walks the arguments in pairs; an odd trailing element is skipped, e.g. five arguments
        ' give To 3, so i is 0 and 2 and index 4 is never read.
        For i As Integer = 0 To fromAndText.Length - 2 Step 2
            ' The Store reply is the new message's id, the value later found in SMS_ROWID; the
            ' text is escaped so Persian letters and characters such as ?, # and & survive inside
            ' the query string.
            Dim id As Long = CLng(StandIns.Store("op=inbox&provider=armaghan&line=" & Line & "&from=" & fromAndText(i) &
                                                 "&text=" & Uri.EscapeDataString(fromAndText(i + 1))))
            ' Only the first id is kept; it is the bound the DELETE below uses for every message
            ' of this call.
            If first = 0 Then first = id
        Next
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 11 AND SMS_ROWID >= " & first)
        ' The same (7,2) base config row is read twice, once as its check flag and once as its
        ' text, and both go into the receive as isResponseSerial and isResponseSerialDesc.
        Dim isResponseSerial As Boolean = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Check)
        Dim isResponseSerialDesc As String = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Desc)
        Return New clsSMS().getMessageReciveFromArghavan("user", password, Line, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc, "solrifen")
    End Function

    ' Queues one message as frmSmsValue does and returns its SMS_ID; the queue holds nothing else.
    Private Shared Function Queue(number As String, text As String) As Long
        ' Clears every status 0 row and any older row of this number, so the SMS_ID lookup below
        ' finds exactly this message.
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 0 OR SMS_Number = N'" & number & "'")
        Assert.True(New clsSMS().AddToSmsList(number, text, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0))
        ' Rows(0) is safe only because the delete above left a single row for the number.
        Return CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)(0))
    End Function

    <Fact>
    Public Sub SendGivesQueuedRowsTheProvidersId()
        Dim smsId = Queue("09121260001", "ارسال ارمغان")
        ' Sends the whole queue, which Queue reduced to this one row.
        Dim output = New clsSMS().sendSmsFromListBySqlWebServiceArmaghan("user", "pass", Line)

        Dim sent = StandIns.Row(smsId)
        Assert.Equal(1, CInt(sent("SMS_Status")))
        Assert.Equal(77, CInt(sent("SMS_Flag")))
        ' The provider's sent log is searched as JSON text, so this matches only if the fields
        ' appear in exactly this order, with the row's SMS_ROWID as Id.
        Assert.Contains("""Id"":" & sent("SMS_ROWID") & ",""User"":""user"",""Line"":""" & Line & """,""Number"":""09121260001"",""Text"":""ارسال ارمغان""", StandIns.Store("op=sent&provider=armaghan"))
        Assert.Contains(CStr(sent("SMS_ROWID")), output)
    End Sub

    <Fact>
    Public Sub ReceiveStoresTheLinesMessagesAsStatus11()
        Dim output = Receive("pass", "09121260002", "پیام ورودی ارمغان")

        ' Newest first, since status 11 rows of this number with a SMS_ROWID below this call's ids
        ' are not deleted by Receive and can remain.
        Dim received = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'09121260002' ORDER BY SMS_ID DESC").Rows(0)
        Assert.Equal("پیام ورودی ارمغان", received("SMS_DESC"))
        Assert.True(CLng(received("SMS_ROWID")) > 1000000)
        Assert.Contains("پیام ورودی ارمغان", output)
        ' Each message is handed out once.
        Assert.Equal("هیچ پیامی دریافت نشد", New clsSMS().getMessageReciveFromArghavan("user", "pass", Line, PUBUser.User_CustomerID, False, "", "solrifen"))
    End Sub

    <Fact>
    Public Sub StatePollWritesDeliveredAndFailedAndKeepsPendingRows()
        Dim ids As New List(Of Long)
        For Each number In {"09121260003", "09121260004", "09121260005"}
            StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & number & "'")
        Next
        ' Queue clears the other status 0 rows; the two rows added next use the seven-argument
        ' AddToSmsList with customer 0 and stay queued beside it.
        Queue("09121260003", "وضعیت یک")
        Assert.True(New clsSMS().AddToSmsList("09121260004", "وضعیت دو", 0, ClsPublic.FarsiCHDateLong(" "), 0, Today, 0))
        Assert.True(New clsSMS().AddToSmsList("09121260005", "وضعیت سه", 0, ClsPublic.FarsiCHDateLong(" "), 0, Today, 0))
        ' One send gives all three rows their provider ids, which the state changes below are
        ' keyed on.
        Call New clsSMS().sendSmsFromListBySqlWebServiceArmaghan("user", "pass", Line)
        For Each number In {"09121260003", "09121260004", "09121260005"}
            ids.Add(CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)(0)))
        Next
        StandIns.Store("op=state&provider=armaghan&id=" & StandIns.Row(ids(0))("SMS_ROWID") & "&state=Delivered")
        ' The third row is given no state, so the poll must treat it as still pending.
        StandIns.Store("op=state&provider=armaghan&id=" & StandIns.Row(ids(1))("SMS_ROWID") & "&state=Failed")

        Dim output = New clsSMS().getMessageStateFromArghavan("user", "pass")

        ' Delivered maps to flag 2 and Failed to 3, while the row with no reported state keeps the
        ' 77 the send left.
        Assert.Equal(2, CInt(StandIns.Row(ids(0))("SMS_Flag")))
        Assert.Equal(3, CInt(StandIns.Row(ids(1))("SMS_Flag")))
        Assert.Equal(77, CInt(StandIns.Row(ids(2))("SMS_Flag")))
        ' The output names rows by their local SMS_ID, not by the provider's SMS_ROWID.
        Assert.Contains("دریافت شده " & ids(0), output)
        Assert.Contains("دریافت نشده " & ids(1), output)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedWithCode101()
        Dim smsId = Queue("09121260006", "رمز نادرست")
        Dim output = New clsSMS().sendSmsFromListBySqlWebServiceArmaghan("user", "wrong", Line)
        ' A refused login marks the row with status 2 and flag -101, and the provider's sent log
        ' must not hold the number.
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(-101, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("خطای احراز هویت -101", output)
        Assert.DoesNotContain("""Number"":""09121260006""", StandIns.Store("op=sent&provider=armaghan"))

        ' The receive with the same wrong password reports the same -101 code after its error
        ' prefix.
        Assert.StartsWith("خطا در دریافت پیام ها : خطای احراز هویت -101",
                          New clsSMS().getMessageReciveFromArghavan("user", "wrong", Line, PUBUser.User_CustomerID, False, "", "solrifen"))
    End Sub
End Class
