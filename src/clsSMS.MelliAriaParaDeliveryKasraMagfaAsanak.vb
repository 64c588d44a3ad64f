' Sends queued rows of tbl_Sms through several SMS web services and later polls those services for
' delivery status, all as methods of the data-access-based clsSMS. A row moves through the table's
' columns: sending methods take rows with SMS_Status 0, call the provider, then set SMS_Status 1,
' SMS_FLAG 77 (accepted, awaiting delivery) or a provider code, and fill sms_rowID. The delivery
' methods then take rows with flag 77 and a positive sms_rowID, query the provider with that id
' and overwrite SMS_FLAG with the returned code. When an error reaches a method's handler, the row
' being processed is set to status 2 and flag 2. Each method returns a text log, and the wait
' cursor is shown while it runs.
Imports System.Data.SqlClient
Imports System.Data
Imports Newtonsoft.Json
Imports SMS_SERVICE.mellPayamak
Imports SMS_SERVICE.ir.parapayamak.sms
Partial Public Class clsSMS
    Inherits clsDataAccess
    'PARAPAYAMAK SMS
    Function ReciveMsgDeliveryFromParaPayamak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        ' The client is created before the error handler is installed, so a failure here
        ' propagates to the caller instead of reaching err_.
        Dim Swebservice As New ir.parapayamak.sms.SOAPWebService
        On Error GoTo err_
        Dim lstatus, lret, lFLag(), lID As Long
        Dim RowID As Long
        RowID = 0
        lID = 0

        Dim sDesc, nError, sNumber As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        sDesc = "" : sNumber = "" : nError = ""
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Dim dt, dtN As New DataTable
        ' Takes the 20 newest rows that were accepted (status 1, flag 77) and have a provider id;
        ' with more than 20 pending, older rows wait until newer ones leave flag 77. The Melli and
        ' Aria methods select the same rows with the same filter.
        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = " & 1 & " and    sms_rowID > 0   And SMS_FLAG =  " & 77 & "  Order By SMS_ID desc ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        Dim CheckStatus As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' Val reads the leading number of the text, so an empty value gives 0; the sms_rowID >
            ' 0 filter keeps that from reaching the service.
            RowID = Val(dt.Rows(i)("sms_rowID").ToString().Trim())
            lID = Val(dt.Rows(i)("SMS_ID").ToString().Trim())
            ' Only the web call runs under Resume Next, so one failed lookup is logged and skipped
            ' without running err_; that row keeps flag 77 and is picked up again on the next run.
            On Error Resume Next
            ' A one-element id array is sent, so only the first element of the returned array is
            ' used as this row's status.
            lFLag = Swebservice.GetMessageStatus(13, smsUserName, smsPassword, "sms.parapayamak.ir", {RowID})
            If Err.Number <> 0 Then
                CheckStatus = CheckStatus + Err.Description + " " & lID & " " & RowID & vbNewLine
                Err.Clear()
                On Error GoTo err_
                Continue For
            End If
            On Error GoTo err_
            Application.DoEvents()
            ' DoEvents keeps the form responsive, and the one-second pause per row makes a full
            ' batch of 20 take at least 20 seconds.
            System.Threading.Thread.Sleep(1000)
            ' The log gets the raw code's description before the code is changed below, so a
            ' negative code is still shown as it came back.
            CheckStatus = CheckStatus + SMSParapayamakResult(lFLag(0)) + " " & lID & " " & RowID & vbNewLine
            ' Negative codes are stored as 99, for example -1 becomes 99, so the row no longer
            ' matches flag 77 and is not polled again.
            If lFLag(0) < 0 Then
                lFLag(0) = 99
            End If
            ' SMS_Status stays 1 and SMS_SendDate is overwritten with the time of this check.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,  SMS_FLAG = " & lFLag(0) & " , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")

        Next
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return CheckStatus
err_:


        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Reached on any other runtime error (a failed status call only adds a line to the log). It
        ' marks only the row being handled at that moment as status 2 and flag 2. Rows updated
        ' earlier in the loop keep their new flags.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")
        ' Only the error text is returned; the per-row log gathered in CheckStatus up to this
        ' point is dropped.
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    'MELI SMS
    Function ReciveMsgDeliveryFromMelli() As String
        ' As with the ParaPayamak client, construction happens before On Error, so it is outside
        ' err_.
        Dim ws As New mellPayamak.Send
        On Error GoTo err_
        Dim lstatus, lret, lFLag As Long
        Dim RowID As Long
        RowID = 0
        Dim lID As Long
        lID = 0

        Dim sDesc, nError, sNumber As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        sDesc = "" : sNumber = "" : nError = ""
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Dim dt, dtN As New DataTable
        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = " & 1 & " and    sms_rowID > 0   And SMS_FLAG =  " & 77 & "  Order By SMS_ID desc ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        Dim CheckStatus As String = ""
        For i = 0 To dt.Rows.Count - 1
            RowID = Val(dt.Rows(i)("sms_rowID").ToString().Trim())
            lID = Val(dt.Rows(i)("SMS_ID").ToString().Trim())
            On Error Resume Next
            ' The provider id is passed as text, and the single returned number is taken as the
            ' delivery code.
            lFLag = ws.GetDelivery2(RowID.ToString())
            If Err.Number <> 0 Then
                CheckStatus = CheckStatus + Err.Description + " " & lID & " " & RowID & vbNewLine
                Err.Clear()
                On Error GoTo err_
                Continue For
            End If
            On Error GoTo err_


            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)

            CheckStatus = CheckStatus + SMSMelliResult(lFLag) + " " & lID & " " & RowID & vbNewLine

            ' Same mapping as the ParaPayamak loop: a negative code becomes 99 so the row drops
            ' out of the flag-77 queue.
            If lFLag < 0 Then
                lFLag = 99
            End If
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,  SMS_FLAG = " & lFLag & " , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")

        Next
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return CheckStatus
err_:


        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Marks only the row whose SMS_ID is in lID when the error happened; earlier rows in this
        ' batch keep the flags they were given.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    'ARIA PAYAMAK SMS
    Function ReciveMsgDeliveryFromAriaPayamak() As String
        Dim ws As New Payamak_aria.SendSoapClient
        On Error GoTo err_
        Dim lstatus, lret, lFLag As Long
        Dim RowID As Long
        RowID = 0
        Dim lID As Long
        lID = 0

        Dim sDesc, nError, sNumber As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        sDesc = "" : sNumber = "" : nError = ""
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        Dim dt, dtN As New DataTable
        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = " & 1 & " and    sms_rowID > 0   And SMS_FLAG =  " & 77 & "  Order By SMS_ID desc ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        Dim CheckStatus As String = ""
        For i = 0 To dt.Rows.Count - 1
            RowID = Val(dt.Rows(i)("sms_rowID").ToString().Trim())
            lID = Val(dt.Rows(i)("SMS_ID").ToString().Trim())
            On Error Resume Next
            ' Same call shape as the Melli client: the id as a string in, one numeric code out.
            lFLag = ws.GetDelivery2(RowID.ToString())
            If Err.Number <> 0 Then
                CheckStatus = CheckStatus + Err.Description + " " & lID & " " & RowID & vbNewLine
                Err.Clear()
                On Error GoTo err_
                Continue For
            End If
            On Error GoTo err_


            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)

            ' Aria codes are turned into text with the same SMSMelliResult mapping used for Melli.
            CheckStatus = CheckStatus + SMSMelliResult(lFLag) + " " & lID & " " & RowID & vbNewLine

            If lFLag < 0 Then
                lFLag = 99
            End If
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,  SMS_FLAG = " & lFLag & " , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")

        Next
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return CheckStatus
err_:


        System.Windows.Forms.Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & lID & " ")
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function

    Function sendSmsFromListBySqlWebService3000Kasra(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim ws As New com.panelesms.www.Send


        On Error GoTo err_

        Dim lmsgclassId() As Byte = Nothing

        Dim lResult As Integer
        Dim lMsgId As Long
        Dim sDesc, nError, sNumber, lMsg As String
        lMsg = ""
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        sDesc = "" : sNumber = "" : nError = "" : lMsg = ""
        Dim dt, dtN As New DataTable
        ' Takes the 50 oldest queued rows (status 0) in ascending SMS_ID order, so sending is
        ' first-in first-out.
        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = " & 0 & " Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If

        For i = 0 To dt.Rows.Count - 1
            sDesc = dt.Rows(i)("SMS_DESC").ToString().Trim()
            ' Right keeps the last 10 characters: an 11-character number loses its first
            ' character, and a number of 10 or fewer characters is sent whole.
            sNumber = Right(dt.Rows(i)("SMS_Number").ToString().Trim(), 10)
            lMsgId = Val(dt.Rows(i)("SMS_ID").ToString().Trim())

            ' One recipient per call, with the local SMS_ID passed in the id array alongside the
            ' message.
            lResult = ws.SendSms(smsUserName.Trim(), smsPassword, {sNumber}, uNumber, sDesc, False, "", {lMsgId}, lmsgclassId)
            nError = SMS3000ResultKasra(lResult)

            ' A result of 0 is stored as flag 77 so the delivery methods will poll the row; any
            ' other result is stored as the flag itself. sms_rowID is set to the local SMS_ID, so
            ' later delivery checks query by that id.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,SMS_FLAG = " & IIf(lResult = 0, "77", lResult) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & lMsgId & "   Where SMS_ID = " & lMsgId & " ")
            lMsg = lMsg & nError & vbNewLine & sNumber & vbNewLine & lMsgId & vbNewLine & sDesc & vbNewLine

        Next
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return lMsg
' Reached on any runtime error, including a failed SendSms. Rows already written in this batch
' keep their values; unread rows stay at status 0 for the next run.
err_:
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' If the error came before any row was read, lMsgId is still 0 and the update targets
        ' SMS_ID 0.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & lMsgId & " ")
        ' Unlike the delivery methods, the log built so far is kept and the error text is appended
        ' to it.
        lMsg = lMsg + "Error To Send SMS To Server ...... " & lMsgId & sNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

        Return lMsg

    End Function
    Function sendSmsFromListBySqlWebService3000Magfa(ByVal smsUserName As String, ByVal smsPassword As String, ByVal mDomainName As String, ByVal uNumber As String) As String

        ' The client carries the credentials and domain, so the calls below pass only message
        ' data.
        Dim ws As New clsMagfaWebserviceClient(smsUserName, smsPassword, mDomainName)

        On Error GoTo err_

        Dim lMsgId As Long
        Dim sDesc, nError, sNumber, lMsg As String
        lMsg = ""
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        sDesc = "" : sNumber = "" : nError = "" : lMsg = ""
        Dim dt, dtN As New DataTable
        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = " & 0 & " Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If

        Dim RetMsg As Single
        Dim lMsgId_Magfa As Long = 0

        For i = 0 To dt.Rows.Count - 1
            sDesc = dt.Rows(i)("SMS_DESC").ToString().Trim()
            sNumber = dt.Rows(i)("SMS_Number").ToString().Trim()

            lMsgId = Val(dt.Rows(i)("SMS_ID").ToString().Trim())
            ' The first element of enqueue's result goes through a string into a Long; the local
            ' SMS_ID is passed as the checking id.
            lMsgId_Magfa = ws.enqueue(sDesc, uNumber, sNumber, 0, 1, Nothing, lMsgId, 0)(0).ToString()

            ' The description text of the returned value is what goes into the log for this row.
            nError = ws.getDescriptionForErrorCode(lMsgId_Magfa).ToString


            ' A returned 0 becomes flag 77; any other value is stored as the flag unchanged.
            ' sms_rowID again holds the local SMS_ID.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,SMS_FLAG = " & IIf(lMsgId_Magfa = 0, "77", lMsgId_Magfa) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & lMsgId & "   Where SMS_ID = " & lMsgId & " ")
            lMsg = lMsg & nError & vbNewLine & sNumber & vbNewLine & lMsgId & vbNewLine & sDesc & vbNewLine

        Next
        ' Every row is written: an error in the credit request below marks none of them failed.
        lMsgId = 0
        RetMsg = ws.getCredit()
        ' A credit above 1000 is shown as the balance; at or below 1000 it is treated as an error
        ' code and described.
        If RetMsg > 1000 Then

            lMsg = lMsg & getCurrentTimeString() + RetMsg.ToString
        Else
            lMsg = lMsg & getCurrentTimeString() + "Error occurred, code: " + RetMsg.ToString + ", " + ws.getDescriptionForErrorCode(RetMsg)
        End If

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return lMsg
err_:
        ' The message box blocks until dismissed, and only then is the current row marked as
        ' failed.
        MsgBox(Err.Description)
        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & lMsgId & " ")
        lMsg = lMsg + "Error To Send SMS To Server ...... " & lMsgId & sNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

        Return lMsg

    End Function
    ''' <summary>
    ''' Builds a log prefix from the time of day, for example "[14:03:07.1234567]  -  "; it is
    ''' declared as Object and joined to strings by the callers.
    ''' </summary>
    Function getCurrentTimeString()
        Dim cTimeStr As Object
        cTimeStr = "[" + System.DateTime.Now.TimeOfDay.ToString() + "]  -  "
        Return cTimeStr
    End Function

    Function sendSmsFromListBySqlWebServiceAsanak(ByVal username As String, ByVal password As String, ByVal source As String) As String
        Dim lresStr As String
        Dim sDesc, sNumber As String
        Dim sReport As String = ""
        Dim lMsgId As Long
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim newStream As IO.Stream = Nothing
        'replace url with the one you get after activating the service
        Dim uri As New Uri(My.Settings.AsanakSendSmsUrl)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim sNumbers As String
        Dim sMessage As String

        Dim dt, dtN As New DataTable
        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = " & 0 & " Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        sDesc = ""
        lMsgId = 0
        Dim lRes As New JSON_RESULT_ASANAK
        lresStr = ""
        Try
            For i = 0 To dt.Rows.Count - 1
                sMessage = dt.Rows(i)("SMS_DESC").ToString().Trim()
                sNumbers = dt.Rows(i)("SMS_Number").ToString().Trim()
                lMsgId = Val(dt.Rows(i)("SMS_ID").ToString().Trim())

                ' An empty message is replaced by "--" so the message field in the post body is
                ' never empty.
                If sMessage.Trim().Length < 1 Then
                    sMessage = "--"
                End If
                ' A new request is built for each row, because an HttpWebRequest cannot be sent
                ' twice.
                request = DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                'prepare and write the post data
                Dim param As System.Text.StringBuilder = New System.Text.StringBuilder
                ' Each value is percent-encoded so an & or = inside a password or message cannot
                ' split the form fields.
                param.Append("username=" & Uri.EscapeDataString(username))
                param.Append("&password=" & Uri.EscapeDataString(password))
                param.Append("&source=" & Uri.EscapeDataString(source))
                param.Append("&destination=" & Uri.EscapeDataString(sNumbers))
                param.Append("&message=" & Uri.EscapeDataString(sMessage))
                ' The body is UTF-8, and ContentLength is set from the byte count, which differs
                ' from the character count for Persian text.
                Dim data As Byte() = Text.Encoding.UTF8.GetBytes(param.ToString())
                request.ContentLength = data.Length
                ' The Finally closes the request stream even if the write fails, and the exception
                ' still goes on to the outer Catch.
                Try
                    newStream = request.GetRequestStream()
                    newStream.Write(data, 0, data.Length)
                Finally

                    If (Not newStream Is Nothing) Then
                        newStream.Close()
                    End If

                End Try


                Try
                    response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
                    ' Square brackets are removed so that a reply wrapped in an array, such as
                    ' "[123]", reads as 123 for Val below.
                    Dim responseStream As String = New IO.StreamReader(response.GetResponseStream()).ReadToEnd
                    lresStr = responseStream
                    lresStr = lresStr.Replace("[", "")
                    lresStr = lresStr.Replace("]", "")
                Finally

                    If (Not response Is Nothing) Then
                        response.Close()
                    End If

                End Try

                ' The parsed provider id goes into sms_rowID with flag 77. A reply that does not
                ' start with a positive number marks the row status 2 and flag 2.
                If Val(lresStr) > 0 Then
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = " & 1 & " ,SMS_FLAG = " & 77 & "  , SMS_SendDate = getdate(), sms_rowID = " & Val(lresStr) & "   Where SMS_ID = " & lMsgId & " ")
                Else
                    ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status = 2, SMS_SendDate = getdate() Where SMS_ID = " & lMsgId & " ")
                End If
                ' Each row's reply and details are added to the log.
                sReport = sReport + lresStr + vbNewLine + sNumbers + vbNewLine & lMsgId & vbNewLine + sDesc + vbNewLine

            Next
            dt.Clear()
            dt = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Return sReport
        Catch ex As Exception
            dt.Clear()
            dt = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & 2 & "  , SMS_Status = 2, SMS_SendDate = getdate() Where SMS_ID = " & lMsgId & " ")
            lresStr = sReport + "Error To Send SMS To Server ...... " & lMsgId & sNumber & vbNewLine & vbNewLine & Err.Description + vbNewLine
            Return lresStr
        End Try


    End Function
    ''' <summary>
    ''' Polls the delivery status of rows waiting at flag 77 and writes the returned status into
    ''' SMS_FLAG, one POST per row.
    ''' </summary>
    Function ReciveMsgFromAsanak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional isRespnse As Boolean = False, Optional isResponseSerialDesc As String = "") As String
        Dim CheckStatus As String = ""


        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim newStream As IO.Stream = Nothing
        'replace url with the one you get after activating the service
        Dim uri As New Uri(My.Settings.AsanakMsgStatusUrl)
        Dim new_status As Integer
        Dim cID As Long = 0
        Dim sMSID As Long = 0

        Dim dt, dtN As New DataTable
        ' This batch is up to 50 rows in ascending order, and it does not filter on SMS_Status.
        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_FLAG = " & 77 & "  and sms_rowID > 0  Order By SMS_ID   ; ")

        Dim lRes As JSON_RESULT_ASANAK
        Dim dtstr As String = ""
        Try


            For i = 0 To dt.Rows.Count - 1
                cID = Val(dt.Rows(i)("sms_rowID").ToString().Trim())
                sMSID = Val(dt.Rows(i)("SMS_ID").ToString().Trim())

                request = DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                'prepare and write the post data
                Dim param As System.Text.StringBuilder = New System.Text.StringBuilder
                param.Append("username=" & Uri.EscapeDataString(smsUserName))
                param.Append("&password=" & Uri.EscapeDataString(smsPassword))
                ' cID is the provider id that the Asanak send method stored in sms_rowID.
                param.Append("&msgid=" & Uri.EscapeDataString(cID.ToString))
                Dim data As Byte() = Text.Encoding.UTF8.GetBytes(param.ToString())
                request.ContentLength = data.Length
                Try
                    newStream = request.GetRequestStream()
                    newStream.Write(data, 0, data.Length)
                Finally

                    If (Not newStream Is Nothing) Then
                        newStream.Close()
                    End If

                End Try


                Try
                    response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
                    dtstr = New IO.StreamReader(response.GetResponseStream()).ReadToEnd.ToString()
                    ' Removing the brackets turns a one-element JSON array into a single object,
                    ' so it can be deserialized into JSON_RESULT_ASANAK.
                    dtstr = dtstr.Replace("[", "")
                    dtstr = dtstr.Replace("]", "")
                Finally

                    If (Not response Is Nothing) Then
                        response.Close()
                    End If

                End Try


                lRes = JsonConvert.DeserializeObject(Of JSON_RESULT_ASANAK)(dtstr)


                ' Val of the status is written directly; a status that is not numeric becomes 0.
                ' Negative codes are not remapped here, and SMS_Status and SMS_SendDate are not
                ' changed.
                ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & Val(lRes.Status) & "    Where SMS_ID = " & sMSID & " ")


            Next
            Application.DoEvents()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Return CheckStatus + "... : پیام های دریافت شده از سرور مرکزی  : ..." + vbNewLine + vbNewLine
        Catch ex As Exception

            MsgBox(ex.Message)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Return "Error To Send SMS To Server ...... " + vbNewLine + ex.Message + vbNewLine
        End Try

    End Function
End Class
