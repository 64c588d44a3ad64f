Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Threading
Imports RestSharp
Imports Newtonsoft

Partial Public Class clsSMS
    Inherits clsDataAccess
    ''' <summary>
    ''' Sends up to 20 queued rows from tbl_Sms one at a time through the web service and writes
    ''' each outcome back to its row. It returns a text log covering every row it tried. Rows the
    ''' service accepts get SMS_FLAG 77 and the service's message ID in sms_rowID. That pair is
    ''' exactly what ReciveMsgDeliveryPayamSMS later selects when it polls delivery.
    ''' </summary>
    Public Function SendSmsPayamSMS(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim ReturnCode As Long

        ' One proxy is created per call and reused for every row in the loop.
        Dim SMSClient As New com.payamsms.beta.SMSAPI
        Dim result As com.payamsms.beta.SendResult()
        Dim strShow As String = ""
        Dim strPhone As String = ""
        Dim msgID As Long = 0
        Try

            Cursor.Current = Cursors.WaitCursor
            Dim dt As New DataTable
            Dim dtt As New DataTable

            ' Only rows at SMS_Status 0 are picked, oldest SMS_ID first, 20 per call. Each picked
            ' row moves to status 1 or 2 below, so repeated calls work through a longer queue.
            dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
            ' With nothing pending, the method returns a Persian notice plus the current time text
            ' instead of a log.
            If dt.Rows.Count < 1 Then
                Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
            End If

            Dim strMsg As String = ""
            Dim ReturnMessage As String = ""

            Dim mellipayamak As New mellPayamak.Send

            Dim ErrorCodet As Long = 0
            For i As Long = 0 To dt.Rows.Count - 1
                ' Both codes are reset per row so that an error code or provider ID from the
                ' previous row cannot reach this row's update.
                ErrorCodet = 0
                ReturnCode = 0
                strMsg = dt.Rows(i).Item("SMS_DESC").ToString.Trim
                strPhone = dt.Rows(i).Item("SMS_Number").ToString.Trim
                msgID = Val(dt.Rows(i).Item("SMS_ID").ToString.Trim)

                ' Each call has one recipient: the phone goes into a one-element array, and only
                ' result(0) is read below.
                result = SMSClient.Send(smsUserName, smsUserName, smsPassword, uNumber, strMsg, New String() {strPhone})


                Application.DoEvents()
                ' The provider's ID string is passed as mValue. When it is one of the mapped error
                ' strings, getSmsPayamSMSStatus writes the matching numeric code back into
                ' ErrorCodet through its ByRef parameter, and the Else branch stores that code.
                ReturnMessage = getSmsPayamSMSStatus(result(0).ID, ErrorCodet)


                ' Val turns a numeric ID into a positive number and an error string into 0.
                ' Example: an ID of "E5" gives Val 0, and the status lookup has already set
                ' ErrorCodet to 5. The row is then written with SMS_Status 1, SMS_FLAG 5 and
                ' sms_rowID 0.
                If Val(result(0).ID) > 0 Then
                    ReturnCode = result(0).ID

                    ' Flag 77 together with a positive sms_rowID is what makes a row eligible for
                    ' delivery polling.
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = 77  ,  SMS_SendDate = getdate() , sms_rowID = " & ReturnCode & "   Where SMS_ID = " & msgID & " ")


                Else
                    ' Failed sends still move to status 1, so they leave the pending queue and are
                    ' not retried. With ReturnCode 0 they never match the delivery query's
                    ' sms_rowID > 0.
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & Val(ErrorCodet) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & ReturnCode & "   Where SMS_ID = " & msgID & " ")
                End If
                Application.DoEvents()
                ' Each row adds four lines to the log: the phone with its status text, the phone
                ' again, the row ID, and the message body.
                strShow = strShow & strPhone & " - " & ReturnMessage & vbNewLine & strPhone & vbNewLine & msgID & vbNewLine & strMsg & vbNewLine
            Next



            Application.DoEvents()
            dt.Clear()
            dt = Nothing
            Cursor.Current = Cursors.Default
            Return strShow

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' msgID holds the row being processed when the exception occurred. That row gets
            ' status 2 and flag 11, while rows updated earlier in the loop keep their results. If
            ' the failure comes before the first row is read, msgID is 0 and nothing is updated.
            If msgID > 0 Then
                ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 11  , SMS_Status = 2 , SMS_SendDate = getdate() Where SMS_ID = " & msgID & " ")
            End If
            strShow = strShow & "Error To Send SMS To Server ...... ID:" & msgID & "   NO:" & strPhone & vbNewLine & vbNewLine & ex.Message & vbNewLine
            Return strShow
        End Try


    End Function
    ''' <summary>
    ''' Maps a provider status string (mValue) or a numeric ErrorCode to a Persian description, and
    ''' most branches write the numeric code back through ErrorCode. Checks run top to bottom and
    ''' the first match wins, so an input ErrorCode of 6 reaches the E107 branch before the E6
    ''' branch. ErrorCode 1 returns the first text at once. If nothing matches, the function ends
    ''' without a Return, yields Nothing and leaves ErrorCode unchanged.
    ''' </summary>
    Private Function getSmsPayamSMSStatus(ByVal mValue As String, Optional ByRef ErrorCode As Integer = 0) As String
        If ErrorCode = 1 Then Return "ارسال با موفقیت انجام شد"
        ' Each branch accepts either form, so callers can pass a code string from the service or a
        ' numeric code they already hold.
        If mValue = "E1" Or ErrorCode = 10 Then
            ErrorCode = 10
            Return "نام کاربری و یا کلمه عبور وارد نشده است"
        End If
        ' This branch does not assign ErrorCode, so a caller passing "E2" gets its ErrorCode back
        ' as it was.
        If mValue = "E2" Or ErrorCode = 2 Then Return "ورود تمامی پارامترها الزامیست"
        If mValue = "E3" Or ErrorCode = 3 Then
            ErrorCode = 3
            Return "پرامتر ورودی باید از نوع رشته باشد"
        End If
        If mValue = "E4" Or ErrorCode = 4 Then
            ErrorCode = 4
            Return "دسترسی غیر مجاز به سیستم"
        End If
        If mValue = "E5" Or ErrorCode = 5 Then
            ErrorCode = 5
            Return "نام کاربری و یا کلمه عبور صحیح نیست"
        End If
        If (mValue = "E107" Or ErrorCode = 6) Then
            ErrorCode = 6
            Return "تعداد گیرندگان مشخص شده بیش از 250 گیرنده میباشد"
        End If
        If (mValue = "E223" Or ErrorCode = 223) Then
            ErrorCode = 223
            Return "شماره اختصاصی وارد شده نا معتبر است"
        End If
        If (mValue = "E211" Or ErrorCode = 211) Then
            ErrorCode = 211
            Return "طول متن پیام بیش از حد مجاز است"
        End If
        If (mValue = "E6" Or ErrorCode = 6) Then
            ErrorCode = 6
            Return "اعتبار برای ارسال کافی نیست"
        End If
        If (mValue = "E7" Or ErrorCode = 7) Then
            ErrorCode = 7
            Return "پیام ورودی جدید خوانده نشده ای وجود ندارد"
        End If
        If (mValue = "E8" Or ErrorCode = 8) Then
            ErrorCode = 8
            Return "شناسه وارد شده پیام جهت دریافت وضعیت نا معتبراست"
        End If
        If (mValue = "E305" Or ErrorCode = 305) Then
            ErrorCode = 305
            Return "شناسه وارد شده پیام جهت دریافت وضعیت وجود ندارد"
        End If
        If (mValue = "E65" Or ErrorCode = 65) Then
            ErrorCode = 65
            Return "مقدار دهی شناسه پیام الزامیست"
        End If
        If (mValue = "E66" Or ErrorCode = 66) Then
            ErrorCode = 66
            Return "مقدار دهی شماره اختصاصی مورد نظر الزامیست"
        End If
        If (mValue = "E43" Or ErrorCode = 43) Then
            ErrorCode = 43
            Return "شماره گیرنده نا معتبر است"
        End If
        If (mValue = "E766" Or ErrorCode = 766) Then
            ErrorCode = 766
            Return "متن پیام خالیست"
        End If
        If (mValue = "E999" Or ErrorCode = 999) Then
            ErrorCode = 999
            Return "شماره منقضی شده است"
        End If
        If (mValue = "E998" Or ErrorCode = 998) Then
            ErrorCode = 998
            Return "پکیج منقضی شده است"
        End If
        If (mValue = "E303" Or ErrorCode = 303) Then
            ErrorCode = 303
            Return "هیچ شماره گیرنده صحیحی وارد نشده"
        End If
        If (mValue = "E132" Or ErrorCode = 132) Then
            ErrorCode = 132
            Return "متن وارد شده شامل کلمات حساس است"
        End If
        If (mValue = "E800" Or ErrorCode = 800) Then
            ErrorCode = 800
            Return "لیست سیاه"
        End If
    End Function

    ''' <summary>
    ''' Polls delivery status for up to 20 accepted rows, newest first, with one service call per
    ''' row, then appends the account balance. The status text goes into SMS_Orginal and its numeric
    ''' code into SMS_FLAG. None of the codes getSmsPayamSMSStatus can set is 77, and unmatched
    ''' results leave the reset code at 0. So every row polled successfully leaves the query and is
    ''' polled only once.
    ''' </summary>
    Public Function ReciveMsgDeliverygPayamSMS(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String
        Dim SMSClient As New com.payamsms.beta.SMSAPI
        ' Any error not handled inline jumps to ExitError. That handler marks the row in msgID as
        ' failed (status 2, flag 2) and returns only the error text, dropping the log built so
        ' far.
        On Error GoTo ExitError
        Dim result As com.payamsms.beta.DeliveryResult()
        Dim msgID As Long = 0
        Dim SMSCode As Long
        Dim strMsg As String = ""
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim dtt As New DataTable

        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")

        End If
        Dim ReturnMessage As String = ""
        Dim ErrorCode As Long = 0

        For i As Integer = 0 To dt.Rows.Count - 1
            ErrorCode = 0
            SMSCode = Val(dt.Rows(i).Item("sms_rowID").ToString.Trim)
            msgID = Val(dt.Rows(i).Item("SMS_ID").ToString.Trim)

            ' Resume Next is active only around the service call. A failed lookup is logged with
            ' the row and provider IDs, and the loop moves on without touching that row. The row
            ' therefore stays at flag 77 and is polled again on the next call. The GoTo handler is
            ' restored on both paths.
            On Error Resume Next
            result = SMSClient.getStatuses_OriginalID(smsUserName, smsUserName, smsPassword, New Long() {SMSCode})
            If Err.Number <> 0 Then
                ReturnMessage = ReturnMessage & Err.Description & "           " & msgID & " " & SMSCode & vbNewLine
                Err.Clear()
                On Error GoTo ExitError
                Continue For
            End If
            On Error GoTo ExitError
            Application.DoEvents()
            ' Pauses two seconds per row on the calling thread, so a full batch of 20 blocks for
            ' about 40 seconds.
            Thread.Sleep(2000)
            ' ErrorCode was reset to 0 at the top of the loop; this call fills it by reference
            ' before the update below reads it.
            ReturnMessage = ReturnMessage & getSmsPayamSMSStatus(result(0).ID, ErrorCode) & "           " & msgID & " " & SMSCode & vbNewLine

            ' The second lookup omits ErrorCode, so it runs with the default and only supplies
            ' text. Mid keeps at most the first 24 characters, and N'...' stores the text as
            ' Unicode.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 , SMS_Orginal = N'" & Mid(getSmsPayamSMSStatus(result(0).ID), 1, 24) & "' ,  SMS_FLAG = " & ErrorCode & " , SMS_SendDate = getdate() Where SMS_ID = " & msgID & " ")

        Next
        ' Every row is written: an error in the balance request below marks none of them failed.
        msgID = 0
        ' The balance is requested once, after all rows, with the same credentials, and is
        ' appended to the log.
        ReturnMessage = ReturnMessage & " مانده اعتبار :" + SMSClient.Balance(smsUserName, smsUserName, smsPassword)
        dt.Clear()
        dt = Nothing
        Cursor.Current = Cursors.Default

        Application.DoEvents()
        Cursor.Current = Cursors.Default

        Return ReturnMessage
ExitError:
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & msgID & " ")
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function


    ''' <summary>
    ''' Fetches incoming messages newer than the highest received ID already stored and saves each
    ''' one as a received row. It then answers each message according to its first character, using
    ''' templates from base config group 148. Replies are queued through AddToSmsList with 0 in the
    ''' position where incoming rows get 11. Returns a header plus one line per message, or error
    ''' text if anything throws.
    ''' </summary>
    Public Function ReciveMsgPayamSMS(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False _
 , Optional isResponseSerialDesc As String = "") As String
        Dim SMSClient As New com.payamsms.beta.SMSAPI
        Dim result As com.payamsms.beta.ReceiveResult()
        Dim LastReceiveID As Long = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Incoming rows are stored with 11 and the provider's message ID, so the largest
            ' SMS_ROWID among status-11 rows is the last stored incoming ID. Adding 1 asks only
            ' for newer messages: if the last stored ID is 4500, the request starts at 4501.
            LastReceiveID = mdlMain.ClsGenrals.FindMaxRecord("tbl_sms", "SMS_ROWID", " SMS_STATUS = 11  ") + 1


            Dim strMsg As String = ""
            Application.DoEvents()

            result = SMSClient.ViewReceive(smsUserName.Trim, smsUserName.Trim, smsPassword, uNumber, LastReceiveID)
            ' A Nothing result means there are no new messages; an empty array falls through and
            ' returns just the header.
            If result Is Nothing Then
                strMsg = "هیچ پیام کوتاهی دریافت نشد"
                Return strMsg
            End If
            Dim clsP As New clsPublics
            For I As Integer = 0 To result.Length - 1
                ' Messages with no body are skipped entirely: they are not stored, answered or
                ' logged.
                If Not result(I).Body Is Nothing Then
                    ' The provider ID goes into the row-ID argument, which FindMaxRecord above
                    ' maximizes on the next call.
                    Call AddToSmsList(result(I).From, result(I).Body, 999, clsP.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", result(I).ID, 0, 0, 0, 0, 0)

                    ' With isRespnse set, getSerialFromSerialList runs for every message whatever
                    ' its prefix, in addition to the prefix handling below.
                    If (isRespnse) Then getSerialFromSerialList(result(I).Body, result(I).From, isResponseSerialDesc)


                    strMsg = strMsg & "متن پیام : " & result(I).Body & "  از شماره " & result(I).From & result(I).Date & vbNewLine
                    ' Dispatch uses only the first character. Mid returns an empty string for an
                    ' empty body, which selects the String.Empty case. Mid(Body, 2) takes the rest
                    ' untrimmed.
                    Select Case Mid(result(I).Body, 1, 1)
                        Case "?"
                            ' Each case first checks the entry's BC_Check flag; when it is off,
                            ' the message is stored but gets no reply. BC_Desc holds the reply
                            ' template that ReplaceFiledByName fills from the named view.
                            If clsP.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                ' Val reads leading digits only, so "?123x" looks up RE_ID 123 and
                                ' "?abc" looks up RE_ID 0.
                                Dim sCode As String = Mid(result(I).Body, 2)
                                strMsg1 = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(sCode) & " ", strMsg1, 7)
                                If strMsg1.Length < 1 Then strMsg1 = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                                Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                        Case "@"
                            Call ChangeReciptStatus(result(I).From.Trim, result(I).Body.Trim, clsP.FarsiCHDateLong(" "), Today)
                        ' The whole trimmed body, including its leading 0, is treated as a city
                        ' area code and matched against tbl_City.
                        Case "0"
                            If clsP.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = result(I).Body.Trim
                                ' Doubling single quotes keeps the sender's text inside the N'...'
                                ' literal.
                                strMsg1 = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & sCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", strMsg1, 30)
                                ' A filled result of length 0 or 1 counts as no match and gets the
                                ' Persian not-found reply.
                                If strMsg1.Length > 1 Then
                                    Dim iw As Integer = strMsg1.Length
                                    Dim strMsg2 As String = ""
                                    ' Long results are split into 180-character replies. Example:
                                    ' 400 characters gives 399 \ 180 = 2, so f runs from 0 to 2
                                    ' and sends characters 1–180, 181–360 and 361–400.
                                    For f As Integer = 0 To (iw - 1) \ 180
                                        strMsg2 = Mid(strMsg1, f * 180 + 1, 180)
                                        Call AddToSmsList(result(I).From, strMsg2, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                    Next
                                Else
                                    strMsg1 = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                                    Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                End If
                            End If
                        ' '#' and '$' both look up the text after the prefix in vw_SerialList by
                        ' PR_Serial. They differ only in the config entry that enables them and
                        ' supplies the template (5 or 18).
                        Case "#"
                            If clsP.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = Mid(result(I).Body, 2)
                                strMsg1 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & sCode.Replace("'", "''") & "' ", strMsg1, 7)
                                If strMsg1.Length < 1 Then strMsg1 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                                Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                        Case "$"
                            If clsP.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = Mid(result(I).Body, 2)
                                strMsg1 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & sCode.Replace("'", "''") & "' ", strMsg1, 7)
                                If strMsg1.Length < 1 Then strMsg1 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                                Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                        ' 'G' also uses config entry 18. Before the normal serial reply, it
                        ' extends a qualifying warranty. A serial qualifies when its start is less
                        ' than 6 months old, SE_EndDate2 is empty or null, and CO_id is 40.
                        Case "g", "G"
                            If clsP.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = Mid(result(I).Body, 2)
                                Dim dtOldGerantiPakage As New DataTable
                                dtOldGerantiPakage = clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   PR_Serial = N'" & sCode.Replace("'", "''") & "' and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")
                                If (dtOldGerantiPakage.Rows.Count) > 0 Then
                                    If Val(dtOldGerantiPakage.Rows(0)("CO_ID")) = 40 Then
                                        ' The old end date is saved into SE_EndDate2, and the new
                                        ' end is the start plus 18 months, converted through
                                        ' dbo.fn_DatePersianToGregorian and dbo.fn_DateShamsi.
                                        ' Because SE_EndDate2 is then no longer empty, a repeated
                                        ' G for the same serial fails the query above, so the
                                        ' extension applies once.
                                        Dim strSQL As String = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                                        ' Only the first matching row's SE_ID is updated.
                                        strSQL = strSQL & " WHERE se_id = " & Val(dtOldGerantiPakage.Rows(0)("SE_ID")) & " ; "
                                        clsDATA.ExecuteSQL(strSQL)
                                        Call AddToSmsList(result(I).From, "از امروز شما دارای گارانتی 18 ماه می باشید ", 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                                    End If
                                End If
                                dtOldGerantiPakage.Clear()
                                dtOldGerantiPakage = Nothing
                                ' The template reply is sent whether or not the extension
                                ' happened, so a successful G produces two replies.
                                strMsg1 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & sCode.Replace("'", "''") & "' ", strMsg1, 7)
                                If strMsg1.Length < 1 Then strMsg1 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                                Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                        ' Messages starting with '*' are stored but get no reply.
                        Case "*"
                        Case String.Empty
                            If clsP.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = result(I).Body.Trim

                                Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                        Case Else
                            Dim checkRansolPass As Boolean = False
                            ' A body whose untrimmed length equals the BC_Code of entry 14 is
                            ' looked up by PR_Serial2. checkRansolPass then blocks the PR_Serial
                            ' lookup even if that search found nothing.
                            If clsP.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check) AndAlso result(I).Body.Length = CInt(clsP.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = result(I).Body.Trim
                                strMsg1 = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & sCode.Replace("'", "''") & "' ", strMsg1, 7)
                                If strMsg1.Length > 1 Then
                                    Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                End If
                                checkRansolPass = True
                            End If
                            ' Otherwise the whole trimmed body is tried as a PR_Serial. Unlike
                            ' '#', no reply is sent when nothing matches.
                            If CBool(clsP.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) And checkRansolPass = False Then
                                Dim strMsg1 As String = CStr(clsP.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                                Dim sCode As String = result(I).Body.Trim
                                strMsg1 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & sCode.Replace("'", "''") & "' ", strMsg1, 7)
                                If strMsg1.Length > 1 Then
                                    Call AddToSmsList(result(I).From, strMsg1, 0, clsP.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                End If
                            End If
                    End Select
                End If
            Next
            Application.DoEvents()

            Cursor.Current = Cursors.Default
            Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & strMsg & vbNewLine

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Messages stored before the exception stay in tbl_Sms; the log built so far is
            ' dropped.
            Return "Error To Recive From Server ...... " & vbNewLine & ex.Message & vbNewLine
        End Try
    End Function

End Class
