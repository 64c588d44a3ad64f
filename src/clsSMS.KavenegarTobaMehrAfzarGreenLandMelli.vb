Option Strict Off
Option Explicit On


Imports GsmComm.PduConverter
Imports GsmComm.GsmCommunication
Imports System.Security.Cryptography

Imports System.ServiceModel
Imports System.ServiceModel.Channels

Imports System.Windows.Forms
Imports Microsoft.Win32


Partial Public Class clsSMS
    Inherits clsDataAccess


    ''' <summary>
    ''' Follows the same receive-and-reply flow as ReciveMsgFromKaveNegar, with matching branches,
    ''' config entries and tables. It authenticates through ReceiveByApikey, using the trimmed
    ''' smsPassword as the key. Two differences: the "0" branch splits long replies using a rounded
    ''' piece count plus an empty-piece check, and AddToSmsList is called with fewer arguments, so
    ''' the omitted ones take that method's optional defaults.
    ''' </summary>
    Public Function ReciveMsgFromKaveNegarByAPI(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Int64, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "") As String

        Dim objApiADM As New com.kavenegar.api.v1

        On Error GoTo ErrHandle

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim TEST As String = ""
        Application.DoEvents()


        Dim APIKey As String = smsPassword.Trim

        Dim Linenumber As String = uNumber
        Dim Isread As Integer = 0

        Dim list As com.kavenegar.api.ApiReceive()
        Dim l As Integer = 0
        Dim status As String = ""

        ' l and status go in as 0 and an empty string. status is then reused below to hold each
        ' message's first character.
        list = objApiADM.ReceiveByApikey(APIKey, Linenumber, Isread, l, status)

        ' A null array means nothing was received; an empty one just skips the loop.
        If list Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If

        For i As Integer = 0 To list.Count - 1

            Dim SMS_SENDER As String = list(i).sender
            Dim SMS_SERIAL As String = list(i).message
            Dim SMS_AUTHBY As Long = 999
            Dim SMS_AUTHDate As String = ClsPublic.FarsiCHDateLong(" ")

            Dim SMS_SendDate As Long = 999
            Dim SMS_PayDate As DateTime = Today

            ' The incoming text is recorded before any reply is built. It carries 999 twice,
            ' today's date as a string, 11, an omitted argument and the provider's messageid.
            AddToSmsList(SMS_SENDER, SMS_SERIAL, SMS_AUTHBY, SMS_AUTHDate, SMS_SendDate, SMS_PayDate.ToString, 11, , list(i).messageid)


            '''''''''''''''''''''''' Add Auto Response'''''''''''''''''''''''''
            If isRespnse = True Then
                ' When isRespnse is set, this reply is produced in addition to the first-character
                ' dispatch below.
                Call getSerialFromSerialList(list(i).message, list(i).sender, isResponseSerialDesc)
            End If
            '''''''''''''''''''''''' Add Auto Response'''''''''''''''''''''''''

            TEST = TEST & "متن پیام : " & list(i).message & "  از شماره " & list(i).sender & list(i).date.ToString & vbNewLine

            status = Microsoft.VisualBasic.Mid(list(i).message, 1, 1)
            ' status now holds the first character from Mid, and an empty message gives "", which
            ' lands in Case "". The branch-to-config mapping is the same as in
            ' ReciveMsgFromKaveNegar.
            Select Case status

                Case "?"
                    If CBool(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = Microsoft.VisualBasic.Mid(list(i).message, 2)

                        ' Val reads the digits after "?", so "?45" queries RE_ID 45 and a
                        ' non-numeric tail queries 0.
                        sms_DESC = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(ResDes) & " ", sms_DESC, 7)
                        If sms_DESC.Length < 1 Then sms_DESC = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If

                Case "@"
                    ChangeReciptStatus(list(i).sender.Trim, list(i).message.Trim, ClsPublic.FarsiCHDateLong(" "), Today)

                Case "0"
                    If CBool(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = list(i).message.Trim

                        sms_DESC = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & Replace(ResDes, "'", "''") & "' ) And CU_TYPE2 = 1 ", sms_DESC, 30)
                        If sms_DESC.Length > 1 Then
                            Dim sLen As Integer = sms_DESC.Length
                            ' Counts is sLen/180 rounded to the nearest integer rather than
                            ' floored, so the loop can run one piece past the end of the text. Mid
                            ' then returns "" and the Length > 0 check skips that piece. For
                            ' example, 100 characters give Counts 1: one 100-character piece, then
                            ' an empty one that is skipped. 400 characters give Counts 2: pieces
                            ' 1-180, 181-360 and 361-400.
                            Dim Counts As Integer = CInt(sLen / 180)
                            Dim ss As String = ""
                            For i1 = 0 To Counts
                                ss = Mid(sms_DESC, i1 * 180 + 1, 180)
                                If ss.Length > 0 Then
                                    AddToSmsList(list(i).sender, ss, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                                End If
                            Next
                        Else
                            sms_DESC = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                            AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                        End If
                    End If

                Case "#"
                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = Microsoft.VisualBasic.Mid(list(i).message, 2)

                        sms_DESC = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & Replace(ResDes, "'", "''") & "' ", sms_DESC, 7)
                        If sms_DESC.Length < 1 Then sms_DESC = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If

                Case "$"
                    If CBool(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = Microsoft.VisualBasic.Mid(list(i).message, 2)

                        sms_DESC = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & Replace(ResDes, "'", "''") & "' ", sms_DESC, 7)
                        If sms_DESC.Length < 1 Then sms_DESC = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If
                ' Warranty extension plus template reply, with the same eligibility rule and
                ' update as the "G" branch of ReciveMsgFromKaveNegar.
                Case "G", "g"
                    If CBool(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = Microsoft.VisualBasic.Mid(list(i).message, 2)

                        Dim dtx As New DataTable
                        dtx = clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   PR_Serial = N'" & Replace(ResDes, "'", "''") & "' and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")
                        Dim SQL As String
                        ' AndAlso keeps Rows(0) from being read when the eligibility query returns
                        ' no row.
                        If dtx.Rows.Count > 0 AndAlso Val(dtx.Rows(0).Item("CO_ID")) = 40 Then
                            SQL = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                            SQL &= " WHERE se_id = " & Val(dtx.Rows(0).Item("SE_ID")) & " ; "

                            clsDATA.ExecuteSQL(SQL)

                            AddToSmsList(list(i).sender, "از امروز شما دارای گارانتی 18 ماه می باشید ", 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)

                        End If
                        dtx.Clear()
                        dtx = Nothing

                        ' The entry 18 template reply is queued whether or not the extension ran,
                        ' so an extended serial gets two messages.
                        sms_DESC = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & Replace(ResDes, "'", "''") & "' ", sms_DESC, 7)
                        If sms_DESC.Length < 1 Then sms_DESC = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If
                ' "*" produces no reply and so stays out of the serial lookups in Case Else.
                Case "*"

                Case ""
                    If CBool(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check)) = True Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = list(i).message.Trim

                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If
                Case Else
                    ' HasGarantee lets only one serial reply go out. A text whose length equals
                    ' entry 14's BC_Code is answered from PR_Serial2, and only other texts reach
                    ' the entry 5 PR_Serial lookup.
                    Dim HasGarantee As Boolean = False
                    If CBool(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check)) = True AndAlso list(i).message.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = list(i).message.Trim

                        sms_DESC = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & Replace(ResDes, "'", "''") & "' ", sms_DESC, 7)

                        If sms_DESC.Length < 1 Then sms_DESC = "شماره سریال  شما معتبر نمی باشد"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                        HasGarantee = True
                    End If

                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) = True And HasGarantee = False Then
                        Dim sms_DESC As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim ResDes As String = list(i).message.Trim

                        sms_DESC = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & Replace(ResDes, "'", "''") & "' ", sms_DESC, 7)
                        If sms_DESC.Length < 1 Then sms_DESC = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(list(i).sender, sms_DESC, 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today)
                    End If

            End Select
        Next

        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & TEST & vbNewLine
' Only an error reaches this label, because the normal path returns on the line above.
ErrHandle:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine

    End Function

    ''' <summary>
    ''' Sends up to 50 queued rows (SMS_Status 0, lowest SMS_ID first) through tsmsSoapService, one
    ''' recipient per call, and passes each row's SMS_ID as the last argument. The return value is
    ''' built in the function-name variable, one block per row. Unlike the v1 API senders, every row
    ''' the service answers is set to SMS_Status 1, whatever the code, so failures are recorded
    ''' instead of retried.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceToba(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim tsms As New ir.tsms.www.tsmsSoapService
        Dim resiveNumber() As String
        Dim udid() As String
        Dim sendDate() As String

        Dim sendResult() As Integer
        Dim sendResultX As Int32 = 0

        On Error GoTo ErrHandle

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim dt As New DataTable
        Dim dt1 As New DataTable

        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        ' With no queued rows, the method returns a fixed notice plus the time text and touches
        ' nothing.
        If dt.Rows.Count < 1 Then
            sendSmsFromListBySqlWebServiceToba = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If

        Dim Message As String = ""
        Dim udid1 As String = ""

        Dim singleNumber As String
        Dim Rowid As Int64 = 0


        Dim i1 As Long
        Dim Res As String = ""
        Dim SMSSendResult As Integer
        For i1 = 0 To dt.Rows.Count - 1


            Message = dt.Rows(CInt(i1)).Item("SMS_DESC").ToString.Trim
            singleNumber = dt.Rows(CInt(i1)).Item("SMS_Number").ToString.Trim
            Rowid = Val(dt.Rows(i1).Item("SMS_ID").ToString.Trim)
            ' Sender line, recipient, text and the empty udid1 are each wrapped in a one-element
            ' array, so only sendResult(0) matters.
            sendResult = tsms.sendSms(smsUserName, smsPassword, {uNumber}, {singleNumber}, {Message}, {udid1}, Rowid)

            ' Res is SMTobaResult's text for the raw code. SMSSendResult keeps the raw code
            ' because sendResult(0) may be zeroed on the next line.
            Res = Me.SMTobaResult(sendResult(0))
            SMSSendResult = sendResult(0)
            If sendResult(0) > 1000 Then sendResult(0) = 0

            ' A code above 1000 was zeroed, which selects flag 77, and the raw code goes into
            ' sms_rowID. Any other code is written as both SMS_FLAG and sms_rowID. Example: reply
            ' 17 gives flag 17 and sms_rowID 17; reply 2345678 gives flag 77 and sms_rowID
            ' 2345678. IIf evaluates both branches, which here are plain values.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & Val(IIf(sendResult(0) = 0, "77", sendResult(0))) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & SMSSendResult & "   Where SMS_ID = " & Rowid & " ")

            sendSmsFromListBySqlWebServiceToba = sendSmsFromListBySqlWebServiceToba & Res & vbNewLine & singleNumber & vbNewLine & Rowid & vbNewLine & Message & vbNewLine


        Next

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
' The row read last gets SMS_Status 2 and SMS_FLAG 2. The error text is appended to the
' accumulated log, which is returned through the function name.
ErrHandle:

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & Rowid & " ")
        sendSmsFromListBySqlWebServiceToba = sendSmsFromListBySqlWebServiceToba & "Error To Send SMS To Server ...... " & Rowid & singleNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

    End Function


    ''' <summary>
    ''' Sends up to 50 queued rows through com.vallator.Service, one recipient per call. Each call
    ''' gets a new random eight-digit number as its tracking value. On success, that number, not a
    ''' provider id, is stored in sms_rowID.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceMehrafza(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim mehrafza As New com.vallator.Service
        Dim resiveNumber() As String
        Dim udid() As String
        Dim sendDate() As String

        Dim sendResult() As Integer
        Dim sendResultX As Int32

        On Error GoTo ErrHandle

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim dt As New DataTable
        Dim dt1 As New DataTable

        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            sendSmsFromListBySqlWebServiceMehrafza = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If

        Dim Message As String = ""
        Dim udid1 As String = ""

        Dim singleNumber As String
        Dim Rowid As Int64 = 0


        Dim i1 As Long
        Dim Res As String = ""
        Dim SMSSendResult As String

        Dim r As New Random()
        Dim numb As String

        For i1 = 0 To dt.Rows.Count - 1

            Message = dt.Rows(CInt(i1)).Item("SMS_DESC").ToString.Trim
            singleNumber = dt.Rows(CInt(i1)).Item("SMS_Number").ToString.Trim
            Rowid = Val(dt.Rows(i1).Item("SMS_ID").ToString.Trim)

            ' The upper bound of Random.Next is exclusive, so numb falls between 11111111 and
            ' 99999998 and always has eight digits.
            numb = r.Next(11111111, 99999999).ToString

            SMSSendResult = mehrafza.SendSms(smsUserName, smsPassword, Message, singleNumber, numb, 1, 1, Nothing, smsUserName, Nothing, 0, 0, "", "")


            ' A reply shorter than three characters is treated as an error code: ShowError turns
            ' it into text with "FA", and the row stays at status 0 for the next call. A longer
            ' reply counts as success: status 1, flag 77, numb in sms_rowID and an empty Res in
            ' the log. For example, "12" is an error and "123456789" is a success.
            If SMSSendResult.Length < 3 Then
                Res = mehrafza.ShowError(SMSSendResult, "FA")
            Else
                Res = ""
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & 77 & "  ,  SMS_SendDate = getdate() , sms_rowID = " & numb & "   Where SMS_ID = " & Rowid & " ")
            End If

            sendSmsFromListBySqlWebServiceMehrafza = sendSmsFromListBySqlWebServiceMehrafza & Res & vbNewLine & singleNumber & vbNewLine & Rowid & vbNewLine & Message & vbNewLine
        Next

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
' Same handler as the other senders: the row read last gets SMS_Status 2 and SMS_FLAG 2, and the
' error is appended to the log.
ErrHandle:

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & Rowid & " ")
        sendSmsFromListBySqlWebServiceMehrafza = sendSmsFromListBySqlWebServiceMehrafza & "Error To Send SMS To Server ...... " & Rowid & singleNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

    End Function

    ''' <summary>
    ''' Sends up to 50 queued rows through GreenLand.Send, one recipient per call. GreenStatusResult
    ''' turns the numeric code into log text. Every answered row is set to SMS_Status 1, with the
    ''' raw code as SMS_FLAG and the row's own SMS_ID as sms_rowID. Only a code of 77 would match
    ''' getStatusFromKaveNegar's selection.
    ''' </summary>
    Public Function sendSmsGreenLand(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim GSMSEND As New GreenLand.Send

        Dim resiveNumber() As String
        Dim udid() As String
        Dim sendDate() As String

        ' Both arrays start as Nothing and are passed into SendSms. The loop below reads them only
        ' when the result is 1 and relies on them holding equal-length data at that point.
        Dim udidLng() As Long = Nothing
        Dim udidInt() As Byte = Nothing

        Dim sendResult() As Integer
        Dim sendResultX As Int32

        On Error GoTo ErrHandle

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim dt As New DataTable
        Dim dt1 As New DataTable

        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            sendSmsGreenLand = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If

        Dim Message As String = ""
        Dim udid1 As String = ""

        Dim singleNumber As String
        Dim Rowid As Int64 = 0


        Dim i1 As Long
        Dim Res As String = ""
        Dim SMSSendResult As Long

        For i1 = 0 To dt.Rows.Count - 1

            Message = dt.Rows(CInt(i1)).Item("SMS_DESC").ToString.Trim
            singleNumber = dt.Rows(CInt(i1)).Item("SMS_Number").ToString.Trim
            Rowid = Val(dt.Rows(i1).Item("SMS_ID").ToString.Trim)

            Dim SMSRes As String
            SMSSendResult = GSMSEND.SendSms(smsUserName, smsPassword, {singleNumber}, uNumber, Message, False, "", udidLng, udidInt)

            SMSRes = GreenStatusResult(SMSSendResult)
            Res = SMSRes & vbNewLine

            If SMSSendResult = 1 Then
                ' Each pair is logged by index as "udidInt(i)|udidLng(i)", one line per entry.
                For i = 0 To udidInt.Length - 1
                    Res = Res & udidInt(i).ToString & "|" & udidLng(i).ToString & vbNewLine
                Next
            End If

            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & SMSSendResult & "  ,  SMS_SendDate = getdate() , sms_rowID = " & Rowid & "   Where SMS_ID = " & Rowid & " ")

            sendSmsGreenLand = sendSmsGreenLand & Res & vbNewLine & singleNumber & vbNewLine & Rowid & vbNewLine & Message & vbNewLine


        Next

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
ErrHandle:

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & Rowid & " ")
        sendSmsGreenLand = sendSmsGreenLand & "Error To Send SMS To Server ...... " & Rowid & singleNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

    End Function

    ''' <summary>
    ''' Sends up to 20 queued rows through mellPayamak.Send, choosing between two calls per row;
    ''' NoSms is used only by the base-number call. The reply is a string that is read numerically
    ''' to pick the log text, the flag and sms_rowID.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceMelli(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal NoSms As Long) As String

        Dim mellipayam As New mellPayamak.Send

        Dim sendResult() As Integer
        Dim sendResultX As Int32

        On Error GoTo ErrHandle

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim dt As New DataTable
        Dim dt1 As New DataTable

        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If dt.Rows.Count < 1 Then
            sendSmsFromListBySqlWebServiceMelli = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If

        Dim Message As String = ""

        Dim singleNumber As String
        Dim Rowid As Int64 = 0

        Dim SMSSendResultX As String
        Dim SMSSendResultName As String
        Dim SMSSendResult As Int64

        Dim mRES As String = ""
        Dim Res As String = ""
        Dim i1 As Long

        Dim RESx As New mellPayamak.Send()

        For i1 = 0 To dt.Rows.Count - 1


            Message = dt.Rows(CInt(i1)).Item("SMS_DESC").ToString.Trim
            singleNumber = dt.Rows(CInt(i1)).Item("SMS_Number").ToString.Trim
            Rowid = Val(dt.Rows(i1).Item("SMS_ID").ToString.Trim)


            ' InStr below 1 means the text contains no ";", which includes an empty message. Such
            ' text goes through SendSimpleSMS2 from line uNumber. Text with a ";" goes through
            ' SendByBaseNumber2 with NoSms converted to Integer and no sender line.
            If InStr(Message, ";", CompareMethod.Text) < 1 Then
                SMSSendResultX = RESx.SendSimpleSMS2(smsUserName, smsPassword, singleNumber, uNumber, Message, False)
            Else
                SMSSendResultX = RESx.SendByBaseNumber2(smsUserName, smsPassword, Message, singleNumber, CInt(NoSms))
            End If
            ' DoEvents lets the form repaint between the blocking web calls.
            System.Windows.Forms.Application.DoEvents()

            ' With Option Strict Off, the string reply is compared to 100 as a number. A value
            ' above 100 is kept as the id, and the log uses SMSMelliResult(1). A value of 100 or
            ' less stores 0 as the id, and its own code is described.
            If SMSSendResultX > 100 Then
                SMSSendResult = Microsoft.VisualBasic.Val(SMSSendResultX)
                mRES = Me.SMSMelliResult(1)
            Else
                SMSSendResult = 0
                mRES = Me.SMSMelliResult(Microsoft.VisualBasic.Val(SMSSendResultX))
            End If
            System.Windows.Forms.Application.DoEvents()

            ' Every answered row gets SMS_Status 1. The flag is 77 for a reply of 1 or above 100,
            ' and otherwise the reply itself. Examples: "1" gives flag 77 and sms_rowID 0; "7"
            ' gives flag 7 and sms_rowID 0; "5001234567" gives flag 77 and sms_rowID 5001234567.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & Microsoft.VisualBasic.Val(IIf(Val(SMSSendResultX) = 1 Or Val(SMSSendResultX) > 100, "77", SMSSendResultX)) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & SMSSendResult & "   Where SMS_ID = " & Rowid & " ")

            sendSmsFromListBySqlWebServiceMelli = sendSmsFromListBySqlWebServiceMelli & singleNumber & " - " & mRES & vbNewLine & singleNumber & vbNewLine & Rowid & vbNewLine & Message & vbNewLine

        Next
        System.Windows.Forms.Application.DoEvents()

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function
' This handler marks the row read last with SMS_FLAG 11 rather than the 2 used by the other
' senders, still with SMS_Status 2.
ErrHandle:

        dt.Clear()
        dt = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 11  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & Rowid & " ")
        sendSmsFromListBySqlWebServiceMelli = sendSmsFromListBySqlWebServiceMelli & "Error To Send SMS To Server ...... " & Rowid & singleNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

    End Function


End Class
