Imports System.Windows.Forms
Imports System.IO.Ports

Imports System.Data
Imports System.Data.SqlClient
Imports ADODB
Imports SMS_SERVICE.com.kavenegar.api
Imports System.Net.Mail

Partial Public Class clsSMS
    Inherits clsDataAccess


    ''' <summary>
    ''' Sends queued rows from tbl_Sms one at a time through the login-based call of the
    ''' com.kavenegar.api.v1 proxy and returns a text log of each attempt. A row is queued while
    ''' SMS_Status is 0. At most 50 rows are taken per call, lowest SMS_ID first, so a larger
    ''' backlog drains over repeated calls. uNumber is the sender line passed with every message.
    ''' </summary>
    Public Function sendSmsFromListByKavenegar(ByVal smsUserName As String, ByVal smsPassword As String, uNumber As String) As String

        Dim api As New com.kavenegar.api.v1

        ' A runtime error anywhere below jumps to ErrorHandle and ends the batch at the failing
        ' row. Rows after it keep SMS_Status 0 and are picked up by the next call.
        On Error GoTo ErrorHandle


        Cursor.Current = Cursors.WaitCursor
        Dim rsSMSList As New DataTable
        Dim rsTmpList As New DataTable
        rsSMSList = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")

        ' With nothing queued, the method returns a fixed notice followed by FarsiCHTime's text,
        ' and no send or update happens.
        If rsSMSList.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
        End If

        Dim uMsg As String = ""
        Dim uRsMobileNumber As String
        Dim uRsSMSId As Long = 0
        Dim uRowId As String = ""

        Dim result As String = ""
        Dim msg As String = ""
        ' Each row is sent on its own with a one-element recipient array, so one row maps to one
        ' API call, and only the first result entry xs(0) is checked.
        For i As Long = 0 To rsSMSList.Rows.Count - 1
            uMsg = rsSMSList.Rows(i)("SMS_DESC").ToString.Trim
            uRsMobileNumber = rsSMSList.Rows(i)("SMS_Number").ToString.Trim
            uRsSMSId = Val(rsSMSList.Rows(i)("SMS_ID").ToString.Trim)
            Dim xs As Long() = api.SendSimpleByLoginInfo(smsUserName, smsPassword, uNumber, uMsg, {uRsMobileNumber}, 0, 1, 0, "")
            ' A first result above 1000 is taken as the provider's message id. The row gets
            ' SMS_Status 1, SMS_FLAG 77 and that id in sms_rowID, which are exactly the values
            ' getStatusFromKaveNegar selects on. A result of 1000 or less leaves the row untouched
            ' at status 0, so it is sent again next call. For example, a reply of 5 is retried and
            ' a reply of 845512309 is recorded.
            If xs(0) > 1000 Then
                Dim Repo As Long = xs(0)
                ' Repo already holds the id used in the update, so zeroing xs(0) does not change
                ' what is stored.
                xs(0) = 0
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG =  77 ,  SMS_SendDate = getdate() , sms_rowID = " & Repo & "   Where SMS_ID = " & uRsSMSId & " ")
            End If
            ' msg is never assigned in this method, so each log block is an empty line followed by
            ' number, SMS_ID and text. A block is written whether the send succeeded or not.
            result = result & msg & vbNewLine & uRsMobileNumber & vbNewLine & uRsSMSId & vbNewLine & uMsg & vbNewLine
        Next
        rsSMSList.Clear()
        rsSMSList = Nothing
        Cursor.Current = Cursors.Default
        Return result


' The handler is reached only through On Error. The row whose id was read last is marked
' SMS_Status 2 and SMS_FLAG 2, which takes it out of the queue without a retry. If the error
' happens before the first row is read, uRsSMSId is still 0. The error text is appended after the
' log already built for earlier rows.
ErrorHandle:
        rsSMSList.Clear()
        rsSMSList = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & uRsSMSId & " ")
        result = result & "Error To Send SMS To Server ...... " & uRsSMSId & uRsMobileNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine
        Return result
    End Function
    ''' <summary>
    ''' Runs the same queue-draining loop as sendSmsFromListByKavenegar but authenticates with
    ''' SendSimpleByApikey, passing smsPassword as the API key; smsUserName is not sent. The success
    ''' threshold, status values and error handling match, so both methods leave tbl_Sms rows in the
    ''' same states.
    ''' </summary>
    Public Function sendSmsFromListByKavenegarByAPI(ByVal smsUserName As String, ByVal smsPassword As String, uNumber As String) As String
        Dim api As New com.kavenegar.api.v1
        On Error GoTo ErrorHandle

        Cursor.Current = Cursors.WaitCursor
        Dim rsSMSList As New DataTable
        Dim rsTmpList As New DataTable
        rsSMSList = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")

        If rsSMSList.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
        End If

        Dim uMsg As String = ""
        Dim uRsMobileNumber As String
        Dim uRsSMSId As Long = 0
        Dim uRowId As String = ""

        Dim result As String = ""
        Dim msg As String = ""
        For i As Long = 0 To rsSMSList.Rows.Count - 1
            uMsg = rsSMSList.Rows(i)("SMS_DESC").ToString.Trim
            uRsMobileNumber = rsSMSList.Rows(i)("SMS_Number").ToString.Trim
            uRsSMSId = Val(rsSMSList.Rows(i)("SMS_ID").ToString.Trim)
            Dim xs As Long() = api.SendSimpleByApikey(smsPassword, uNumber, uMsg, {uRsMobileNumber}, 0, 1, 0, "")
            If xs(0) > 1000 Then
                Dim Repo As Long = xs(0)
                xs(0) = 0
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG =  77 ,  SMS_SendDate = getdate() , sms_rowID = " & Repo & "   Where SMS_ID = " & uRsSMSId & " ")
            End If
            result = result & msg & vbNewLine & uRsMobileNumber & vbNewLine & uRsSMSId & vbNewLine & uMsg & vbNewLine
        Next
        rsSMSList.Clear()
        rsSMSList = Nothing
        Cursor.Current = Cursors.Default
        Return result

ErrorHandle:
        rsSMSList.Clear()
        rsSMSList = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & uRsSMSId & " ")
        result = result & "Error To Send SMS To Server ...... " & uRsSMSId & uRsMobileNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine
        Return result
    End Function

    ''' <summary>
    ''' Polls delivery status for rows the provider has accepted: SMS_Status 1, a positive sms_rowID
    ''' and SMS_FLAG still 77. Only the 20 newest such rows (highest SMS_ID) are checked per call,
    ''' in one batched request.
    ''' </summary>
    Public Function getStatusFromKaveNegar(ByVal smsUserName As String, ByVal smsPassword As String) As String
        Dim api As New com.kavenegar.api.v1
        On Error GoTo ErrorHandle
        Cursor.Current = Cursors.WaitCursor
        Dim result As String = ""

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim rsSMSList As New DataTable
        Dim rsTmpList As New DataTable
        ' A successful poll overwrites SMS_FLAG with the provider's status. After that, a row
        ' drops out of this query unless the returned status is itself 77.
        rsSMSList = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0  " & _
                                 " And SMS_FLAG =  77  Order By SMS_ID desc ; ")
        If rsSMSList.Rows.Count < 1 Then
            Return "هیچ آیتمی برای دریافت وضعیت پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
        End If

        ' The two arrays are index-aligned: RepoId(i) is the provider id and RsRowId(i) is the
        ' local SMS_ID of the same row. The status returned for RepoId(i) is therefore written
        ' back to RsRowId(i). With 3 rows, both arrays span 0..2 and three updates follow.
        Dim RepoId(rsSMSList.Rows.Count - 1) As Long
        Dim RsRowId(rsSMSList.Rows.Count - 1) As Integer
        For i As Integer = 0 To rsSMSList.Rows.Count - 1
            RepoId(i) = Val(rsSMSList.Rows(i)("sms_rowID").ToString.Trim)
            RsRowId(i) = Val(rsSMSList.Rows(i)("SMS_ID").ToString.Trim)
        Next
        Application.DoEvents()
        ' ss is read at every index of RepoId. The write-back therefore relies on the reply
        ' holding one status per id, in the order the ids were sent.
        Dim ss As Integer() = api.GetStatusByLoginInfo(smsUserName.Trim, smsPassword.Trim, RepoId, 0, "")
        For i As Integer = 0 To RepoId.Count - 1
            ' SMS_SendDate is refreshed here as well, so after a poll it holds the time of the
            ' last status fetch rather than the send time.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & ss(i) & " , SMS_SendDate = getdate() Where SMS_ID = " & RsRowId(i) & " ")
        Next
        rsSMSList.Clear()
        rsSMSList = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        ' Nothing in this method appends to result, so the success return is the fixed heading
        ' alone.
        Return "دریافت پیام کوتاه از سرور مرکزی" & result


' On error no row is changed; the handler only restores the cursor and returns the error
' description.
ErrorHandle:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function


    ''' <summary>
    ''' Pulls incoming messages for line uNumber through ReceiveByLoginInfo and records each one
    ''' with AddToSmsList. It then queues automatic replies chosen by the first character of the
    ''' text. Replies are only added through AddToSmsList here and are not sent by this method.
    ''' </summary>
    Public Function ReciveMsgFromKaveNegar(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional isResponseSerialDesc As String = "") As String
        Dim api As New com.kavenegar.api.v1
        On Error GoTo ErrorHandle
        Cursor.Current = Cursors.WaitCursor
        Dim result As String = ""
        Application.DoEvents()

        Dim getMsg As ApiReceive() = api.ReceiveByLoginInfo(smsUserName.Trim, smsPassword.Trim, uNumber, 0, 0, "")
        ' A null array means nothing was received. An empty array instead skips the loop and
        ' returns the heading with an empty log.
        If getMsg Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If
        Dim msg As String = ""
        For j As Integer = 0 To getMsg.Count - 1
            Dim uNumber1 As String = getMsg(j).sender
            Dim uDescription As String = getMsg(j).message
            ' The incoming text is recorded first, with 999 in two positions, 11 and the
            ' provider's messageid. Because this runs before any reply is built, the message stays
            ' recorded even if reply handling then raises an error.
            AddToSmsList(uNumber1, uDescription, 999, mdlMain.ClsPublic.FarsiCHDateLong(" "), 999, Date.Today.ToString, 11, "", getMsg(j).messageid, 0, 0, 0, 0, 0)
            ' getSerialFromSerialList runs in addition to the first-character dispatch below, not
            ' instead of it. One incoming message can therefore produce replies from both.
            If isRespnse Then
                getSerialFromSerialList(getMsg(j).message, getMsg(j).sender, isResponseSerialDesc)
            End If
            result = result & "متن پیام : " & getMsg(j).message & "  از شماره " & getMsg(j).sender & getMsg(j).date.ToString & vbCrLf
            msg = Mid(getMsg(j).message, 1, 1)

            ' Each branch is gated by the BC_Check of its own BaseConfig 148 entry and takes its
            ' reply template from BC_Desc of the same entry. ReplaceFiledByName fills the template
            ' from the named table or view. The entries used are: ? uses 4, 0 uses 6, # uses 5, $
            ' and G use 18, an empty message uses 8, and other text uses 14, then 5.
            Select Case msg
                Case "?"
                    If mdlMain.ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        ' The text after "?" is read with Val, so "?123" looks up RE_ID 123 and a
                        ' non-numeric tail becomes 0.
                        Dim FRono As String = Mid(getMsg(j).message, 2)
                        templates = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & CLng(Val(FRono)) & " ", templates, 7)
                        If templates.Length < 1 Then templates = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                             mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If


                Case "@"
                    ChangeReciptStatus(getMsg(j).sender.Trim(), getMsg(j).message.Trim(), mdlMain.ClsPublic.FarsiCHDateLong(" "), Date.Today)

                ' For "0", the whole trimmed text, leading 0 included, is matched as a city area
                ' code such as "021". The reply lists the matching customers that have CU_TYPE2 =
                ' 1.
                Case "0"
                    If mdlMain.ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim trpono As String = getMsg(j).message.Trim()
                        templates = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & trpono.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", templates, 30)
                        ' A result of one character or less counts as nothing found. Longer text
                        ' is queued in 180-character pieces, with the loop running from 0 to
                        ' (length-1)\180. So 400 characters give pieces 1-180, 181-360 and
                        ' 361-400, and exactly 180 characters give a single piece.
                        If templates.Length > 1 Then
                            Dim s As Integer = templates.Length
                            Dim templatesTmp As String = ""
                            For s1 As Integer = 0 To (s - 1) \ 180
                                templatesTmp = Mid(templates, s1 * 180 + 1, 180)
                                AddToSmsList(getMsg(j).sender, templatesTmp, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                             mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                            Next

                        Else

                            templates = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                            AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                             mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                        End If
                    End If
                Case "#"
                    If mdlMain.ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim serial As String = Mid(getMsg(j).message, 2)
                        templates = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serial.Replace("'", "''") & "' ", templates, 7)
                        If templates.Length < 1 Then templates = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case "$"
                    If mdlMain.ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim serial As String = Mid(getMsg(j).message, 2)
                        templates = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serial.Replace("'", "''") & "' ", templates, 7)
                        If templates.Length < 1 Then templates = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                ' "G"/"g" first tries a warranty extension. It applies to a serial that started
                ' less than six months ago, has no SE_EndDate2 and has CO_id 40. For that serial,
                ' the old end date is saved into SE_EndDate2, SE_EndDate is reset to start plus 18
                ' months through the two date functions, and SE_Time is set to 18. Filling
                ' SE_EndDate2 makes the query miss that serial afterwards, so a repeated "G" does
                ' not extend it again.
                Case "G", "g"


                    If mdlMain.ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim serial As String = Mid(getMsg(j).message, 2)

                        Dim tmpData As New DataTable
                        tmpData = clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   PR_Serial = N'" & serial.Replace("'", "''") & "' and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")
                        If tmpData.Rows.Count > 0 Then
                            If Val(tmpData.Rows(0)("CO_ID")) = 40 Then
                                Dim upSQL As String = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                                upSQL = upSQL & " WHERE se_id = " & Val(tmpData.Rows(0)("SE_ID")) & " ; "
                                clsDATA.ExecuteSQL(upSQL)

                                AddToSmsList(getMsg(j).sender, "از امروز شما دارای گارانتی 18 ماه می باشید ", 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                                mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                            End If
                        End If
                        tmpData.Clear()
                        tmpData = Nothing


                        ' Whether or not an extension happened, the entry 18 template reply is
                        ' also queued. A successful "G" therefore yields two messages.
                        templates = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serial.Replace("'", "''") & "' ", templates, 7)
                        If templates.Length < 1 Then templates = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                ' "*" matches here and produces no reply, which keeps such texts out of the serial
                ' lookups in Case Else.
                Case "*"
                ' An empty message gets the entry 8 template as is, with no lookup.
                Case ""
                    If mdlMain.ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim FRono As String = (getMsg(j).message).Trim()
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case Else
                    ' isCheck7Len lets only one serial lookup reply. If entry 14 is enabled and
                    ' the text length equals its BC_Code, the text is looked up as PR_Serial2;
                    ' only otherwise is the entry 5 PR_Serial lookup tried. Example: with BC_Code
                    ' 7, "ABC1234" uses PR_Serial2 and "ABC12" falls through to PR_Serial.
                    Dim isCheck7Len As Boolean = False
                    If CBool(mdlMain.ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check)) AndAlso _
                            getMsg(j).message.Length = CInt(mdlMain.ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim serial As String = (getMsg(j).message).Trim()
                        templates = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & serial.Replace("'", "''") & "' ", templates, 7)
                        If templates.Length < 1 Then templates = "شماره سریال  شما معتبر نمی باشد"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                        isCheck7Len = True
                    End If
                    If CBool(mdlMain.ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) And isCheck7Len = False Then
                        Dim templates As String = CStr(mdlMain.ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim serial As String = (getMsg(j).message).Trim()
                        templates = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serial.Replace("'", "''") & "' ", templates, 7)
                        If templates.Length < 1 Then templates = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        AddToSmsList(getMsg(j).sender, templates, 0, mdlMain.ClsPublic.FarsiCHDateLong(" "),
                         mdlMain.PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
            End Select
        Next
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbNewLine & result & vbNewLine


' Rows and replies already added for earlier messages stay in place. The log built so far is
' dropped, and only the error description is returned.
ErrorHandle:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbNewLine & Err.Description & vbNewLine
    End Function


End Class
