' SenderType 13 (Payamak Aria), 14 (Para Payamak), 15 (Green Land), 16 (Toba), 17 (Mehr Afzar) and 18 (Asanak):
' the calls frmSMSCartable.ProccessSMS makes for each (frmSMSCartable.vb:282-331), in its order and with its
' arguments, against the stand-ins in stubs/SmsGateways (PayamakAria.vb with the Melli Payamak stand-in,
' ParaPayamak.vb, GreenLand.vb, Toba.vb, MehrAfzar.vb, Asanak.vb).
<Collection("StandIns")>
Public Class SenderTypes13To18Tests

    Private Const Line As String = "30001234"
    ' Payamak Aria is a payamak panel: its stand-in keeps its messages and accounts with Melli Payamak's.
    Private Const Panel As String = "mellipayamak"

    ' Queues the messages (number, text, ...) as frmSmsValue does; the send queue and the rows awaiting a
    ' delivery report hold nothing else. Returns their SMS_IDs.
    Private Shared Function Queue(ParamArray numberAndText() As String) As List(Of Long)
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_Status = 0 OR SMS_Flag = 77")
        Dim ids As New List(Of Long)
        For i As Integer = 0 To numberAndText.Length - 2 Step 2
            StandIns.Exec("DELETE tbl_SMS WHERE SMS_Number = N'" & numberAndText(i) & "'")
            Assert.True(New clsSMS().AddToSmsList(numberAndText(i), numberAndText(i + 1), 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0))
            ids.Add(CLng(StandIns.Sql("SELECT SMS_ID FROM tbl_SMS WHERE SMS_Number = N'" & numberAndText(i) & "'").Rows(0)(0)))
        Next
        Return ids
    End Function

    ' The provider's sent messages hold this row's: its id in SMS_ROWID, the line, the number and the text.
    Private Shared Sub AssertSentByProvider(provider As String, smsId As Long, user As String)
        Dim sent = StandIns.Row(smsId)
        Assert.Contains("""Id"":" & sent("SMS_ROWID") & ",""User"":""" & user & """,""Line"":""" & Line & """,""Number"":""" & sent("SMS_Number") & """,""Text"":""" & sent("SMS_DESC") & """",
                        StandIns.Store("op=sent&provider=" & provider))
    End Sub

    ' Sets a sent message's delivery state in the provider's store.
    Private Shared Sub SetState(provider As String, smsId As Long, state As String)
        Assert.Equal("true", StandIns.Store("op=state&provider=" & provider & "&id=" & StandIns.Row(smsId)("SMS_ROWID") & "&state=" & state))
    End Sub

    ' Runs a receive with an inbound "#" serial query from "from" in the provider's inbox of the line and the
    ' serial reply (base config 148/5) switched on; checks the status 11 row and the queued reply, then that the
    ' next pass stores nothing twice. Rows holding the new message's id (outbound rows of other providers too)
    ' would make the panel receives take it for one already stored, so they go first.
    Private Shared Sub AssertReceived(provider As String, from As String, receive As Func(Of String))
        StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")
        StandIns.Exec("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (148, 5, 1, N'سریال @PR_Serial', 0)")
        Try
            Dim id = StandIns.Store("op=inbox&provider=" & provider & "&line=" & Line & "&from=" & from & "&text=" & Uri.EscapeDataString("#SN-" & provider))
            StandIns.Exec("DELETE tbl_SMS WHERE SMS_ROWID = " & id & " OR SMS_Number = N'" & from & "'")

            Assert.Contains("#SN-" & provider, receive())

            Dim received = StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'" & from & "'").Rows
            Assert.Equal(1, received.Count)
            Assert.Equal("#SN-" & provider, received(0)("SMS_DESC"))
            Assert.Equal(1, StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 0 AND SMS_Number = N'" & from & "'").Rows.Count)
            receive()
            Assert.Equal(1, StandIns.Sql("SELECT * FROM tbl_SMS WHERE SMS_Status = 11 AND SMS_Number = N'" & from & "'").Rows.Count)
        Finally
            StandIns.Exec("DELETE tbl_BaseConfig WHERE BC_Group = 148 AND BC_Row = 5")
        End Try
    End Sub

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

    ' The send of each case as ProccessSMS calls it (16 to 18 get the database setting, here the line, as sender).
    Private Shared Function Send(senderType As Integer, user As String, password As String) As String
        Select Case senderType
            Case 13 : Return New clsSMS().sendSmsFromListBySqlWebServicePayamakAria(user, password, Line)
            Case 14 : Return New clsSMS().sendSmsFromListBySqlWebServiceParaPayamak(user, password, Line)
            Case 15 : Return New clsSMS().sendSmsGreenLand(user, password, Line)
            Case 16 : Return New clsSMS().sendSmsFromListBySqlWebServiceToba(user, password, Line)
            Case 17 : Return New clsSMS().sendSmsFromListBySqlWebServiceMehrafza(user, password, Line)
            Case Else : Return New clsSMS().sendSmsFromListBySqlWebServiceAsanak(user, password, Line)
        End Select
    End Function

    ' 13, 14, 16, 18 keep the provider's id with flag 77 for the delivery poll; 15 keeps its code 1 and the
    ' row's own id; 17 keeps a number of its own.
    <Theory>
    <InlineData(13, Panel)>
    <InlineData(14, "parapayamak")>
    <InlineData(16, "tsms")>
    <InlineData(18, "asanak")>
    Public Sub SendGivesQueuedRowsTheProvidersId(senderType As Integer, provider As String)
        Dim smsId = Queue("091213" & senderType & "001", "ارسال " & provider)(0)
        Dim output = Send(senderType, "user", "pass")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        AssertSentByProvider(provider, smsId, "user")
        Assert.Contains("091213" & senderType & "001", output)
    End Sub

    <Fact>
    Public Sub GreenLandSendKeepsTheServicesCode()
        Dim smsId = Queue("09121315001", "ارسال سبز")(0)
        Dim output = Send(15, "user", "pass")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Equal(smsId, CLng(StandIns.Row(smsId)("SMS_ROWID")))
        Assert.Contains("""User"":""user"",""Line"":""" & Line & """,""Number"":""09121315001"",""Text"":""ارسال سبز""", StandIns.Store("op=sent&provider=greenland"))
        Assert.Contains("ارسال با موفقیت انجام شده است", output)
    End Sub

    <Fact>
    Public Sub MehrAfzarSendMarksQueuedRowsSent()
        Dim smsId = Queue("09121317001", "ارسال مهر افزار")(0)
        Call Send(17, "user", "pass")
        Assert.Equal(1, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(77, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains("""User"":""user"",""Line"":"""",""Number"":""09121317001"",""Text"":""ارسال مهر افزار""", StandIns.Store("op=sent&provider=vallator"))
    End Sub

    <Fact>
    Public Sub ReceivesStoreMessagesAsStatus11AndRunTheReplies()
        AssertReceived(Panel, "09121313002", Function() New clsSMS().ReciveMsgFromAriaPayamak("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
        AssertReceived("parapayamak", "09121314002", Function() New clsSMS().ReciveMsgFromParaPayamak("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
        AssertReceived("greenland", "09121315002", Function() New clsSMS().ReciveGreenLand("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
        AssertReceived("tsms", "09121316002", Function() New clsSMS().ReciveMsgFromToba("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
        AssertReceived("vallator", "09121317002", Function() New clsSMS().ReciveMsgFromMehrafzar("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc))
    End Sub

    ' Sends three messages and marks the first delivered, the second failed; the poll writes the provider's
    ' codes for them and for the third, still pending.
    Private Shared Function SendThree(senderType As Integer, provider As String) As List(Of Long)
        Dim ids = Queue("091213" & senderType & "003", "تحویل یک", "091213" & senderType & "004", "تحویل دو", "091213" & senderType & "005", "تحویل سه")
        Call Send(senderType, "user", "pass")
        SetState(provider, ids(0), "Delivered")
        SetState(provider, ids(1), "Failed")
        Return ids
    End Function

    Private Shared Sub AssertFlags(ids As List(Of Long), ParamArray flags() As Integer)
        For i As Integer = 0 To ids.Count - 1
            Assert.Equal(flags(i), CInt(StandIns.Row(ids(i))("SMS_Flag")))
            Assert.Equal(1, CInt(StandIns.Row(ids(i))("SMS_Status")))
        Next
    End Sub

    ' Case 13 polls through the Melli Payamak proxy; the Aria proxy's own poll, which no case calls, reads the same.
    <Fact>
    Public Sub AriaDeliveryPollsWriteThePanelsCodes()
        Dim ids = SendThree(13, Panel)
        Call New clsSMS().ReciveMsgDeliveryFromMelli()
        AssertFlags(ids, 1, 2, 0)

        ids = SendThree(13, Panel)
        Call New clsSMS().ReciveMsgDeliveryFromAriaPayamak()
        AssertFlags(ids, 1, 2, 0)
    End Sub

    <Fact>
    Public Sub ParaDeliveryPollWritesTheServicesCodes()
        Dim ids = SendThree(14, "parapayamak")
        Call New clsSMS().ReciveMsgDeliveryFromParaPayamak("user", "pass", Line)
        AssertFlags(ids, 1, 2, 50)
    End Sub

    ' Toba answers 0 while a message is pending: the row stays in the poll set.
    <Fact>
    Public Sub TobaDeliveryPollWritesDeliveredAndFailedAndKeepsPendingRows()
        Dim ids = SendThree(16, "tsms")
        Call New clsSMS().ReciveMsgDeliveryFromToba("user", "pass", 0, PUBUser.User_CustomerID)
        AssertFlags(ids, 1, 2, 77)
    End Sub

    <Fact>
    Public Sub AsanakStatusPollWritesTheServicesStatus()
        Dim ids = SendThree(18, "asanak")
        Call New clsSMS().ReciveMsgFromAsanak("user", "pass", Line, PUBUser.User_CustomerID, ResponseSerial, ResponseSerialDesc)
        AssertFlags(ids, 2, 3, 1)
    End Sub

    ' Case 13 asks the Melli Payamak proxy for the credit of the account its sends went out on.
    <Fact>
    Public Sub CreditCallsShowTheAccountsCredit()
        StandIns.Store("op=account&provider=" & Panel & "&user=aria&password=secret&credit=4321")
        Queue("09121313006", "اعتبار")
        Call Send(13, "aria", "secret")
        Assert.Contains("4320", New clsSMS().getCreaditgFromMelli("aria", "secret", Line))

        StandIns.Store("op=account&provider=parapayamak&user=para&password=secret&credit=765")
        Assert.Contains("765", New clsSMS().getCreaditgFromParaPaymak("para", "secret", Line))
    End Sub

    ' A wrong password: each send records what the provider answers as the code does.
    <Theory>
    <InlineData(13, 1, 0, "نام کاربری یا رمز عبور اشتباه می باشد")>
    <InlineData(14, 1, 51, "نام كاربری یا رما عبور اشتباه است")>
    <InlineData(15, 1, 0, "نام کاربری و یا رمز عبور اشتباه است")>
    <InlineData(16, 1, -8, "ﻧﺎم ﮐﺎرﺑﺮي و ﯾﺎ ﮐﻠﻤﻪ ﻋﺒﻮر ﻧﺎدرﺳﺖ ﻣﯽ ﺑﺎﺷﺪ")>
    <InlineData(17, 0, 0, "نام کاربری یا رمز عبور اشتباه است")>
    <InlineData(18, 2, 2, "(401)")>
    Public Sub WrongPasswordIsRefusedAsTheProviderSaysIt(senderType As Integer, status As Integer, flag As Integer, text As String)
        Dim smsId = Queue("091213" & senderType & "007", "رمز نادرست")(0)
        Dim output = Send(senderType, "user", "wrong")
        Assert.Equal(status, CInt(StandIns.Row(smsId)("SMS_Status")))
        Assert.Equal(flag, CInt(StandIns.Row(smsId)("SMS_Flag")))
        Assert.Contains(text, output)
        StandIns.Exec("DELETE tbl_SMS WHERE SMS_ID = " & smsId)
    End Sub

    ' The credit calls tell a wrong login apart as the code does.
    <Fact>
    Public Sub WrongPasswordGetsNoCredit()
        Assert.Contains("مبلغ موجودی دریافت شده صفر می باشد", New clsSMS().getCreaditgFromMelli("user", "wrong", Line))
        Assert.Contains("نام کاربری و یا رمز عبور اشتباه می باشد", New clsSMS().getCreaditgFromParaPaymak("user", "wrong", Line))
    End Sub
End Class
