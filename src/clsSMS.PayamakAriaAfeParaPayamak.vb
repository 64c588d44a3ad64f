Partial Public Class clsSMS

    Inherits clsDataAccess

    ''' <summary>
    ''' Sends up to 50 pending tbl_Sms rows (SMS_Status = 0, oldest SMS_ID first) through the
    ''' ELVEBEX SOAP client, one recipient per call. Each row is marked SMS_Status = 1 after its
    ''' call, whatever the return code, so a row is never picked up again on a later run. The result
    ''' is a text log with four lines per row: result text, mobile, SMS_ID and body.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServicePayamakAria(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim retNo As Long, rowId2 As Long

        Dim ret As String

        ' Only Payamak is used for sending. One ArrayOfString and one ArrayOfLong are reused and
        ' refilled for each row.
        Dim Payamak As New ELVEBEX.SendSoapClient()
        Dim ArrayMobiles As New ELVEBEX.ArrayOfString 'arreglo de celulares
        Dim arrayrowids As New ELVEBEX.ArrayOfLong
        Dim PSIPayamakInstance As New ELVEBEX.SendSoapClient

        Dim bodys2() As Byte = Nothing

        ' Any runtime error jumps to ERR. Rows handled before the failure keep their status 1.
        ' Rows not yet reached stay at status 0 for the next run.
        On Error GoTo ERR
        Cursor.Current = Cursors.WaitCursor

        Dim smsTB As New DataTable
        Dim dt As New DataTable
        smsTB = Me.GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        ' With no pending rows, this returns a fixed Persian notice followed by the FarsiCHTime
        ' text. No service call is made.
        If smsTB.Rows.Count < 1 Then


            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")

        End If

        Dim bodyMessage As String = ""
        Dim possibleMobile As String

        Dim ResSMS As String = ""
        Dim smsID As Long = 0
        Dim send As String = ""
        Dim ResMasterSMS As String = ""
        For i As Long = 0 To smsTB.Rows.Count - 1
            bodyMessage = smsTB.Rows(i)("SMS_DESC").ToString.Trim()
            possibleMobile = smsTB.Rows(i)("SMS_Number").ToString.Trim()
            smsID = Val(smsTB.Rows(i)("SMS_ID").ToString.Trim())

            ' Each row gets its own single-element array. Clearing first stops the previous row's
            ' number from being sent again.
            ArrayMobiles.Clear()
            ArrayMobiles.Add(possibleMobile)

            arrayrowids.Clear()
            arrayrowids.Add(0)

            ' The return value is read as a number. A value above 100 is kept as the row id on the
            ' service side. A value of 100 or below is a code that SMSMelliResult turns into text.
            retNo = Payamak.SendSms(smsUserName, smsPassword, ArrayMobiles, uNumber, bodyMessage, False, "", arrayrowids, bodys2)
            ' Example: retNo = 48213 gives rowId2 = 48213 and the text for code 1. retNo = 5 gives
            ' rowId2 = 0 and SMSMelliResult(5).
            If retNo > 100 Then
                rowId2 = retNo
                send = SMSMelliResult(1)
            Else
                rowId2 = 0
                send = SMSMelliResult(retNo)
            End If

            ' SMS_FLAG becomes 77 when retNo is 1 or above 100, otherwise the raw code. For
            ' example, 48213 gives 77 and 5 gives 5. sms_rowID gets rowId2, which is 0 for any
            ' code of 100 or below.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & Val(IIf(retNo = 1 Or retNo > 100, "77", retNo)) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & rowId2 & "   Where SMS_ID = " & smsID & " ")

            ' The log grows row by row. It is only returned once the loop finishes, or from ERR.
            ResMasterSMS = ResMasterSMS & send & vbNewLine & possibleMobile & vbNewLine & smsID & vbNewLine & bodyMessage & vbNewLine

        Next
        smsTB.Clear()
        smsTB = Nothing

        Cursor.Current = Cursors.Default
        Return ResMasterSMS

' Reached through On Error. smsID still holds the row being processed, or 0 if the failure came
' before the loop.
ERR:
        smsTB.Clear()
        smsTB = Nothing
        Cursor.Current = Cursors.Default

        ' Only the current row gets SMS_FLAG 11 and SMS_Status 2. This takes it out of the pending
        ' set, so a failing row is not retried by the next call.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 11  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & smsID & " ")

        ' The error line is appended to the log gathered so far, so rows sent before the error are
        ' still reported.
        ResMasterSMS = ResMasterSMS & "Error To Send SMS To Server ...... " & smsID & possibleMobile & vbNewLine & vbNewLine & Err.Description & vbNewLine
        Return ResMasterSMS

    End Function

    Public Function sendSmsAFE(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String

        Dim possibleMobile As String

        Dim AFE As New ir.afe.www.BoxService
        Dim ResRecives() As String

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim smsTB As New DataTable
            Dim dt As New DataTable
            smsTB = Me.GetDataTable("Select Top 30  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
            If smsTB.Rows.Count < 1 Then
                Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            End If
            Dim bodyMessage As String = ""
            Dim ResSMS As String = ""
            Dim smsID As Long
            Dim ResMasterSMS As String = ""
            For i As Long = 0 To smsTB.Rows.Count - 1
                bodyMessage = smsTB.Rows(i)("SMS_DESC").ToString.Trim()
                possibleMobile = smsTB.Rows(i)("SMS_Number").ToString.Trim()

                smsID = Val(smsTB.Rows(i)("SMS_ID").ToString.Trim())

                ' One recipient is sent per call. The returned string array is used only through
                ' its first element.
                ResRecives = AFE.SendMessage(smsUserName, smsPassword, uNumber, New String() {possibleMobile}, bodyMessage, 1)

                ' Unlike the other senders, sms_rowID always gets Val of the first returned
                ' element, even when it is a small code. SMS_FLAG follows the same rule: 77 when
                ' the element is 1 or above 100, otherwise its numeric value.
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 , SMS_FLAG = " & Val(IIf(ResRecives(0) = 1 Or ResRecives(0) > 100, "77", ResRecives(0))) & "  , SMS_SendDate = getdate(), sms_rowID = " & Val(ResRecives(0)) & "   Where SMS_ID = " & smsID & " ")

                ' The raw first element is logged as the result text. It is not mapped through a
                ' result table.
                ResMasterSMS = ResMasterSMS & ResRecives(0) & vbNewLine & possibleMobile & vbNewLine & smsID & vbNewLine & bodyMessage & vbNewLine
            Next i
            smsTB.Clear()
            smsTB = Nothing

            Cursor.Current = Cursors.Default
            Return ResMasterSMS

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' The log built so far is discarded. The caller only sees the TranslateMessage text.
            Return TranslateMessage(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Drains the ir.afe inbox one message at a time, starting after the highest SMS_ROWID already
    ''' stored with status 11. Each message is stored through AddToSmsList. Its first character then
    ''' picks an auto-reply rule, each enabled by a ClsPublic.FillBaseConfig(148, n) entry, and
    ''' replies are queued with AddToSmsList. After the inbox is empty it runs sendSmsAFE, and it
    ''' returns a log of the received bodies and senders.
    ''' </summary>
    Public Function getMessageReciveFromAFE(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "", Optional ByVal DatabaseName As String = "") As String

        Dim maxId As Long = 0
        Dim MessageResult As String
        MessageResult = ""
        Dim myMsg As ir.afe.Inbox.MessageReceived = Nothing
        Dim AFE As New ir.afe.Inbox.InboxService
        Dim ResRecives() As String
        Dim ResMessagesList As String = ""
        Dim customerCode As Long
        Dim possibleMobile As String
        Dim bodyMessage As String
        Dim ReciveStatus As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The value found here is the starting point passed to AFE.Get. A message whose id is
            ' already recorded is therefore not fetched again.
            maxId = ClsGenrals.FindMaxRecord("tbl_sms", "SMS_ROWID", " SMS_STATUS = 11  ")
            myMsg = AFE.Get(smsUserName, smsPassword, maxId)
            ' Nothing new means no rows are added and sendSmsAFE is not called.
            If myMsg Is Nothing Then
                MessageResult = "هیچ پیامی دریافت نشد"
                Return MessageResult
            Else
                Application.DoEvents()
                Dim clsGen As New clsGeneral
                Do
                    ' The customer code is looked up from the sender's number. It is passed both
                    ' as the customer and as a later argument of each AddToSmsList call below.
                    customerCode = clsGen.FindCustomerCodeByMobile(myMsg.From)

                    ' The incoming message is always stored first, before any reply rule runs. The
                    ' 11 and myMsg.ID are passed along with it.
                    AddToSmsList(myMsg.From, myMsg.Body, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today.ToString, 11, "", myMsg.ID, 0, 0, 0, 0, 0)
                    ' When isRespnse is set, getSerialFromSerialList also receives the body and
                    ' sender, in addition to the rules below.
                    If isRespnse = True Then
                        getSerialFromSerialList(myMsg.Body, myMsg.From, isResponseSerialDesc)
                    End If

                    MessageResult = MessageResult & "متن پیام : " & myMsg.Body & "  از شماره " & myMsg.From & vbNewLine

                    ReciveStatus = -1

                    ' The first character picks the rule. Mid on an empty body returns "", so an
                    ' empty message falls to Case "".
                    Dim index As String = Mid(myMsg.Body, 1, 1)
                    Select Case index
                        ' Config entry 4: the rest of the body after "?" is read with Val as an
                        ' RE_ID. Example: "?123" gives 123. The stored template is filled from
                        ' vw_rptReserv for that id.
                        Case "?"
                            If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then

                                Dim resDesc, rePID As String

                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                rePID = Mid(myMsg.Body, 2)

                                resDesc = Me.ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(rePID) & " ", resDesc, 7)
                                If resDesc.Length < 1 Then
                                    resDesc = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                                End If

                                ' This reply passes PUBUser.User_CustomerID where the other
                                ' replies pass customerCode.
                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                            End If

                        Case "@"

                            ' Bodies starting with "@" only go to ChangeReciptStatus. No reply is
                            ' queued here.
                            ChangeReciptStatus(myMsg.From.ToString.Trim(), myMsg.Body.Trim(), ClsPublic.FarsiCHDateLong(" "), Today)

                        Case "0"

                            ' A trimmed body shorter than 5 characters, such as "021", is treated
                            ' as an area code under config entry 6. Longer bodies starting with 0
                            ' get the fixed text of config entry 8.
                            If myMsg.Body.Trim.Length < 5 Then
                                If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then



                                    Dim resDesc, resAreaCode As String
                                    resDesc = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                    resAreaCode = myMsg.Body.Trim().Replace("'", "''")
                                    ' The template is filled from tbl_Customer rows with CU_TYPE2
                                    ' = 1 whose city has this CT_AreaCode. Single quotes were
                                    ' doubled above so the value stays inside the N'' literal.
                                    resDesc = Me.ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & resAreaCode & "' ) And CU_TYPE2 = 1 ", resDesc, 30)
                                    ' Only results longer than one character are sent as lists. A
                                    ' one-character result goes to the "no such city" reply.
                                    If resDesc.Length > 1 Then
                                        Dim iLen As Integer = resDesc.Length
                                        Dim resDesc2 As String = ""
                                        ' The text is split into 180-character pieces, each queued
                                        ' as its own message. Example: length 400 gives (399)\180
                                        ' = 2, so pieces 1–180, 181–360 and 361–400.
                                        For ii As Integer = 0 To (iLen - 1) \ 180
                                            resDesc2 = Mid(resDesc, ii * 180 + 1, 180)
                                            AddToSmsList(myMsg.From, resDesc2, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                        Next

                                    Else
                                        resDesc = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                                        AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                    End If
                                End If
                            Else
                                If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then

                                    Dim resDesc, resAreaCode As String
                                    resDesc = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                    myMsg.Body.Trim()
                                    AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                                End If
                            End If
                        Case "#"

                            If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then

                                Dim resDesc, resSerial As String
                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                ' Config entry 5: everything after "#" is the serial. The template
                                ' is filled from vw_SerialList on PR_Serial only, with a fixed
                                ' Persian notice when nothing comes back.
                                resSerial = Mid(myMsg.Body, 2).Replace("'", "''")
                                resDesc = Me.ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & resSerial & "' ", resDesc, 7)

                                If resDesc.Length < 1 Then
                                    resDesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                                End If

                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                        Case "$"

                            ' Same lookup as "#", but gated and templated by config entry 18.
                            If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then

                                Dim resDesc, resSerial As String

                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                resSerial = Mid(myMsg.Body, 2).Replace("'", "''")
                                resDesc = Me.ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & resSerial & "' ", resDesc, 7)

                                If resDesc.Length < 1 Then
                                    resDesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                                End If

                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                        Case "G", "g"

                            ' "G" or "g" also uses config entry 18. It first tries to extend the
                            ' matching serial, then always sends the normal serial lookup reply as
                            ' well.
                            If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim resDesc, resSerial As String

                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                resSerial = Mid(myMsg.Body, 2).Replace("'", "''")

                                Dim dt As New DataTable

                                ' A serial matches on PR_Serial or PR_Serial2 only if it started
                                ' under 6 month boundaries ago, has no SE_EndDate2 yet, and has
                                ' CO_id = 40.
                                dt = clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   ( PR_Serial = N'" & resSerial & "'    OR PR_Serial2 =  N'" & resSerial & "' ) and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")
                                If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)("CO_ID")) = 40 Then

                                    ' The old SE_EndDate is copied to SE_EndDate2, and SE_EndDate
                                    ' is reset to the start date plus 18 months through the two
                                    ' dbo date functions. Since SE_EndDate2 is then filled, a
                                    ' repeated "G" for the same serial no longer matches the query
                                    ' above.
                                    Dim sql As String = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "

                                    sql = sql & " WHERE se_id = " & Val(dt.Rows(0)("SE_ID")) & " ; "
                                    clsDATA.ExecuteSQL(sql)

                                    ' This fixed confirmation is queued with 0 as the customer
                                    ' argument. The lookup reply below is queued as well.
                                    AddToSmsList(myMsg.From, "از امروز شما دارای گارانتی 18 ماه می باشید ", 0, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)

                                End If
                                dt.Clear()
                                dt = Nothing

                                ' The reply lookup checks PR_Serial only, not PR_Serial2. A serial
                                ' found above only by PR_Serial2 can therefore still get the
                                ' "invalid serial" text here.
                                resDesc = Me.ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & resSerial & "' ", resDesc, 7)

                                If resDesc.Length < 1 Then
                                    resDesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود لغو11"
                                End If

                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                        ' Messages starting with "*" are stored but get no reply.
                        Case "*"

                        Case ""
                            ' An empty body gets the fixed config entry 8 text, the same reply as
                            ' a long message starting with 0.
                            If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                                Dim resDesc, resAreaCode As String
                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                myMsg.Body.Trim()
                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                        Case Else

                            Dim resDesc As String = ""

                            ' Config entry 14 applies only when the untrimmed body length equals
                            ' the number stored in that entry's BC_Code. The lookup then uses the
                            ' trimmed body against PR_Serial2.
                            If ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check) AndAlso myMsg.Body.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then

                                resDesc = CStr(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                Dim resSerial As String = myMsg.Body.Trim().Replace("'", "''")
                                resDesc = Me.ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & resSerial & "' ", resDesc, 7)
                                If resDesc.Length < 1 Then resDesc = "شماره سریال ارسالی شما معتبر نمی باشد لغو11"

                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                            ' Config entry 5 runs independently of entry 14. A message can get
                            ' both replies, and resDesc ends up holding whichever ran last.
                            If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then

                                Dim resSerial As String = myMsg.Body.Trim()
                                If resSerial.Length > 3 Then
                                    resDesc = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                                    ' Bodies longer than 3 characters are matched against
                                    ' PR_Serial, SE_SERIAL1 or PR_Serial2.
                                    resDesc = Me.ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & resSerial.Replace("'", "''") & "' OR SE_SERIAL1 = N'" & resSerial.Replace("'", "''") & "'   OR PR_Serial2 =  N'" & resSerial.Replace("'", "''") & "' ", resDesc, 7)
                                    If resDesc.Length < 1 Then
                                        resDesc = "شماره سریال ارسالی شما معتبر نمی باشد لغو11"
                                    Else
                                        ' When the serial is valid but the sender's number already
                                        ' appears in tbl_serialList.CU_Mobil, the filled text is
                                        ' replaced by a fixed refusal.
                                        If ClsGenrals.FindCountRecord("tbl_serialList", " WHERE CU_Mobil  = '" & Replace(myMsg.From, "'", "''") & "' ") > 0 Then
                                            resDesc = "این شماره قبلا کد دریافت کرده است و نمی تواند مجدد کد دریافت نماید  لغو11"
                                        End If

                                    End If

                                    AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)

                                End If


                            End If

                            ' The fixed acknowledgement goes out only when neither rule above set
                            ' resDesc. This covers a disabled rule, a length mismatch, or a body
                            ' of 3 characters or fewer.
                            If resDesc.Length < 1 Then
                                resDesc = "پبام شما دریافت گردید و در اسرع وقت به درخواست شما رسیدگی خواهد شد - با تشکر  لغو11"
                                AddToSmsList(myMsg.From, resDesc, customerCode, ClsPublic.FarsiCHDateLong(" "), customerCode, Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If

                    End Select

calc_Next_ReciveMessage:
                    ' The next message is requested after the current id. The loop ends when Get
                    ' returns Nothing.
                    myMsg = AFE.Get(smsUserName, smsPassword, myMsg.ID)
                Loop Until myMsg Is Nothing

                ' This sends up to 30 pending tbl_Sms rows, which can include the replies queued
                ' above. Its log is not included in this method's result.
                Me.sendSmsAFE(smsUserName, smsPassword, uNumber)

            End If

            Application.DoEvents()
            Cursor.Current = Cursors.Default

            Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & MessageResult & vbNewLine

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' An exception stops the inbox loop. Messages already stored stay in tbl_Sms, and the
            ' next call resumes from the highest stored id.
            Return "Error To Send SMS To Server ...... " & vbNewLine & TranslateMessage(ex.Message) & vbNewLine

        End Try

    End Function

    ''' <summary>
    ''' Returns the service's credit text after a fixed Persian prefix. On an exception it returns
    ''' only the TranslateMessage text.
    ''' </summary>
    Public Function GetRemainingCreditAFE(ByVal smsUserName As String, ByVal smsPassword As String) As String
        Dim res As String = Nothing
        Dim AFE As New ir.afe.www.BoxService
        Try
            res = AFE.GetRemainingCredit(smsUserName, smsPassword)
        Catch ex As Exception
            Return TranslateMessage(ex.Message)
        End Try
        Return "مانده اعتبار " & res

    End Function

    ''' <summary>
    ''' Maps a service or exception message to a short English text by case-insensitive substring
    ''' checks. The first matching check wins, and anything unmatched gives the generic "please
    ''' input data carefully!".
    ''' </summary>
    Private Function TranslateMessage(ByVal msg As String) As String
        msg = msg.ToLower()

        If msg.Contains("username or password wrong") Then
            Return "username or password wrong"
        End If

        If msg.Contains("username or password is null") Then
            Return "Username or Password is Null"
        End If

        If msg.Contains("wrong number") Then
            Return "wrong number"
        End If

        If msg.Contains("virtual number is invalid or empty") Then
            Return "virtual number is invalid or empty"
        End If

        If msg.Contains("mobile array is null") Then
            Return "mobile array is null"
        End If

        If msg.Contains("more than 89 mobile numbers") Then
            Return "More Than 89 Mobile Numbers"
        End If

        If msg.Contains("no credit") Then
            Return "no credit"
        End If

        If msg.Contains("user not enable") Then
            Return "user not enable"
        End If

        If msg.Contains("message is too long") Then
            Return "Message is too Long"
        End If

        If msg.Contains("number is in blacklist") Then
            Return "Number is in Blacklist"
        End If

        If msg.Contains("unrecognized message body") Then
            Return "Unrecognized Message Body"
        End If

        If msg.Contains("special number with the username does not match") Then
            Return "Special Number With the Username does not match"
        End If

        If msg.Contains("mobile array is empty") Then
            Return "mobile array is empty"
        End If

        If msg.Contains("mobile array is null") Then
            Return "mobile array is null"
        End If

        If msg.Contains("send successfully") Then
            Return "Send Successfully"
        End If

        If msg.Contains("username is null or empty") Then
            Return "Username is null or empty"
        End If

        If msg.Contains("service is disabled") Then
            Return "Service is disabled"
        End If

        Return "please input data carefully!"
    End Function

    ''' <summary>
    ''' Same queue drain and error handling as the ELVEBEX sender, but using ir.parapayamak
    ''' SOAPWebService.SendArray. The result text also carries the raw return code.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceParaPayamak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim retNo As Long, rowId2 As Long

        Dim ret As String

        Dim Payamak As New ir.parapayamak.sms.SOAPWebService()
        On Error GoTo ERR
        Cursor.Current = Cursors.WaitCursor

        Dim smsTB As New DataTable
        Dim dt As New DataTable
        smsTB = Me.GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If smsTB.Rows.Count < 1 Then


            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")

        End If

        Dim bodyMessage As String = ""
        Dim possibleMobile As String
        Dim ReturnID() As Long
        Dim ResSMS As String = ""
        Dim smsID As Long = 0
        Dim send As String = ""
        Dim ResMasterSMS As String = ""
        For i As Long = 0 To smsTB.Rows.Count - 1
            bodyMessage = smsTB.Rows(i)("SMS_DESC").ToString.Trim()
            possibleMobile = smsTB.Rows(i)("SMS_Number").ToString.Trim()
            smsID = Val(smsTB.Rows(i)("SMS_ID").ToString.Trim())

            ' SendArray gets 13 as its first argument and a one-element mobile array. A
            ' one-element Long array (New Long(0)) is passed as the last argument. Only the first
            ' returned id is read.
            ReturnID = Payamak.SendArray(13, smsUserName, smsPassword, "", New String() {possibleMobile}, bodyMessage, uNumber, False, New Long(0) {})

            ' Same split as the other senders: above 100 is a row id reported with the text for
            ' code 1, otherwise SMSParapayamakResult maps the code. Either way the raw number
            ' follows the text.
            If ReturnID(0) > 100 Then
                rowId2 = ReturnID(0)
                send = SMSParapayamakResult(1) & " کد بازگشتی  " & ReturnID(0).ToString()
            Else
                rowId2 = 0
                send = SMSParapayamakResult(ReturnID(0)) & " کد بازگشتی  " & ReturnID(0).ToString()
            End If

            ' SMS_FLAG is 77 for code 1 or any id above 100, otherwise the code. sms_rowID is 0
            ' unless the id exceeded 100.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 , SMS_FLAG = " & Val(IIf(ReturnID(0) = 1 Or ReturnID(0) > 100, "77", ReturnID(0))) & "  , SMS_SendDate = getdate(), sms_rowID = " & rowId2 & "   Where SMS_ID = " & smsID & " ")

            ResMasterSMS = ResMasterSMS & send & vbNewLine & possibleMobile & vbNewLine & smsID & vbNewLine & bodyMessage & vbNewLine

        Next
        smsTB.Clear()
        smsTB = Nothing

        Cursor.Current = Cursors.Default
        Return ResMasterSMS

' As in the ELVEBEX sender, only the row in progress (SMS_ID 0 if none) is set to status 2 and
' flag 11. The partial log is returned with the error description.
ERR:
        smsTB.Clear()
        smsTB = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 11  , SMS_Status = 2, SMS_SendDate = getdate() Where SMS_ID = " & smsID & " ")

        ResMasterSMS = ResMasterSMS & "Error To Send SMS To Server ...... " & smsID & possibleMobile & vbNewLine & vbNewLine & Err.Description & vbNewLine
        Return ResMasterSMS

    End Function


    ''' <summary>
    ''' Reads the account credit through mellPayamak.Send.GetCredit, using trimmed credentials. A
    ''' credit of exactly 0 returns a fixed Persian notice, any other value is returned after a
    ''' fixed heading, and errors return the error description.
    ''' </summary>
    Public Function getCreaditgFromMelli(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String


        Dim creditPayamak As New mellPayamak.Send()

        On Error GoTo ERR
        Cursor.Current = Cursors.WaitCursor


        Dim Result As String = ""

        Application.DoEvents()
        Dim rescr As Double = creditPayamak.GetCredit(smsUserName.Trim(), smsPassword.Trim())

        If rescr = 0 Then
            Return "مبلغ موجودی دریافت شده صفر می باشد"
        Else
            Application.DoEvents()

            Cursor.Current = Cursors.Default


            Return "... : مانده اعتبار   : ..." & vbNewLine & rescr & vbNewLine

        End If

' On an error the message starts with the same "Error To Send SMS" text used by the senders, even
' though this call only reads credit.
ERR:
        Cursor.Current = Cursors.Default

        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine

    End Function

End Class
