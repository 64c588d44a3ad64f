Imports SMS_SERVICE.Payamak_aria
Imports SMS_SERVICE.ir.parapayamak.sms
Imports SMS_SERVICE.Melli_Payamak

Partial Public Class clsSMS
    Inherits clsDataAccess

#Region "Parapayamak"

    ''' <summary>
    ''' Asks the SOAP service for the account credit and returns display text rather than throwing:
    ''' a login-failure message when GetCredit yields 0, the balance on its own line otherwise, or
    ''' the error text built in ErrorHandler.
    ''' </summary>
    Public Function getCreaditgFromParaPaymak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim WS As New ir.parapayamak.sms.SOAPWebService
        ' From here any runtime error, including a failed web call, jumps to ErrorHandler, which
        ' resets the cursor and turns Err.Description into the return value.
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        Dim AllMsg As String = ""

        ' Lets the UI process pending messages so the wait cursor shows before the blocking web
        ' call.
        Application.DoEvents()
        Dim A As Long
        ' Both credentials are trimmed before sending, so stray spaces around the stored user name
        ' or password do not reach the service.
        A = WS.GetCredit(0, smsUserName.Trim, smsPassword.Trim, "")

        ' A result of 0 is read as bad credentials, so an account whose real balance is exactly
        ' zero gets the same message.
        If A = 0 Then
            getCreaditgFromParaPaymak = "   نام کاربری و یا رمز عبور اشتباه می باشد"
            Exit Function
        End If
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        ' Example: a credit of 1500 returns the header line, then "1500", then an empty line.
        getCreaditgFromParaPaymak = "... : مانده اعتبار   : ..." & vbNewLine & A & vbNewLine
        Exit Function

' Reached only through On Error; the returned text carries the runtime error description after a
' fixed header line.
ErrorHandler:
        Cursor.Current = Cursors.Default
        getCreaditgFromParaPaymak = "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    ''' <summary>
    ''' Pulls a batch of inbox messages from the service, stores each one not seen before, and
    ''' queues an automatic reply chosen by the message's first character. The return value is a
    ''' text log of IDs and bodies, or error text from ErrorHandler. The uNumber and UserCode
    ''' parameters are not read here.
    ''' </summary>
    Public Function ReciveMsgFromMelli(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False _
   , Optional ByVal isResponseSerialDesc As String = "") As String

        Dim WS As New Melli_Payamak.ReceiveSoapClient()
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        Dim AllMsg As String = ""

        Application.DoEvents()
        Dim A() As Melli_Payamak.MessagesBL
        ' The fixed arguments 1, "", 0 and 20 are sent on every poll; only the credentials come
        ' from the caller.
        A = WS.GetMessages(smsUserName.Trim, smsPassword.Trim, 1, "", 0, 20)
        ' Nothing means no messages; an empty array skips the loop and returns the header with an
        ' empty list.
        If A Is Nothing Then
            ReciveMsgFromMelli = "هیچ پیام کوتاهی دریافت نشد"
            Exit Function
        End If

        For i = 0 To A.Count - 1
            ' Every returned ID is logged, including ones already stored, so the log can list
            ' messages that get no processing below.
            AllMsg = AllMsg & A(i).MsgID & "  " & vbNewLine
            ' Duplicate check: a message counts as known when a Tbl_sms row has SMS_ROWID equal to
            ' its provider ID; Val turns "4521" into 4521 and a non-numeric ID into 0.
            Dim dtChk = clsDATA.GetDataTable("Select SMS_ID FROM Tbl_sms  Where   SMS_ROWID = " & Val(A(i).MsgID) & " ")

            ' Only unseen messages are stored and answered, so polling the same inbox again does
            ' not produce a second reply.
            If dtChk.Rows.Count = 0 Then
                ' Saves the incoming message; the duplicate check above only finds it on the next
                ' poll if this call stores A(i).MsgID in SMS_ROWID.
                AddToSmsList(A(i).Sender, A(i).Body, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", A(i).MsgID, 0, 0, 0, 0, 0)
                ' When isRespnse is set, the serial-list handling runs in addition to, not instead
                ' of, the first-character dispatch below.
                If isRespnse Then
                    getSerialFromSerialList(A(i).Body, A(i).Sender, isResponseSerialDesc)
                End If

                AllMsg = AllMsg & "متن پیام : " & A(i).Body & "  از شماره " & A(i).Sender & A(i).SendDate.ToString & vbCrLf

                ' The first character picks the command and the rest of the body is its argument.
                ' An empty body gives "" and a body starting with a space gives " ", so both land
                ' in the automatic-message case; " 12345" is therefore not looked up as a serial.
                Select Case Mid(A(i).Body, 1, 1)
                    Case "?"    ' چک کردن وضعیت قرادادهای منقضی شده
                        ' Each command is gated by its own BC_Check flag under group 148 and takes
                        ' its reply template from the same item's BC_Desc: item 4 for "?", 6 for
                        ' "0", 5 for "#" and the fallback, 8 for the automatic message.
                        If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            ' The argument is everything after the "?", and Val reads its leading
                            ' number: "?125" queries RE_ID = 125, while "?abc" queries RE_ID = 0.
                            Dim reserveNum = Mid(A(i).Body, 2)
                            ' The template is filled from the view row matching the filter; an
                            ' empty result is treated as no match and replaced by the fixed
                            ' not-found text.
                            msgFormat = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(reserveNum) & " ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            ' Queues the reply to the original sender, passing 0 where the inbound
                            ' save at the top of the loop passes the provider ID.
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "@"    ' تغییر وضعیت قرارداد به پرداخت شده
                        ' "@" has no config gate and no reply here; the sender and the whole
                        ' trimmed body, "@" included, go to ChangeReciptStatus.
                        ChangeReciptStatus(A(i).Sender.Trim, A(i).Body.Trim, ClsPublic.FarsiCHDateLong(" "), Today)

                    Case "0"
                        If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            ' Here the whole trimmed body, leading "0" included, is the area code:
                            ' "021" matches CT_AreaCode = N'021', and only customers with CU_TYPE2
                            ' = 1 are used.
                            Dim areaCode As String = A(i).Body.Trim
                            ' Single quotes are doubled so a body containing ' stays inside the
                            ' N'...' literal.
                            msgFormat = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "#"    'استعلام سریال دستگاه
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            ' The serial is everything after "#" without trimming, so a trailing
                            ' space in the body stays in the PR_Serial comparison.
                            Dim prSerial = Mid(A(i).Body, 2)
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case "*"  'اگر پاسخ پیامک سرور ماند، عملیاتی انجام نمی شود

                    Case "", " "     ' در صورتیکه کاراکتر اول فاصله و خالی باشد، تعیین و ارسال پیغام اتوماتیک
                        ' Sends the configured item-8 text unchanged; the body itself is not used
                        ' to build the reply.
                        If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim MsgBody As String = A(i).Body.Trim
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case Else  'اگر کاراکتر اول پیام نامشخص بود و یا کد اول پیامک شماره سریال بود، استعلام سریال انجام می شود
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim prSerial = A(i).Body.Trim
                            ' This fallback matches the body against either PR_Serial or
                            ' SE_SERIAL1, while "#" and the fallback in the other receivers match
                            ' PR_Serial only.
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' OR SE_SERIAL1 = N'" & prSerial.Replace("'", "''") & "'  ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                End Select
            End If
        Next

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        ' Success returns a fixed header line followed by the accumulated log.
        ReciveMsgFromMelli = "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & AllMsg & vbNewLine
        Exit Function

' Any error stops the loop; messages already stored keep their rows and queued replies, and the
' rest are processed on a later poll because they are still absent from Tbl_sms.
ErrorHandler:
        Cursor.Current = Cursors.Default
        ReciveMsgFromMelli = "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    ''' <summary>
    ''' Same flow as ReciveMsgFromMelli through a different SOAP client, with the same duplicate
    ''' check, first-character dispatch and config items; only the fallback serial lookup differs.
    ''' </summary>
    Public Function ReciveMsgFromAriaPayamak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False _
 , Optional ByVal isResponseSerialDesc As String = "") As String
        Dim WS As New Payamak_aria.SendSoapClient()
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        Dim AllMsg As String = ""

        Application.DoEvents()
        Dim A() As Payamak_aria.MessagesBL
        ' Same fixed arguments as ReciveMsgFromMelli: 1, "", 0 and 20.
        A = WS.getMessages(smsUserName.Trim, smsPassword.Trim, 1, "", 0, 20)
        If A Is Nothing Then
            ReciveMsgFromAriaPayamak = "هیچ پیام کوتاهی دریافت نشد"
            Exit Function
        End If

        For i = 0 To A.Count - 1
            AllMsg = AllMsg & A(i).MsgID & "  " & vbNewLine
            ' The provider ID is the duplicate key here too, compared through Val against
            ' SMS_ROWID.
            Dim dtChk = clsDATA.GetDataTable("Select SMS_ID FROM Tbl_sms  Where   SMS_ROWID = " & Val(A(i).MsgID) & " ")

            If dtChk.Rows.Count = 0 Then
                ' Stores the inbound message before any reply is queued, so an error later in this
                ' iteration does not undo the save.
                AddToSmsList(A(i).Sender, A(i).Body, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", A(i).MsgID, 0, 0, 0, 0, 0)
                If isRespnse Then
                    getSerialFromSerialList(A(i).Body, A(i).Sender, isResponseSerialDesc)
                End If

                AllMsg = AllMsg & "متن پیام : " & A(i).Body & "  از شماره " & A(i).Sender & A(i).SendDate.ToString & vbCrLf

                ' As in ReciveMsgFromMelli, "" and " " both reach the automatic-message case.
                Select Case Mid(A(i).Body, 1, 1)
                    Case "?"    ' چک کردن وضعیت قرادادهای منقضی شده
                        If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim reserveNum = Mid(A(i).Body, 2)
                            msgFormat = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(reserveNum) & " ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "@"    ' تغییر وضعیت قرارداد به پرداخت شده
                        ChangeReciptStatus(A(i).Sender.Trim, A(i).Body.Trim, ClsPublic.FarsiCHDateLong(" "), Today)

                    Case "0"
                        If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim areaCode As String = A(i).Body.Trim
                            msgFormat = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "#"    'استعلام سریال دستگاه
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim prSerial = Mid(A(i).Body, 2)
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case "*"  'اگر پاسخ پیامک سرور ماند، عملیاتی انجام نمی شود

                    Case "", " "     ' در صورتیکه کاراکتر اول فاصله و خالی باشد، تعیین و ارسال پیغام اتوماتیک
                        If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim MsgBody As String = A(i).Body.Trim
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case Else  'اگر کاراکتر اول پیام نامشخص بود و یا کد اول پیامک شماره سریال بود، استعلام سریال انجام می شود
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim prSerial = A(i).Body.Trim
                            ' Unlike ReciveMsgFromMelli, this fallback compares the trimmed body
                            ' with PR_Serial only, so a value known only as SE_SERIAL1 gets the
                            ' invalid-serial text.
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).Sender, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                End Select
            End If
        Next

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        ReciveMsgFromAriaPayamak = "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & AllMsg & vbNewLine
        Exit Function

ErrorHandler:
        Cursor.Current = Cursors.Default
        ReciveMsgFromAriaPayamak = "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    ''' <summary>
    ''' Inbox variant for a third SOAP service whose items expose InboxID, SenderNumber, MessageBody
    ''' and ReceiveDate; the processing matches ReciveMsgFromAriaPayamak field for field.
    ''' </summary>
    Public Function ReciveMsgFromParaPayamak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False _
   , Optional ByVal isResponseSerialDesc As String = "") As String

        Dim WS As New ir.parapayamak.sms.SOAPWebService
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        Dim AllMsg As String = ""

        Application.DoEvents()
        Dim A() As ir.parapayamak.sms.InboxItem
        ' The first argument 13, the fixed host string and 20 are sent unchanged on every call;
        ' only the credentials come from the caller.
        A = WS.GetInboxMessage(13, smsUserName.Trim, smsPassword.Trim, "sms.ahoorasms.ir", 20)
        If A Is Nothing Then
            ReciveMsgFromParaPayamak = "هیچ پیام کوتاهی دریافت نشد"
            Exit Function
        End If


        For i = 0 To A.Count - 1
            AllMsg = AllMsg & A(i).InboxID & "  " & vbNewLine
            ' InboxID plays the MsgID role here, compared through Val against SMS_ROWID.
            Dim dtChk = clsDATA.GetDataTable("Select SMS_ID FROM Tbl_sms  Where   SMS_ROWID = " & Val(A(i).InboxID) & " ")

            If dtChk.Rows.Count = 0 Then
                AddToSmsList(A(i).SenderNumber, A(i).MessageBody, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", A(i).InboxID, 0, 0, 0, 0, 0)
                If isRespnse Then
                    getSerialFromSerialList(A(i).MessageBody, A(i).SenderNumber, isResponseSerialDesc)
                End If

                ' ReceiveDate is appended directly after the sender number with no separator.
                AllMsg = AllMsg & "متن پیام : " & A(i).MessageBody & "  از شماره " & A(i).SenderNumber & A(i).ReceiveDate.ToString & vbCrLf

                Select Case Mid(A(i).MessageBody, 1, 1)
                    Case "?"    ' چک کردن وضعیت قرادادهای منقضی شده
                        If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim reserveNum = Mid(A(i).MessageBody, 2)
                            msgFormat = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(reserveNum) & " ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            AddToSmsList(A(i).SenderNumber, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "@"    ' تغییر وضعیت قرارداد به پرداخت شده
                        ChangeReciptStatus(A(i).SenderNumber.Trim, A(i).MessageBody.Trim, ClsPublic.FarsiCHDateLong(" "), Today)

                    Case "0"
                        If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim areaCode As String = A(i).MessageBody.Trim
                            msgFormat = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            End If
                            AddToSmsList(A(i).SenderNumber, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If

                    Case "#"    'استعلام سریال دستگاه
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim prSerial = Mid(A(i).MessageBody, 2)
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).SenderNumber, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case "*"  'اگر پاسخ پیامک سرور ماند، عملیاتی انجام نمی شود

                    Case "", " "     ' در صورتیکه کاراکتر اول فاصله و خالی باشد، تعیین و ارسال پیغام اتوماتیک
                        If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim MsgBody As String = A(i).MessageBody.Trim
                            AddToSmsList(A(i).SenderNumber, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    Case Else  'اگر کاراکتر اول پیام نامشخص بود و یا کد اول پیامک شماره سریال بود، استعلام سریال انجام می شود
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim msgFormat As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim prSerial = A(i).MessageBody.Trim
                            ' The fallback matches PR_Serial only, as in ReciveMsgFromAriaPayamak.
                            msgFormat = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & prSerial.Replace("'", "''") & "' ", msgFormat, 7)
                            If msgFormat.Length < 1 Then
                                msgFormat = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If
                            AddToSmsList(A(i).SenderNumber, msgFormat, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                End Select
            End If
        Next

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        ReciveMsgFromParaPayamak = "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & AllMsg & vbNewLine
        Exit Function

ErrorHandler:
        Cursor.Current = Cursors.Default
        ' Same handling as the other receivers: the cursor is reset and the error description
        ' returned.
        ReciveMsgFromParaPayamak = "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

#End Region

End Class
