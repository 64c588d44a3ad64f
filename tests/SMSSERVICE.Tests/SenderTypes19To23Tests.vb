' SenderType 19 and 20 (Kavenegar), 21 (Rahyab Bulk), 22 (PayamSMS) and 23 (0098): the calls
' frmSMSCartable.ProccessSMS makes for each (frmSMSCartable.vb:333-370), with its arguments, against the
' stand-ins in stubs/SmsGateways (Kavenegar.vb, RahyabBulk.vb, PayamSms.vb, Sms0098.vb).
<Collection("StandIns")>
Public Class SenderTypes19To23Tests

    Private Const Line As String = "10004346"

    ' Queues the messages (number, text, ...) as frmSmsValue does; the send queue and the rows awaiting a
    ' delivery report hold nothing else. Returns their SMS_IDs.
    Private Shared Function Queue(ParamArray numberAndText() As String) As List(Of Long)
        ' Clearing every queued row and every sent row still awaiting a report first means the
        ' sends and polls below act only on the rows this call adds; rows left by other tests
        ' would otherwise be sent or polled along with them.
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 0 OR (SMS_Status = 1 AND SMS_Flag = 77)")
        Dim ids As New List(Of Long)
        ' Arguments come in number and text pairs, so the loop steps by two; with an odd count the
        ' last number has no text and is skipped, e.g. five arguments read pairs at indices 0 and
        ' 2 only.
        For i As Integer = 0 To numberAndText.Length - 2 Step 2
            ' Removing earlier rows for the same number keeps the SMS_ID lookup below to a single
            ' row, since it takes Rows(0) matched by number alone.
            StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & numberAndText(i) & "'")
            ' Fails the test at once if the message is not queued, rather than letting the lookup
            ' below throw on an empty result.
            Assert.True(New clsSMS().AddToSmsList(numberAndText(i), numberAndText(i + 1), 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
            ' Ids are added in argument order, so callers index ids(0), ids(1) to match their
            ' pairs.
            ids.Add(CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & numberAndText(i) & "'").Rows(0)(0)))
        Next
        Return ids
    End Function

    ' A Kavenegar row sent and awaiting its status, under the id the stand-in gave it.
    Private Shared Sub AssertSentWithTheProvidersId(smsId As Long)
        ' The row is read again after the send, so these asserts see the values the send wrote.
        Dim sent = StandIns.Row(smsId)
        Assert.Equal(1, CInt(sent("SMS_Status")))
        Assert.Equal(77, CInt(sent("SMS_Flag")))
        ' The SMS_ROWID the send wrote must equal the Id in the recorded send, which ties the row
        ' to that send; the fragment stops after the number's opening quote, so it matches as a
        ' prefix.
        Assert.Contains("""Id"":" & sent("SMS_ROWID") & ",""User"":""user"",""Line"":""" & Line & """,""Number"":""" & sent("SMS_Number"), StandIns.Store("op=sent&provider=kavenegar"))
    End Sub

    ' Puts a message from "from" in the provider's inbox of the line; status 11 rows from the new id on
    ' (other tests') are removed, as the receives that ask from the highest stored id would skip it.
    Private Shared Sub Inbox(provider As String, from As String, text As String)
        ' Store returns the id the inbox gave the message, and that id is joined into the delete
        ' below as text.
        Dim id = StandIns.Store("op=inbox&provider=" & provider & "&line=" & Line & "&from=" & from & "&text=" & Uri.EscapeDataString(text))
        ' Deleting earlier rows for the sender as well means Received finds exactly this message.
        StandIns.Exec("DELETE tbl_SMS WHERE (SMS_Status = 11 AND SMS_ROWID >= " & id & ") OR SMS_Number = N'" & from & "'")
    End Sub

    ''' <summary>
    ''' Exactly one status 11 row is required, so a receive that stores the same message twice fails
    ''' here.
    ''' </summary>
    Private Shared Function Received(from As String) As DataRow
        Dim rows = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'" & from & "'").Rows
        Assert.Equal(1, rows.Count)
        Return rows(0)
    End Function

    ''' <summary>
    ''' This property and the next read the same base config entry, one as its check flag and one as
    ''' its description; receives take them as their serial-reply arguments.
    ''' </summary>
    Private Shared ReadOnly Property ResponseSerial As Boolean
        Get
            Return ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Check)
        End Get
    End Property

    Private Shared ReadOnly Property ResponseSerialDesc As String
        Get
            Return ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Desc)
        End Get
    End Property

    ' Both Kavenegar sends (login, and api key = the password) store the provider's id for the status poll.
    <Fact>
    Public Sub KavenegarSendsGiveQueuedRowsTheProvidersId()
        Dim byLogin = Queue("09121270001", "کاوه نگار")(0)
        ' The login send returns text that holds each number it sent.
        Assert.Contains("09121270001", New clsSMS().sendSmsFromListByKavenegar("user", "pass", Line))
        AssertSentWithTheProvidersId(byLogin)
        Dim byKey = Queue("09121270002", "کاوه نگار کلید")(0)
        ' Its result is discarded; only the row's state is checked.
        Call New clsSMS().sendSmsFromListByKavenegarByAPI("user", "pass", Line)
        AssertSentWithTheProvidersId(byKey)
    End Sub

    ' The receive both cases call, and the api-key receive no case calls: status 11 rows and the replies.
    <Fact>
    Public Sub KavenegarReceivesStoreMessagesAsStatus11AndRunTheReplies()
        ' Deleting before inserting avoids a second row when an earlier run stopped early; the
        ' Finally deletes it again so other tests run without it.
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")
        ' The description carries the @PR_Serial placeholder that the serial reply fills in.
        StandIns.Exec("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (148, 5, 1, N'سریال @PR_Serial', 0)")
        Try
            Inbox("kavenegar", "09121270003", "#KV-1")
            Assert.Contains("#KV-1", New clsSMS().ReciveMsgFromKaveNegar("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
            Assert.Equal("#KV-1", Received("09121270003")("SMS_DESC"))
            ' The status 0 row for the sender is the reply the receive queued for the next send
            ' pass.
            Assert.Equal(1, StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 0 AND SMS_Number = N'09121270003'").Rows.Count)
            ' A second receive with no new inbox messages returns this fixed text; it is called
            ' without the last two arguments.
            Assert.Equal("هیچ پیام کوتاهی دریافت نشد", New clsSMS().ReciveMsgFromKaveNegar("user", "pass", Line, PUBUser.User_CustomerID))

            Inbox("kavenegar", "09121270004", "سلام")
            Call New clsSMS().ReciveMsgFromKaveNegarByAPI("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc)
            ' The stored SMS_ROWID must be above 1000000, which the id from the inbox store is
            ' expected to be.
            Assert.True(CLng(Received("09121270004")("SMS_ROWID")) > 1000000)
        Finally
            StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")
        End Try
    End Sub

    <Fact>
    Public Sub KavenegarStatusPollWritesTheProvidersStates()
        Dim ids = Queue("09121270005", "تحویل", "09121270006", "نرسید")
        Call New clsSMS().sendSmsFromListByKavenegar("user", "pass", Line)
        ' States are recorded under the SMS_ROWID each row got from the send, so the poll can
        ' match them to rows.
        StandIns.Store("op=state&provider=kavenegar&id=" & StandIns.Row(ids(0))("SMS_ROWID") & "&state=Delivered")
        StandIns.Store("op=state&provider=kavenegar&id=" & StandIns.Row(ids(1))("SMS_ROWID") & "&state=Failed")

        Call New clsSMS().getStatusFromKaveNegar("user", "pass")

        ' Delivered ends as flag 10 and Failed as flag 11.
        Assert.Equal(10, CInt(StandIns.Row(ids(0))("SMS_Flag")))
        Assert.Equal(11, CInt(StandIns.Row(ids(1))("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub KavenegarWrongPasswordFailsTheRow()
        Dim smsId = Queue("09121270007", "رمز نادرست")(0)
        ' With a wrong password the send returns this error text and sets both status and flag of
        ' the row to 2.
        Assert.StartsWith("Error To Send SMS To Server", New clsSMS().sendSmsFromListByKavenegar("user", "wrong", Line))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub RahyabBulkSendGivesQueuedRowsTheProvidersIdAndShowsTheCredit()
        Dim smsId = Queue("09121270011", "رهیاب")(0)
        ' The output is kept so the credit it reports can be checked.
        Dim output = New clsSMS().sendSmsRahyabBulk("user", "pass", Line)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("""Id"":" & StandIns.Row(smsId)("SMS_ROWID") & ",""User"":""user"",""Line"":""" & Line & """,""Number"":""09121270011""", StandIns.Store("op=sent&provider=rahyabbulk"))
        Assert.Contains("<Credit>", output)
    End Sub

    ' Rahyab Bulk's receive only shows the messages; it stores none.
    <Fact>
    Public Sub RahyabBulkReceiveShowsTheMessages()
        Inbox("rahyabbulk", "09121270012", "پیام رهیاب")
        Dim output = New clsSMS().ReciveMsgFromRahyabBulk("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc)
        Assert.Contains("origAddr    09121270012", output)
        Assert.Contains("پیام رهیاب", output)
    End Sub

    <Fact>
    Public Sub RahyabBulkDeliveryPollWritesDeliveredAndKeepsWaitingRows()
        Dim ids = Queue("09121270013", "رسید", "09121270014", "در انتظار")
        Call New clsSMS().sendSmsRahyabBulk("user", "pass", Line)
        StandIns.Store("op=state&provider=rahyabbulk&id=" & StandIns.Row(ids(0))("SMS_ROWID") & "&state=Delivered")

        ' Only the first row has a state; the second keeps flag 77 and stays awaiting a later
        ' poll.
        Call New clsSMS().ReciveMsgDeliveryFromRahyabBulk("user", "pass", 0, PUBUser.User_CustomerID)

        Assert.Equal(2, CInt(StandIns.Row(ids(0))("SMS_Flag")))
        Assert.Equal(1, CInt(StandIns.Row(ids(0))("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(ids(1))("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub RahyabBulkDeliveryForAnUnknownUserFailsTheRow()
        Dim smsId = Queue("09121270015", "کاربر ناشناس")(0)
        Call New clsSMS().sendSmsRahyabBulk("user", "pass", Line)
        ' The poll runs under a user the send did not use, returns the error text and sets the
        ' sent row's status to 2.
        Assert.StartsWith("Error To Send SMS To Server", New clsSMS().ReciveMsgDeliveryFromRahyabBulk("nobody", "pass", 0, PUBUser.User_CustomerID))
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
    End Sub

    <Fact>
    Public Sub PayamSmsSendGivesQueuedRowsTheProvidersId()
        Dim smsId = Queue("09121270021", "پیام اس ام اس")(0)
        Call New clsSMS().SendSmsPayamSMS("user", "pass", Line)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("""Id"":" & StandIns.Row(smsId)("SMS_ROWID") & ",""User"":""user"",""Line"":""" & Line & """,""Number"":""09121270021""", StandIns.Store("op=sent&provider=payamsms"))
    End Sub

    <Fact>
    Public Sub PayamSmsReceiveStoresMessagesAsStatus11()
        Inbox("payamsms", "09121270022", "ورودی پیام اس ام اس")
        Assert.Contains("ورودی پیام اس ام اس", New clsSMS().ReciveMsgPayamSMS("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
        Assert.True(CLng(Received("09121270022")("SMS_ROWID")) > 1000000)
        ' With the inbox already read, a second receive returns the fixed text.
        Assert.Equal("هیچ پیام کوتاهی دریافت نشد", New clsSMS().ReciveMsgPayamSMS("user", "pass", Line, PUBUser.User_CustomerID))
    End Sub

    ' The poll records the code the service gives in place of the id (0 for a known message) and shows the balance.
    <Fact>
    Public Sub PayamSmsDeliveryPollWritesTheResultAndShowsTheBalance()
        Dim smsId = Queue("09121270023", "تحویل پیام اس ام اس")(0)
        Call New clsSMS().SendSmsPayamSMS("user", "pass", Line)
        Dim output = New clsSMS().ReciveMsgDeliverygPayamSMS("user", "pass", 0, PUBUser.User_CustomerID)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        ' The row keeps status 1 and takes flag 0, the code the service returned.
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Flag")))
        ' Takes the text after "Credit": and trims closing braces and brackets, e.g. a reply
        ' ending {"Credit":500}] yields 500.
        Dim credit = StandIns.Store("op=accounts&provider=payamsms").Split({"""Credit"":"}, StringSplitOptions.None)(1).TrimEnd("}"c, "]"c)
        Assert.EndsWith(" مانده اعتبار :" & credit, output)
    End Sub

    <Fact>
    Public Sub PayamSmsWrongPasswordIsRefusedWithE5()
        Dim smsId = Queue("09121270024", "رمز نادرست")(0)
        Assert.Contains("نام کاربری و یا کلمه عبور صحیح نیست", New clsSMS().SendSmsPayamSMS("user", "wrong", Line))
        ' The refused row gets flag 5.
        Assert.Equal(5, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub

    <Fact>
    Public Sub Sms0098SendMarksQueuedRowsSent()
        Dim smsId = Queue("09121270031", "صفر صفر نود و هشت")(0)
        Call New clsSMS().sendSmsFromListBySqlWebService98("user", "pass", Line)
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        ' This send leaves flag 0, not the 77 other cases write, and its record holds the text but
        ' no Id.
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("""Line"":""" & Line & """,""Number"":""09121270031"",""Text"":""صفر صفر نود و هشت""", StandIns.Store("op=sent&provider=0098"))
    End Sub

    ' A refused send leaves the row queued for the next pass.
    <Fact>
    Public Sub Sms0098WrongPasswordLeavesTheRowQueued()
        Dim smsId = Queue("09121270032", "رمز نادرست")(0)
        ' The output starts with the code, a line break and the number; status 0 keeps the row in
        ' the queue.
        Assert.StartsWith("10" & vbCrLf & "09121270032", New clsSMS().sendSmsFromListBySqlWebService98("user", "wrong", Line))
        Assert.Equal(0, CInt(StandIns.Row(smsId)("SMS_Status")))
    End Sub

    ' A message the service refuses itself (here an empty text, its index 4) leaves the queue as failed.
    <Fact>
    Public Sub Sms0098RefusedMessageIsMarkedFailed()
        Dim smsId = Queue("09121270033", "")(0)
        Call New clsSMS().sendSmsFromListBySqlWebService98("user", "pass", Line)
        Assert.Equal(2, CInt(StandIns.Row(smsId)("SMS_Status")))
        ' Status 2 takes the row out of the send queue, and the flag holds the service's index for
        ' the refusal.
        Assert.Equal(4, CInt(StandIns.Row(smsId)("SMS_Flag")))
    End Sub
End Class
