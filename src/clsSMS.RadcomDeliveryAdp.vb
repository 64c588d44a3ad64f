Imports System.Data.SqlClient
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Partial Public Class clsSMS
    Inherits clsDataAccess


    ''' <summary>
    ''' Polls the REST delivery endpoint for up to 20 of the newest sent rows and maps each reply to
    ''' a flag from 80 to 86 plus a status text. It writes that flag back to tbl_Sms and returns one
    ''' log line per row. An empty string means no row qualified. Rows qualify when SMS_Status is 1,
    ''' sms_rowID is above zero and the flag is not 83, 84 or 85.
    ''' </summary>
    Public Function ReciveMsgDeliveryFromRadcom(ByVal smsUserName As String, ByVal smsPassword As String) As String
        ' Any runtime error jumps to L16, which marks the row being processed at that moment
        ' (uNumber) as failed. If the error strikes before the first row is read, uNumber is still
        ' 0.
        On Error GoTo L16
        Cursor.Current = Cursors.WaitCursor

        Dim RefID As Long
        Dim uNumber As Long = 0
        Dim sRes As String = ""

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim tblMsgs As New DataTable
        Dim tblMsgsT As New DataTable
        ' Flags 83, 84 and 85 are excluded, so a row reaching one of them is never polled again.
        ' Rows at 80, 81, 82, 86 or any other flag are selected again on every call.
        tblMsgs = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And Not SMS_FLAG in(83,84,85)  Order By SMS_ID desc ; ")
        If tblMsgs.Rows.Count < 1 Then Return ""

        Dim TMP As String = ""
        Dim FF As Integer = 0

        For i As Integer = 0 To tblMsgs.Rows.Count - 1
            ' sms_rowID is the provider-side id, sent below as both uniqid and messageid. SMS_ID
            ' is the local key used in the UPDATE. Val turns non-numeric text into 0 rather than
            ' throwing.
            RefID = CType(Val(tblMsgs.Rows(i)("sms_rowID").ToString.Trim), Long)
            uNumber = CType(Val(tblMsgs.Rows(i)("SMS_ID").ToString.Trim), Long)
            ' FF is reset for every row, so a numeric code parsed from an earlier reply cannot
            ' carry over into this one.
            FF = 0
            Dim customers As New Customersdelivery()
            customers.op = "delivery"
            customers.uname = smsUserName
            customers.pass = smsPassword
            customers.uniqid = RefID
            customers.messageid = RefID

            ' A new client and request are built for each row. The base URL comes from application
            ' settings.
            Dim client As New RestSharp.RestClient(My.Settings.SMS_SERVICE_radcom_ippanel_smsserver)
            Dim request As New RestSharp.RestRequest(RestSharp.Method.POST)
            request.AddHeader("cache-control", "no-cache")
            request.AddHeader("Content-Type", "application/json")
            ' The Customersdelivery object is serialized with Json.NET and becomes the raw POST
            ' body added below.
            Dim str = JsonConvert.SerializeObject(customers)

            request.AddParameter("undefined", str, RestSharp.ParameterType.RequestBody)
            Dim response As RestSharp.IRestResponse = client.Execute(request)

            Console.WriteLine(response.Content)
            ' Quotes and square brackets are stripped. A reply like ["5","delivered"] becomes
            ' 5,delivered, while a bare "delivered" becomes delivered.
            TMP = response.Content.Replace("""", "")
            TMP = TMP.Replace("[", "")
            TMP = TMP.Replace("]", "")
            ' When a comma remains, the text before it is read into FF with Val and the text after
            ' it is kept as the status word. With 5,delivered, FF becomes 5 and TMP becomes
            ' delivered.
            If InStr(TMP, ",") > 0 Then
                FF = CType(Val(Mid(TMP, 1, InStr(TMP, ",") - 1)), Integer)
                TMP = Mid(TMP, InStr(TMP, ",") + 1)
            End If
            ' The status word is mapped only when no non-zero code came back. The plain reply
            ' delivered gives FF 85 with its fixed text. The reply 12,delivered keeps FF 12 and
            ' leaves the raw word as the text.
            If FF = 0 Then
                Select Case TMP
                    Case "notsync"
                        TMP = "در حال ارسال"
                        FF = 80
                    Case "send"
                        TMP = "ارسال شده "
                        FF = 81
                    Case "pending"
                        TMP = "رسیده به مخابرات"
                        FF = 82
                    Case "failed"
                        TMP = "نرسیده به گوشی"
                        FF = 83
                    Case "discarded"
                        TMP = " بلک لیست"
                        FF = 84
                    Case "delivered"
                        TMP = "رسیده به گوشی"
                        FF = 85
                    Case "null"
                        TMP = " که کد بالک ارسالی اشتباه است"
                        FF = 86
                    ' Any unrecognised word falls back to flag 80, the same flag as notsync. This
                    ' includes an empty reply, because stripping leaves an empty TMP.
                    Case Else
                        FF = 80
                        TMP = "نا مشخص"


                End Select
            End If

            ' DoEvents keeps the form painting between rows, because the whole loop runs on the
            ' calling thread.
            Application.DoEvents()
            ' A half-second pause per row spaces out calls to the endpoint. A full batch of 20
            ' rows therefore spends at least 10 seconds sleeping.
            Thread.Sleep(500)
            ' Each log line is the status text, the text SmsResultRadCom gives for FF, the local
            ' SMS_ID and the provider id.
            sRes = sRes & TMP + SmsResultRadCom(FF) + " " & uNumber & " " & RefID & vbCrLf

            ' SMS_Status stays 1, so the row is selected again next time unless FF is 83, 84 or
            ' 85. SMS_SendDate is overwritten with the poll time on every pass.
            Dim strSql As String = "Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " + FF.ToString + " , SMS_SendDate = getdate() " & _
                                       "Where SMS_ID = " & uNumber & " "
            Call ExecuteSQL(strSql)

        Next


        tblMsgs.Clear()
        tblMsgs = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Cursor.Current = Cursors.Default

        Return sRes

' This handler is reached only through On Error. It sets status 2 and flag 2 on the current row,
' and that drops the row out of later delivery polls, which select status 1 only.
L16:
        Cursor.Current = Cursors.Default
        Call ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                                         "Where SMS_ID = " & uNumber & " ")

        ' Err.Description still holds the failing call's message here, because On Error GoTo keeps
        ' the error until the procedure exits.
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' POSTs a JSON string as UTF-8 and returns the response body for HTTP 200, or the literal text
    ''' "Nothing" for any other status that GetResponse returns without throwing. HttpWebRequest
    ''' raises a WebException for error statuses, so those never reach the Else branch.
    ''' </summary>
    Private Function postJsonData(destinationUrl As String, RequestJson As String) As String
        Dim _WebRequest As HttpWebRequest = Nothing
        _WebRequest = WebRequest.Create(destinationUrl)
        Dim byteArray() As Byte = Encoding.UTF8.GetBytes(RequestJson)
        _WebRequest.ContentType = "application/json; encoding='utf-8'"
        ' ContentLength must be the UTF-8 byte count, not the character count. A two-letter
        ' Persian string, for example, is 4 bytes.
        _WebRequest.ContentLength = byteArray.Length
        _WebRequest.Method = "POST"
        Dim _httpStream As Stream = _WebRequest.GetRequestStream()
        _httpStream.Write(byteArray, 0, byteArray.Length)
        ' The request stream is closed before GetResponse so the full body has been written when
        ' the response is requested.
        _httpStream.Close()
        Dim _HttpWebResponse As HttpWebResponse = _WebRequest.GetResponse()
        Dim Outpiut As String
        If _HttpWebResponse.StatusCode = HttpStatusCode.OK Then
            Using _reader As New StreamReader(_HttpWebResponse.GetResponseStream())
                Outpiut = _reader.ReadToEnd()
            End Using
        Else
            Outpiut = "Nothing"
        End If
        ' Closing the response releases the underlying connection. The body has already been read
        ' into Outpiut by this point.
        _HttpWebResponse.Close()

        Return Outpiut
    End Function


    ''' <summary>
    ''' Sends up to 50 queued rows (SMS_Status 0, oldest SMS_ID first) through the SOAP messaging
    ''' service, one call per row. It returns a log of result texts, numbers, ids and bodies.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceADP(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String

        Dim sdsms As New com.adpdigital.ws.JaxRpcMessagingServiceService
        Dim TT As com.adpdigital.ws.SendResult

        Cursor.Current = Cursors.WaitCursor
        Dim tblMsgs As New DataTable
        Dim tblMsgsT As New DataTable
        Dim sRes As String = ""
        Dim SMSDESC As String = ""
        Dim SMSNumber As String = ""
        Dim SMSID As Long = 0
        Try
            ' The queue is read oldest first, so replies queued by the receive methods go out in
            ' the order they were stored.
            tblMsgs = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
            If tblMsgs.Rows.Count < 1 Then
                Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
            End If

            Dim TMP As String = ""
            For i As Long = 0 To tblMsgs.Rows.Count - 1
                SMSDESC = tblMsgs.Rows(CType(i, Integer))("SMS_DESC").ToString.Trim
                SMSNumber = tblMsgs.Rows(CType(i, Integer))("SMS_Number").ToString.Trim
                ' Numbers are normalised to the 98 prefix. 09121234567 loses its leading 0 and
                ' becomes 989121234567, and 9121234567 becomes 989121234567 too.
                If (Mid(SMSNumber, 1, 1) = "0") Then
                    SMSNumber = "98" & Mid(SMSNumber, 2)
                Else
                    SMSNumber = "98" & SMSNumber
                End If
                SMSID = CType(Val(tblMsgs.Rows(CType(i, Integer))("SMS_ID").ToString.Trim), Long)
                ' Each row is sent as its own call with a single recipient, and the current time
                ' is passed as the send time.
                TT = sdsms.send(smsUserName, smsPassword, uNumber, {SMSNumber}, "", "", {SMSNumber}, 1, 2, True, System.DateTime.Now, SMSDESC)
                sRes = sRes + smsAdpResult(TT.status)
                sRes = sRes & TT.status.ToString
                ' Only a status of 0 updates the row, storing TT.id(0) in sms_rowID for the
                ' delivery pollers. Any other status leaves the row at SMS_Status 0, so it is
                ' tried again on the next call.
                If TT.status = 0 Then
                    Call ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & CType(TT.status, Integer) & "   , sms_rowID = " & CType(TT.id(0), Long) & " ,  SMS_SendDate = getdate()   Where SMS_ID = " & SMSID & " ")
                End If

                sRes = sRes & SMSNumber & vbCrLf & SMSID & vbCrLf & SMSDESC & vbCrLf

            Next
            tblMsgs.Clear()
            tblMsgs = Nothing
            Cursor.Current = Cursors.Default
            Return sRes
        Catch ex As Exception
            tblMsgs.Clear()
            tblMsgs = Nothing
            Cursor.Current = Cursors.Default
            Call ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & SMSID & " ")
            sRes = sRes & "Error To Send SMS To Server ...... " & SMSID & SMSNumber & vbCrLf & vbCrLf & Err.Description & vbCrLf
            Return sRes
        End Try

    End Function


    ''' <summary>
    ''' Fetches incoming messages from the SOAP service and stores each as a tbl_Sms row with status
    ''' 11. Each message can also queue one or more reply rows, chosen by its first character and
    ''' mostly gated by a base-config entry. The result is a log of the received texts and senders.
    ''' </summary>
    Public Function ReciveMsgFromADP(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "") As String

        Dim sdsms As New com.adpdigital.ws.JaxRpcMessagingServiceService
        Dim TT As com.adpdigital.ws.ReceiveResult

        Dim RefID As Long = 0
        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor

        ' The highest SMS_ROWID among received rows (status 11) becomes the start of the range
        ' passed to receive, with RefID + 20 as its end. Each call therefore continues from the
        ' last stored message.
        RefID = mdlMain.ClsGenrals.FindMaxRecord("tbl_sms", "SMS_ROWID", " SMS_STATUS = 11  ")
        Dim sRes As String = ""

        Application.DoEvents()

        TT = sdsms.receive(smsUserName.Trim, smsPassword, Nothing, RefID, RefID + 20)
        ' A Nothing result means the service returned no batch, and the method returns before
        ' anything is stored.
        If TT Is Nothing Then Return "هیچ پیام کوتاهی دریافت نشد"

        Dim Pub As New clsPublics

        For i As Integer = 0 To TT.messages.Count - 1
            ' Each message is stored with row id RefID + i, so the first one reuses RefID itself.
            ' With RefID 100 and three messages the rows get 100, 101 and 102, and the next call
            ' starts from 102.
            AddToSmsList(TT.messages(i).from, TT.messages(i).content, 999, Pub.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", RefID + i, 0, 0, 0, 0, 0)
            ' When isRespnse is set, every incoming text is also passed to
            ' getSerialFromSerialList, independent of the prefix handling below.
            If isRespnse Then
                getSerialFromSerialList(TT.messages(i).content, TT.messages(i).from, isResponseSerialDesc)
            End If

            sRes = sRes & "متن پیام : " & TT.messages(i).content & "  از شماره " & TT.messages(i).from & TT.messages(i).time & vbCrLf


            ' Mid returns an empty string for empty content, which lands in the "" case.
            Select Case Mid(TT.messages(i).content, 1, 1)
                Case "?"
                    ' Runs only when config entry (148, 4) is checked. Its description is the
                    ' template handed to ReplaceFiledByName along with a vw_rptReserv filter on
                    ' the number after '?'. Val stops at the first non-digit, so ?12abc looks up
                    ' RE_ID 12 and ?abc looks up 0.
                    If CType(Pub.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = Mid(TT.messages(i).content, 2)
                        R = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(PP) & " ", R, 7)
                        If R.Length < 1 Then
                            R = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        End If
                        ' Replies pass 0 in the position where incoming messages pass 11. That
                        ' makes them status-0 rows, which the send methods pick up, addressed back
                        ' to the sender.
                        AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case "@"
                    ' The '@' branch has no config gate. The full trimmed text and the sender go
                    ' to ChangeReciptStatus.
                    ChangeReciptStatus(TT.messages(i).from.Trim, TT.messages(i).content.Trim, Pub.FarsiCHDateLong(" "), Today)


                Case "0"
                    If CType(Pub.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = TT.messages(i).content.Trim
                        ' For a text starting with '0', the whole trimmed text is the area code
                        ' matched against tbl_City. Single quotes are doubled so the value stays
                        ' inside the N'...' literal.
                        R = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" + PP.Replace("'", "''") + "' ) And CU_TYPE2 = 1 ", R, 30)
                        ' A result of one character or less counts as nothing found and gets the
                        ' fixed no-city reply.
                        If R.Length > 1 Then
                            Dim UUL As Integer = R.Length
                            Dim ST As String = ""
                            ' The result is cut into 180-character replies. A 400-character result
                            ' gives (400 - 1) \ 180 = 2, so three pieces are queued: 1–180,
                            ' 181–360 and 361–400.
                            For P6 As Integer = 0 To (UUL - 1) \ 180
                                ST = Mid(R, (P6 * 180) + 1, 180)
                                AddToSmsList(TT.messages(i).from, ST, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            Next
                        Else
                            R = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                            AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    End If
                Case "#"
                    If CType(Pub.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = Mid(TT.messages(i).content, 2)
                        ' The text after '#' is looked up as PR_Serial. An empty result is
                        ' replaced by the fixed invalid-serial reply, so a reply is always queued
                        ' when (148, 5) is checked.
                        R = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" + PP.Replace("'", "''") + "' ", R, 7)
                        If R.Length < 1 Then
                            R = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                Case "$"
                    ' This branch is the same lookup as '#' but gated by config entry (148, 18)
                    ' and using that entry's template.
                    If CType(Pub.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = Mid(TT.messages(i).content, 2)
                        R = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" + PP.Replace("'", "''") + "' ", R, 7)
                        If R.Length < 1 Then
                            R = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case "G", "g"
                    ' Shares config entry (148, 18) with '$'. The warranty extension applies only
                    ' to a serial with CO_id 40 whose start date is fewer than 6 months back and
                    ' whose SE_EndDate2 is still empty.
                    If CType(Pub.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = Mid(TT.messages(i).content, 2)
                        Dim DT As New DataTable
                        ' DATEDIFF(M) counts month boundaries crossed, not elapsed months. A start
                        ' on 31 January checked on 1 July counts as 6 and is refused.
                        DT = mdlMain.clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   PR_Serial = N'" + PP.Replace("'", "''") + "' and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")
                        If DT.Rows.Count > 0 AndAlso Val(DT.Rows(0)("CO_ID")) = 40 Then
                            ' The old end date is copied into SE_EndDate2 before SE_EndDate is
                            ' reset to 18 months after the start. The filled SE_EndDate2 then
                            ' blocks a second extension for the same serial.
                            Dim RR As String = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                            RR = RR & " WHERE se_id = " & Val(DT.Rows(0)("SE_ID")) & " ; "
                            clsDATA.ExecuteSQL(RR)
                            AddToSmsList(TT.messages(i).from, "از امروز شما دارای گارانتی 18 ماه می باشید ", 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                        End If
                        DT.Clear()
                        DT = Nothing
                        ' The normal serial reply is queued whether or not the extension applied.
                        ' An extended serial therefore gets two messages.
                        R = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" + PP.Replace("'", "''") + "' ", R, 7)
                        If R.Length < 1 Then
                            R = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' Messages starting with '*' are stored above but get no reply.
                Case "*"
                    'Do Nothing

                Case "", "1"
                    ' An empty text or one starting with '1' gets the fixed text of config entry
                    ' (148, 8) as its reply, with no lookup.
                    If CType(Pub.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = TT.messages(i).content.Trim
                        AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                Case Else
                    Dim CheckDone As Boolean = False
                    ' The PR_Serial2 lookup runs only when the untrimmed length equals the number
                    ' in the code field of entry (148, 14). A matching length sets CheckDone even
                    ' when nothing is found, so the PR_Serial fallback below then runs only for
                    ' other lengths.
                    If (CType(Pub.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check), Boolean)) AndAlso (TT.messages(i).content.Length = CType(Pub.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code), Integer)) Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = TT.messages(i).content.Trim
                        R = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" + PP.Replace("'", "''") + "' ", R, 7)
                        If R.Length > 1 Then
                            AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                        CheckDone = True
                    End If
                    If CType(Pub.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check), Boolean) And CheckDone = False Then
                        Dim R As String = CType(Pub.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc), String).Trim
                        Dim PP As String = TT.messages(i).content.Trim
                        R = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" + PP.Replace("'", "''") + "' ", R, 7)
                        ' In these fallback lookups an empty or one-character result sends
                        ' nothing, unlike the prefixed branches that reply with a not-found text.
                        If R.Length > 1 Then
                            AddToSmsList(TT.messages(i).from, R, 0, Pub.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    End If

            End Select


        Next

        Application.DoEvents()

        Cursor.Current = Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & sRes & vbCrLf

' Unlike the delivery pollers, this error path writes nothing to tbl_Sms. Messages and replies
' stored before the error remain.
L0:
        Cursor.Current = Cursors.Default

        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function
    ''' <summary>
    ''' Polls getStatus for up to 20 of the newest rows with SMS_Status 1, a positive sms_rowID and
    ''' flag 77. It returns a log line per row, including rows whose status call failed.
    ''' </summary>
    Public Function ReciveMsgDeliveryFromADP(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String


        Dim sdsms As New com.adpdigital.ws.JaxRpcMessagingServiceService
        Dim TT As Short
        On Error GoTo L0

        Cursor.Current = Cursors.WaitCursor

        Dim RefID As Long
        Dim uNumber1 As Long = 0
        Dim sRes As String = ""

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim tblMsgs As New DataTable
        Dim tblMsgsT As New DataTable
        tblMsgs = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")
        If tblMsgs.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
        End If

        Dim TMP As String = ""
        For i As Integer = 0 To tblMsgs.Rows.Count - 1
            RefID = CType(Val(tblMsgs.Rows(i)("sms_rowID").ToString.Trim), Long)
            uNumber1 = CType(Val(tblMsgs.Rows(i)("SMS_ID").ToString.Trim), Long)
            ' Resume Next covers only the getStatus call. A failure is logged with both ids and
            ' the loop continues. The handler is set back to L0 on both paths, so any other error
            ' still marks the current row as failed.
            On Error Resume Next
            TT = sdsms.getStatus(RefID)
            If Err.Number <> 0 Then
                TMP = TMP + Err.Description + "           " + uNumber1.ToString + " " + RefID.ToString + vbCrLf
                Err.Clear()
                On Error GoTo L0
                Continue For
            End If
            On Error GoTo L0

            Application.DoEvents()
            ' A one-second pause per row runs on the calling thread, so 20 rows block for about 20
            ' seconds.
            Thread.Sleep(1000)


            TMP = TMP + smsAdpResult(TT) + "           " + uNumber1.ToString + " " + RefID.ToString + vbCrLf

            ' A status of 0 leaves the row at flag 77, so it is polled again. Any other value
            ' replaces the flag, and that removes the row from this query's selection.
            If TT <> 0 Then
                Dim strSql As String = "Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " + TT.ToString + " , SMS_SendDate = getdate() " & _
                                       "Where SMS_ID = " & uNumber1 & " "
                Call ExecuteSQL(strSql)
            End If


        Next


        tblMsgs.Clear()
        tblMsgs = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Cursor.Current = Cursors.Default

        Return TMP

L0:
        Cursor.Current = Cursors.Default
        ' The failure is recorded on uNumber1, the row whose processing raised the error, or on
        ' SMS_ID 0 if no row was read yet.
        Call ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                                         "Where SMS_ID = " & uNumber1 & " ")

        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function

End Class
