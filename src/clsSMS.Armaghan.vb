Imports Newtonsoft.Json
Imports RestSharp

' Armaghan (SenderType 26): send, receive and delivery state over JSON.
' Every call is an HTTP POST, Content-Type application/json, UTF-8 body, to My.Settings.ArmaghanUrl & "/" & <operation>;
' every reply body is read as ARMAGHAN_result (clsSMS.AhraIranSmsServiceJsonModels.vb) whatever its HTTP status.
' A refusal is {"errorModel":{"errorCode":<negative code of ArmaghanStatus>,"message":"...","timestamp":null}}.
'   send    {"username":"u","password":"p","originator":"<line>","destinations":["09121234567"],"content":"text"}
'           -> {"references":[<message id>]}   references(0) > 0 is kept in sms_rowID (SMS_FLAG 77)
'   receive {"username":"u","password":"p","line":"<line>","fromId":<highest SMS_ROWID of status 11 rows>}
'           -> {"result":{"recordsTotal":n,"recordsFiltered":n,"data":[{"id":<above fromId>,"content":"text",
'               "destination":<line>,"originator":989121234567,"insertDate":<Unix time, milliseconds>}]}}
'              messages received on <line> with id > fromId, oldest first; "data":[] when there are none
'   state   {"username":"u","password":"p","id":<message id>}
'           -> {"states":{"id":<message id>,"state":<0..6 of ArmaghanStatus>}}

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Sends up to 50 pending rows (SMS_Status 0), lowest SMS_ID first, with one Armaghan send call
    ''' per row and a single destination each. Each row is settled before the next is posted. A
    ''' refused row gets status 2 with the negative error code in SMS_FLAG. An accepted row gets
    ''' status 1, flag 77 and the server reference in sms_rowID, which is what
    ''' getMessageStateFromArghavan later selects. A failure stops the batch and leaves later rows
    ''' at status 0 for the next call.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceArmaghan(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim smsID As Long = 0
        Dim possibleMobile As String = ""
        Dim ResMasterSMS As String = ""

        On Error GoTo ErrorHandle
        Cursor.Current = Cursors.WaitCursor

        Dim smsTB As DataTable = clsDATA.GetDataTableByParameter("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ", ArmaghanParameters())
        If smsTB.Rows.Count < 1 Then
            Cursor.Current = Cursors.Default
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If

        Dim bodyMessage, send As String
        Dim res As ARMAGHAN_result
        For i As Integer = 0 To smsTB.Rows.Count - 1
            bodyMessage = smsTB.Rows(i)("SMS_DESC").ToString.Trim()
            possibleMobile = smsTB.Rows(i)("SMS_Number").ToString.Trim()
            ' smsID is set before the post, so if the post or the checks below fail, ErrorHandle
            ' marks this row and not the previous one.
            smsID = Val(smsTB.Rows(i)("SMS_ID").ToString.Trim())

            ' Newtonsoft serialises the anonymous type with its property names as written, which
            ' gives the send body shown in the header; destinations always holds one number here.
            res = ArmaghanPost("send", New With {.username = smsUserName, .password = smsPassword, .originator = uNumber,
                                                 .destinations = New String() {possibleMobile}, .content = bodyMessage})
            ' errorModel is tested first, so a reply that holds both a refusal and references
            ' counts as refused.
            If res.errorModel IsNot Nothing Then
                ' پیام رد شده است : کد خطا در SMS_FLAG می ماند و متن آن در گروه 235
                send = ArmaghanStatus(res.errorModel.errorCode) & " " & res.errorModel.errorCode & " " & res.errorModel.message
                ' For example, errorCode -3 becomes SMS_FLAG -3 with status 2, and ArmaghanStatus
                ' turns the same code into the log text.
                clsDATA.ExecuteSQLByParameter("Update tbl_Sms Set SMS_Status = 2 , SMS_FLAG = @Flag , SMS_SendDate = getdate() Where SMS_ID = @SMS_ID ",
                                              ArmaghanParameters("@Flag", res.errorModel.errorCode, "@SMS_ID", smsID))
            ElseIf res.references IsNot Nothing AndAlso res.references.Length > 0 AndAlso res.references(0) > 0 Then
                send = ArmaghanStatus(1) & " " & res.references(0)
                ' Flag 77 together with a positive sms_rowID is the pair the state poll looks for;
                ' for example, references [8123] stores 8123 in sms_rowID.
                clsDATA.ExecuteSQLByParameter("Update tbl_Sms Set SMS_Status = 1 , SMS_FLAG = 77 , SMS_SendDate = getdate() , sms_rowID = @RowID Where SMS_ID = @SMS_ID ",
                                              ArmaghanParameters("@RowID", res.references(0), "@SMS_ID", smsID))
            Else
                ' A reply with neither a refusal nor a positive first reference jumps to
                ' ErrorHandle, so this row becomes status 2, flag 2 and the loop ends.
                Err.Raise(vbObjectError + 1, , "پاسخ سرور ارمغان شماره پیام ندارد")
            End If

            ' Each row adds four lines: the status text with its reference or code, the mobile,
            ' the local SMS_ID and the body.
            ResMasterSMS = ResMasterSMS & send & vbNewLine & possibleMobile & vbNewLine & smsID & vbNewLine & bodyMessage & vbNewLine
        Next
        smsTB.Clear()
        smsTB = Nothing

        Cursor.Current = Cursors.Default
        Return ResMasterSMS

ErrorHandle:
        Cursor.Current = Cursors.Default
        ' smsID is still 0 if the failure comes before the first row is read, and then no row is
        ' touched; rows handled earlier keep the status they were given.
        If smsID > 0 Then
            clsDATA.ExecuteSQLByParameter("Update tbl_Sms Set SMS_FLAG = 2 , SMS_Status = 2 , SMS_SendDate = getdate() Where SMS_ID = @SMS_ID ", ArmaghanParameters("@SMS_ID", smsID))
        End If
        ' The text built for earlier rows is kept, so the caller sees which messages went out
        ' before the failure.
        Return ResMasterSMS & "Error To Send SMS To Server ...... " & smsID & " " & possibleMobile & vbNewLine & vbNewLine & Err.Description & vbNewLine
    End Function

    ''' <summary>
    ''' Fetches messages received on uNumber above the highest stored incoming id and stores each
    ''' one as status 11. Some are answered by their first character through templates in config
    ''' group 148. The sender then runs at once, so queued answers go out in the same call. The
    ''' lambdas below close over sender and customerCode, which are reassigned for each message, so
    ''' a reply goes to the message being handled.
    ''' </summary>
    Public Function getMessageReciveFromArghavan(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "", Optional ByVal DatabaseName As String = "") As String
        Dim MessageResult As String = ""
        Dim sender As String = ""
        Dim customerCode As Long = 0

        ' پاسخ های خودکار گروه 148 (همان قواعد گیرنده های دیگر)
        Dim isOn = Function(row As Integer) CBool(ClsPublic.FillBaseConfig(148, row, 0, clsPublics.baseConfigEnum.BC_Check))
        ' tpl gives the template text of a group 148 row, and isOn reads the same row's check
        ' flag, which switches that kind of reply on or off.
        Dim tpl = Function(row As Integer) CStr(ClsPublic.FillBaseConfig(148, row, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
        ' Runs ReplaceFiledByName on the template with the given table, WHERE text and top count,
        ' and returns notFound when that gives an empty string, so no reply queued through it is
        ' empty.
        Dim fill = Function(row As Integer, table As String, cond As String, top As Integer, notFound As String) As String
                       Dim t As String = ReplaceFiledByName(table, cond, tpl(row), top)
                       Return If(t.Length < 1, notFound, t)
                   End Function
        ' Adds an outgoing row to the current sender and customerCode, with 0 in the argument
        ' where incoming rows pass 11, stamped with UserCode and today's date.
        Dim queue = Sub(text As String) AddToSmsList(sender, text, customerCode, ClsPublic.FarsiCHDateLong(" "), UserCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
        Const noSerial As String = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

        Try
            Cursor.Current = Cursors.WaitCursor
            ' fromId is the largest SMS_ROWID among stored incoming rows (status 11); the server
            ' returns only ids above it.
            Dim maxId As Long = ClsGenrals.FindMaxRecord("tbl_sms", "SMS_ROWID", " SMS_STATUS = 11  ")
            Dim res As ARMAGHAN_result = ArmaghanPost("receive", New With {.username = smsUserName, .password = smsPassword, .line = uNumber, .fromId = maxId})
            Cursor.Current = Cursors.Default
            ' A refusal is reported as text and nothing is stored.
            If res.errorModel IsNot Nothing Then
                Return "خطا در دریافت پیام ها : " & ArmaghanStatus(res.errorModel.errorCode) & " " & res.errorModel.errorCode & " " & res.errorModel.message
            End If
            ' A missing result, a missing data array and an empty one all mean there is nothing
            ' new.
            If res.result Is Nothing OrElse res.result.data Is Nothing OrElse res.result.data.Length < 1 Then
                Return "هیچ پیامی دریافت نشد"
            End If

            Dim clsGen As New clsGeneral
            For Each msg As ArmaghanDataModelValue In res.result.data
                Dim body As String = If(msg.content, "")
                sender = msg.originator.ToString
                ' Normalises the sender to 11 digits starting with 0: 989121234567 (12 digits) and
                ' 9121234567 (10 digits) both become 09121234567, while 11-digit and shorter
                ' values stay as they are.
                If sender.Length = 10 Or sender.Length > 11 Then sender = "0" & Right(sender, 10)
                customerCode = clsGen.FindCustomerCodeByMobile(sender)
                ' insertDate is Unix time in milliseconds, converted to local time; 0 or a
                ' negative value falls back to today's date.
                Dim sendDate As Date = If(msg.insertDate > 0, DateTimeOffset.FromUnixTimeMilliseconds(msg.insertDate).LocalDateTime, Today)

                ' msg.id is handed to AddToSmsList; the next poll reads fromId from SMS_ROWID of
                ' status 11 rows, so that column has to receive this id for the message not to be
                ' fetched twice.
                AddToSmsList(sender, body, customerCode, ClsPublic.FarsiCHDateLong(" "), UserCode, sendDate, 11, "", msg.id, 0, 0, 0, 0, 0)
                If isRespnse Then getSerialFromSerialList(body, sender, isResponseSerialDesc)
                MessageResult = MessageResult & "متن پیام : " & body & "  از شماره " & sender & " " & sendDate.ToString & vbNewLine

                ' Mid returns an empty string for an empty body, and that lands in Case "".
                Dim first As String = Mid(body, 1, 1)
                Select Case first
                    Case "?"
                        ' The text after ? is read with Val, so "?125" looks up RE_ID = 125 and a
                        ' non-numeric tail looks up RE_ID = 0.
                        If isOn(4) Then queue(fill(4, "vw_rptReserv", " RE_ID = " & CLng(Val(Mid(body, 2))) & " ", 7, "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"))
                    Case "@"
                        ChangeReciptStatus(sender, body.Trim(), ClsPublic.FarsiCHDateLong(" "), Today)
                    Case "0"
                        If isOn(6) Then
                            ' The whole trimmed body, including the leading 0, is matched as the
                            ' city area code; single quotes are doubled so they stay inside the
                            ' N'...' literal.
                            Dim cities As String = fill(6, "tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & body.Trim().Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", 30, "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد")
                            ' Splits the reply into 180-character parts, one queued message each:
                            ' 400 characters give (400-1)\180 = 2, so the parts are 1-180, 181-360
                            ' and 361-400.
                            For k As Integer = 0 To (cities.Length - 1) \ 180
                                queue(Mid(cities, k * 180 + 1, 180))
                            Next
                        End If
                    Case "#", "$", "G", "g"
                        ' # uses template row 5, while $, G and g use row 18; all of them look up
                        ' PR_Serial with the text after the first character.
                        Dim cfg As Integer = If(first = "#", 5, 18)
                        Dim serial As String = Mid(body, 2)
                        If isOn(cfg) Then
                            ' G or g first tries the 18-month extension and then still sends the
                            ' row 18 serial reply, so an extended serial gets two messages.
                            If first = "G" Or first = "g" Then
                                ' گارانتی 18 ماهه برای سریال های کمتر از 6 ماه
                                Dim dt As DataTable = clsDATA.GetDataTableByParameter("SELECT * FROM vw_serialList Where   PR_Serial = @Serial and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ", ArmaghanParameters("@Serial", serial))
                                If dt.Rows.Count > 0 Then
                                    ' Copies SE_EndDate into SE_EndDate2, so the serial no longer
                                    ' matches the empty-SE_EndDate2 condition and cannot be
                                    ' extended again; SE_EndDate becomes the start date plus 18
                                    ' months, and only the first matching row is changed.
                                    clsDATA.ExecuteSQLByParameter("Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18   WHERE se_id = @SE_ID ; ",
                                                                  ArmaghanParameters("@SE_ID", Val(dt.Rows(0)("SE_ID"))))
                                    queue("از امروز شما دارای گارانتی 18 ماه می باشید ")
                                End If
                            End If
                            queue(fill(cfg, "vw_SerialList", " PR_Serial = N'" & serial.Replace("'", "''") & "' ", 7, noSerial))
                        End If
                    ' A message starting with * is stored and logged but gets no reply.
                    Case "*"
                    Case ""
                        ' Only an empty body reaches here, and the row 8 template is sent as it
                        ' is, without a lookup.
                        If isOn(8) Then queue(tpl(8))
                    Case Else
                        ' A body whose untrimmed length equals row 14's BC_Code is looked up by
                        ' PR_Serial2; any other body falls back to the row 5 PR_Serial lookup when
                        ' that row is on.
                        If isOn(14) AndAlso body.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then
                            queue(fill(14, "vw_SerialList", " PR_Serial2 = N'" & body.Trim().Replace("'", "''") & "' ", 7, "شماره سریال  شما معتبر نمی باشد"))
                        ElseIf isOn(5) Then
                            queue(fill(5, "vw_SerialList", " PR_Serial = N'" & body.Trim().Replace("'", "''") & "' ", 7, noSerial))
                        End If
                End Select
            Next

            ' پاسخ های صف شده همین حالا ارسال شوند
            Me.sendSmsFromListBySqlWebServiceArmaghan(smsUserName, smsPassword, uNumber)

            Application.DoEvents()
            Cursor.Current = Cursors.Default
            ' Lists only the received messages; the text returned by the send call above is not
            ' used.
            Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & MessageResult & vbNewLine

        Catch ex As Exception
            ' Any exception, including network or parse errors from ArmaghanPost, ends the loop,
            ' and rows already stored stay stored.
            Cursor.Current = Cursors.Default
            Return "Error To Send SMS To Server ...... " & vbNewLine & ex.Message & vbNewLine
        End Try
    End Function

    ''' <summary>
    ''' Polls delivery state for the 20 newest accepted rows (status 1, flag 77, positive
    ''' sms_rowID). A final state replaces flag 77 with the state number and takes the row out of
    ''' the next selection. States 0, 1 and 5 leave the row at 77, so it is asked again. Older
    ''' pending rows are reached only once newer ones settle.
    ''' </summary>
    Public Function getMessageStateFromArghavan(ByVal smsUserName As String, ByVal smsPassword As String) As String
        Dim result As String = ""
        On Error GoTo ErrorHandle
        Cursor.Current = Cursors.WaitCursor

        Dim rsSMSList As DataTable = clsDATA.GetDataTableByParameter("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0  " &
                                                                     " And SMS_FLAG =  77  Order By SMS_ID desc ; ", ArmaghanParameters())
        If rsSMSList.Rows.Count < 1 Then
            Cursor.Current = Cursors.Default
            Return "هیچ آیتمی برای دریافت وضعیت پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If

        Dim smsID, rowID As Long
        Dim res As ARMAGHAN_result
        For i As Integer = 0 To rsSMSList.Rows.Count - 1
            smsID = Val(rsSMSList.Rows(i)("SMS_ID").ToString.Trim)
            rowID = Val(rsSMSList.Rows(i)("sms_rowID").ToString.Trim)
            res = ArmaghanPost("state", New With {.username = smsUserName, .password = smsPassword, .id = rowID})
            If res.states IsNot Nothing Then
                ' زمانبندی شده (0) ، ارسال شده (1) و آماده به ارسال (5) هنوز در انتظار هستند و با پرچم 77 می مانند
                If res.states.state <> 0 And res.states.state <> 1 And res.states.state <> 5 Then
                    ' Status stays 1 and the state goes into SMS_FLAG; for example, state 2 gives
                    ' SMS_FLAG 2.
                    clsDATA.ExecuteSQLByParameter("Update tbl_Sms Set SMS_Status = 1 , SMS_FLAG = @Flag , SMS_SendDate = getdate() Where SMS_ID = @SMS_ID ",
                                                  ArmaghanParameters("@Flag", res.states.state, "@SMS_ID", smsID))
                End If
                result = result & ArmaghanStatus(res.states.state) & " " & smsID & " " & rowID & vbNewLine
            ElseIf res.errorModel IsNot Nothing Then
                ' A refusal leaves the row unchanged, so it is asked again on the next call.
                result = result & ArmaghanStatus(res.errorModel.errorCode) & " " & res.errorModel.errorCode & " " & res.errorModel.message & " " & smsID & " " & rowID & vbNewLine
            End If
        Next
        rsSMSList.Clear()
        rsSMSList = Nothing

        Cursor.Current = Cursors.Default
        Return "دریافت وضعیت پیام ها از سرور مرکزی" & vbNewLine & result

' An exception stops the loop without touching the current row; rows already updated keep their
' new flag.
ErrorHandle:
        Cursor.Current = Cursors.Default
        Return result & "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    ' درخواست JSON به سرور ارمغان ؛ پاسخ ARMAGHAN_result است و خطای شبکه یا پاسخ نامعتبر خطا می دهد
    Private Function ArmaghanPost(ByVal operation As String, ByVal body As Object) As ARMAGHAN_result
        ' TrimEnd keeps a single slash between the base setting and the operation, whether or not
        ' the setting ends with one.
        Dim client As New RestClient(My.Settings.ArmaghanUrl.TrimEnd("/"c) & "/" & operation)
        Dim request As New RestRequest(Method.POST)
        request.AddHeader("cache-control", "no-cache")
        ' With ParameterType.RequestBody, RestSharp takes the parameter name as the content type
        ' and sends the serialised object as the raw body.
        request.AddParameter("application/json", JsonConvert.SerializeObject(body), ParameterType.RequestBody)
        Dim response As IRestResponse = client.Execute(request)
        ' Only transport failures such as no connection or a timeout set ErrorException; a reply
        ' with an HTTP error status still has its body parsed below, which is how refusals arrive.
        If response.ErrorException IsNot Nothing Then Throw response.ErrorException

        ' DeserializeObject gives Nothing for empty content and throws on text that is not JSON.
        Dim res As ARMAGHAN_result = JsonConvert.DeserializeObject(Of ARMAGHAN_result)(response.Content)
        If res Is Nothing Then Throw New Exception("پاسخ نامعتبر از سرور ارمغان : " & CInt(response.StatusCode) & " " & response.Content)
        Return res
    End Function

    ' پارامترهای دستور : نام ، مقدار ، نام ، مقدار ، ...
    Private Function ArmaghanParameters(ByVal ParamArray NameValues() As Object) As List(Of omgParameterValue)
        Dim mSpc As New List(Of omgParameterValue)
        ' Reads the arguments as name/value pairs: ("@Flag", -3, "@SMS_ID", 15) gives @Flag = "-3"
        ' and @SMS_ID = "15". Every value is converted to a string, a trailing unpaired name is
        ' ignored, and no arguments give an empty list.
        For i As Integer = 0 To NameValues.Length - 2 Step 2
            mSpc.Add(New omgParameterValue With {.Name = NameValues(i), .Value = CStr(NameValues(i + 1))})
        Next
        Return mSpc
    End Function

End Class
