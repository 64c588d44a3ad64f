Imports System.Web.Services.Protocols
Imports SMS_SERVICE.GreenLandIncoming
Imports System.Web

Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Pulls new messages for uNumber from the GreenLand incoming service and stores each one as
    ''' status 11 with 999 as customer and user code. It can also answer from the serial list, and
    ''' it logs each message. It then answers by the body's first character using templates from
    ''' config group 148. Replies are queued with status 0 under PUBUser.User_CustomerID, and
    ''' nothing here sends them. Any failure returns only the error text and drops the log built so
    ''' far.
    ''' </summary>
    Public Function ReciveGreenLand(ByVal smsUserName As String, ByVal smsPassword As String, uNumber As String, UserCode As Long, Optional isRespnse As Boolean = False, Optional isResponseSerialDesc As String = "") As String

        Dim smsBusiness As New GreenLandIncoming.IncomingMessages()
        Dim oResult As Integer
        Dim sFinalResult As String
        Dim oResultSend As GreenLandIncoming.Message()
        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor

        sFinalResult = ""
        Application.DoEvents()

        oResultSend = smsBusiness.GetNewMessagesList(smsUserName.Trim, smsPassword.Trim(), uNumber)
        ' Nothing from the service means no messages; an empty array skips the loop and returns
        ' only the header line.
        If oResultSend Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If

        For i = 0 To oResultSend.Count - 1
            Dim uSenderID = oResultSend(i).Sender
            Dim uSmsSent As String = oResultSend(i).Body
            oResult = 999


            ' The date is passed as a string, and 999 fills both code arguments, while the real
            ' sender is kept.
            Call AddToSmsList(uSenderID, uSmsSent, 999, ClsPublic.FarsiCHDateLong(" "), 999, Date.Today.ToString(), 11)

            If isRespnse Then
                getSerialFromSerialList(oResultSend(i).Body, oResultSend(i).Sender, isResponseSerialDesc)
            End If
            ' SendDate is appended straight after the sender, with no separator.
            sFinalResult += "متن پیام : " + oResultSend(i).Body + "  از شماره " + oResultSend(i).Sender + oResultSend(i).SendDate.ToString() + vbCrLf

            Select Case Mid(oResultSend(i).Body, 1, 1)
                Case "?"
                    ' The value of the two-argument FillBaseConfig call serves as row 4's on/off
                    ' switch.
                    If ClsPublic.FillBaseConfig(148, 4) Then
                        Dim _Replace As String = CStr(ClsPublic.FillBaseConfig(148, 4, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = Mid(oResultSend(i).Body, 2)
                        ' "?125" looks up RE_ID = 125, and Val gives 0 for a non-numeric tail.
                        _Replace = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & CLng(Val(_b)) & " ",
                                                       _Replace, 7)
                        If _Replace.Length < 1 Then
                            _Replace = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        End If
                        Call AddToSmsList(oResultSend(i).Sender, _Replace, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)

                    End If
                Case "@"
                    Call ChangeReciptStatus(oResultSend(i).Sender.Trim(), oResultSend(i).Body.Trim(), ClsPublic.FarsiCHDateLong(" "), Date.Today)
                Case "0"
                    If ClsPublic.FillBaseConfig(148, 6) Then
                        Dim _Shahr As String = CStr(ClsPublic.FillBaseConfig(148, 6, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = oResultSend(i).Body.Trim()
                        ' The trimmed body, leading 0 included, is the area code; customers with
                        ' CU_TYPE2 = 1 in those cities fill the template, up to 30 rows.
                        _Shahr = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & _b.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ",
                                                       _Shahr, 30)
                        ' A result of one character or less counts as not found.
                        If _Shahr.Length > 1 Then
                            Dim _Count As Integer
                            Dim _LenMsg = _Shahr.Length
                            Dim _Tmp = ""
                            Dim j As Integer
                            ' This is the number of 180-character parts minus one: 400 characters
                            ' give (400-1)\180 = 2, so three messages cover 1-180, 181-360 and
                            ' 361-400.
                            _Count = (_LenMsg - 1) \ 180
                            For j = 0 To _Count Step 1
                                _Tmp = Mid(_Shahr, j * 180 + 1, 180)
                                Call AddToSmsList(oResultSend(i).Sender, _Tmp, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)
                            Next

                        Else
                            _Shahr = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                            Call AddToSmsList(oResultSend(i).Sender, _Shahr, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)

                        End If

                    End If
                Case "#"  'serial 
                    If ClsPublic.FillBaseConfig(148, 5) Then
                        ' # and $ differ only in the template row, 5 here and 18 below; both match
                        ' PR_Serial with the text after the first character.
                        Dim _Serial As String = CStr(ClsPublic.FillBaseConfig(148, 5, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = Mid(oResultSend(i).Body, 2)
                        _Serial = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & _b.Replace("'", "''") & "' ",
                                                       _Serial, 7)
                        If _Serial.Length < 1 Then
                            _Serial = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        Call AddToSmsList(oResultSend(i).Sender, _Serial, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)
                    End If

                Case "$"
                    If ClsPublic.FillBaseConfig(148, 18) Then
                        Dim _Serial As String = CStr(ClsPublic.FillBaseConfig(148, 18, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = Mid(oResultSend(i).Body, 2)
                        _Serial = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & _b.Replace("'", "''") & "' ",
                                                       _Serial, 7)
                        If _Serial.Length < 1 Then
                            _Serial = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        Call AddToSmsList(oResultSend(i).Sender, _Serial, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)
                    End If
                ' A message starting with * is stored and logged but gets no reply.
                Case "*"

                Case ""
                    If ClsPublic.FillBaseConfig(148, 8) Then
                        ' Only an empty body reaches this case, so _b is empty and the vw_Result
                        ' lookup uses RE_MID = N''; the template result is queued as it is, with
                        ' no not-found text.
                        Dim _Serial As String = CStr(ClsPublic.FillBaseConfig(148, 8, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = oResultSend(i).Body.Trim()
                        _Serial = ReplaceFiledByName("vw_Result", " RE_MID = N'" & _b.Replace("'", "''") & "' ",
                                                       _Serial, 7)

                        Call AddToSmsList(oResultSend(i).Sender, _Serial, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)
                    End If
                Case Else

                    ' Set once the PR_Serial2 reply is queued, so the PR_Serial fallback below
                    ' does not answer the same message a second time.
                    Dim _IsSerialFlagOK As Boolean = False
                    If ClsPublic.FillBaseConfig(148, 14) Then
                        ' The untrimmed body's length must equal row 14's BC_Code; for example,
                        ' with 12 there, a 12-character body is looked up by PR_Serial2.
                        If oResultSend(i).Body.Length = CInt(ClsPublic.FillBaseConfig(148, 14, , clsPublics.baseConfigEnum.BC_Code)) Then

                            Dim _Serial As String = CStr(ClsPublic.FillBaseConfig(148, 14, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim _b = oResultSend(i).Body.Trim()
                            _Serial = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & _b.Replace("'", "''") & "' ",
                                                           _Serial, 7)
                            If _Serial.Length < 1 Then
                                _Serial = "شماره سریال  شما معتبر نمی باشد"
                            End If

                            Call AddToSmsList(oResultSend(i).Sender, _Serial, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)
                            _IsSerialFlagOK = True
                        End If
                    End If

                    If CBool(ClsPublic.FillBaseConfig(148, 5)) And _IsSerialFlagOK = False Then
                        Dim _Serial As String = CStr(ClsPublic.FillBaseConfig(148, 5, , clsPublics.baseConfigEnum.BC_Desc)).Trim()
                        Dim _b = oResultSend(i).Body.Trim()
                        _Serial = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & _b.Replace("'", "''") & "' ",
                                                       _Serial, 7)
                        If _Serial.Length < 1 Then
                            _Serial = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If

                        Call AddToSmsList(oResultSend(i).Sender, _Serial, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0)

                    End If

            End Select

        Next

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & sFinalResult & vbCrLf
' Reached on any error; no row is updated, and messages already stored stay stored.
ErrorHandler:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Fetches incoming messages through the Magfa client and stores each trimmed sender and body
    ''' as status 11 with 999 as both codes. It can also answer from the serial list and returns a
    ''' numbered log. There is no first-character dispatch here.
    ''' </summary>
    Public Function ReciveMsgFrom3000Magfa(ByVal smsUserName As String, ByVal smsPassword As String, ByVal mDomin As String, ByVal uNumber As Integer, ByVal UserCode As Long, Optional isRespnse As Boolean = False, Optional isResponseSerialDesc As String = "") As String
        Dim sms As clsMagfaWebserviceClient = New clsMagfaWebserviceClient(smsUserName, smsPassword, mDomin)
        Dim oResult As String
        Dim sFinalResult As String
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        oResult = 1
        sFinalResult = ""
        Application.DoEvents()

        ' getAllMessages is called with 2 as its argument, and every entry it returns is stored.
        Dim resp As SMS_SERVICE.com.magfa.sms.CustomerReturnIncomingFormat() = sms.getAllMessages(2)
        Dim m As Integer
        For m = 0 To resp.Length - 1
            Call AddToSmsList(resp(m).senderNumber.Trim(), resp(m).body.Trim(), 999, ClsPublic.FarsiCHDateLong(" "), 999, Date.Today.ToString(), 11)
            If (isRespnse = True) Then
                getSerialFromSerialList(resp(m).body.Trim(), resp(m).senderNumber.Trim(), isResponseSerialDesc)
            End If

            ' Each log entry holds the time, then #1:, #2: and so on, then the untrimmed body,
            ' each on its own line.
            sFinalResult += getCurrentTimeString() + vbCrLf + "#" + (m + 1).ToString + ":" + vbCrLf + resp(m).body.ToString() + vbCrLf

        Next

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "دریافت پیام کوتاه از سرور مرکزی" + sFinalResult
ErrorHandler:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf


    End Function


    ''' <summary>
    ''' Polls the parsasms v2 service for the 20 newest sent rows with a positive sms_rowID and flag
    ''' 30, 32, 46 or 77. The returned status is stored as status + 30 in SMS_FLAG. Statuses 0, 2
    ''' and 16 give 30, 32 and 46 and keep the row in the next poll, and any other status takes it
    ''' out. Returns an empty string when no row matches.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom3000(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String

        Dim smsBusiness As New com.parsasms.v2()
        Dim oResult As Integer
        Dim sFinalResult As String
        Dim _smsID As Long
        Dim _smsRowID As Long
        Dim _smsFlag As Long
        Dim _smsResult As String

        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor
        _smsID = 0
        _smsFlag = -2
        sFinalResult = ""
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim _qry As String
        Dim _dt As New DataTable()
        Dim _dts As New DataTable()
        _qry = "Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0  " &
            " And SMS_FLAG in(30,32,46, 77) " &
            " Order By SMS_ID desc ; "

        _dt = GetDataTable(_qry)
        If _dt.Rows.Count < 1 Then
            Return ""
        End If

        Dim _ResultDescription As String = ""

        For i = 0 To _dt.Rows().Count - 1
            _smsRowID = Val(_dt.Rows(i)("sms_rowID").ToString.Trim)
            _smsID = Val(_dt.Rows(i)("SMS_ID").ToString.Trim)

            Dim resResult As Integer()
            Dim request = New Long() {_smsRowID}
            ' Resume Next covers only the service call: a failure there is logged with the row's
            ' SMS_ID and sms_rowID, the row is skipped unchanged, and then the handler is
            ' restored.
            On Error Resume Next
            resResult = smsBusiness.GetMessageStatus(smsUserName.Trim(), smsPassword, request)
            If Err.Number <> 0 Then
                _ResultDescription &= Err.Description & " " & _smsID & " " & _smsRowID & vbCrLf
                Err.Clear()
                On Error GoTo ErrorHandler
                Continue For
            End If
            On Error GoTo ErrorHandler
            Application.DoEvents()
            ' Waits half a second after each answered query before moving to the next row.
            System.Threading.Thread.Sleep(500)


            ' Only the first status in the reply is used, matching the single id sent.
            _ResultDescription &= SMS3000Result(resResult(0) + 30) & " " & _smsID & " " & _smsRowID & vbCrLf
            Dim str As String
            str = "Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & resResult(0) + 30 & " , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " "
            ExecuteSQL(str)

        Next

        _dt.Clear()
        _dt = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Cursor.Current = Cursors.Default

        Return _ResultDescription

ErrorHandler:

        Cursor.Current = Cursors.Default
        ' On any other error, the row named by _smsID is set to flag 2, status 2.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function


    ''' <summary>
    ''' Asks the tsms service for delivery codes of the 20 newest flag 77 rows. Code 0 leaves a row
    ''' at flag 77, so it is asked again. Any other code is written into SMS_FLAG and takes the row
    ''' out of the next selection. Service failures are logged per row and skipped. Other errors
    ''' mark the current row flag 2, status 2 and end the loop.
    ''' </summary>
    Public Function ReciveMsgDeliveryFromToba(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String

        Dim smsBusiness As New ir.tsms.www.tsmsSoapService()
        Dim oResult As Integer
        Dim sFinalResult As String
        Dim _smsID As Long
        Dim _smsRowID As Integer
        Dim _smsFlag As Long
        Dim _smsResult As String

        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor
        _smsID = 0
        _smsFlag = -2
        sFinalResult = ""
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim _qry As String
        Dim _dt As New DataTable()
        Dim _dts As New DataTable()
        _qry = "Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0  " &
            " And SMS_FLAG =  77 " &
            " Order By SMS_ID desc ; "

        _dt = GetDataTable(_qry)
        If _dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        Dim _ResultDescription As String = ""

        For i = 0 To _dt.Rows().Count - 1
            _smsRowID = Val(_dt.Rows(i)("sms_rowID").ToString.Trim)
            _smsID = Val(_dt.Rows(i)("SMS_ID").ToString.Trim)
            Dim oResultCode As Integer()
            oResultCode = New Integer() {}
            On Error Resume Next
            oResultCode = smsBusiness.GetDeliverySms(smsUserName.Trim(), smsPassword, New Integer() {_smsRowID})
            If Err.Number <> 0 Then
                _ResultDescription &= Err.Description & " " & _smsID & " " & _smsRowID & vbCrLf
                Err.Clear()
                On Error GoTo ErrorHandler
                Continue For
            End If
            On Error GoTo ErrorHandler
            Application.DoEvents()
            ' Pauses for one second between queries.
            System.Threading.Thread.Sleep(1000)


            ' SMTobaResult turns the code into text; SaveResultInBaseToba stores texts from the
            ' same function for codes -50 to 0.
            _ResultDescription &= SMTobaResult(oResultCode(0)) & " " & _smsID & " " & _smsRowID & vbCrLf

            If oResultCode(0) <> 0 Then
                Dim str As String
                str = "Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & oResultCode(0) & " , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " "
                ExecuteSQL(str)
            End If
        Next

        _dt.Clear()
        _dt = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Cursor.Current = Cursors.Default

        Return _ResultDescription

ErrorHandler:

        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Queries the Magfa client for each flag 77 row, keyed by the local SMS_ID, and writes
    ''' whatever comes back into SMS_FLAG; unless that value is 77, the row leaves the next
    ''' selection after one query.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom3000Magfa(ByVal smsUserName As String, ByVal smsPassword As String, ByVal mDomain As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String

        Dim smsBusiness As clsMagfaWebserviceClient = New clsMagfaWebserviceClient(smsUserName, smsPassword, mDomain)
        Dim oResult As Integer
        Dim sFinalResult As String
        Dim _smsID As Long
        Dim _smsRowID As String
        Dim _smsFlag As Long
        Dim _smsResult As String

        On Error GoTo ErrorHandler

        Cursor.Current = Cursors.WaitCursor
        _smsID = 0
        _smsFlag = 0
        sFinalResult = ""
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim _qry As String
        Dim _dt As New DataTable()
        Dim _dts As New DataTable()
        _qry = "Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0  " &
            " And SMS_FLAG =  77 " &
            " Order By SMS_ID desc ; "

        _dt = GetDataTable(_qry)
        If _dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" + ClsPublic.FarsiCHTime(" ")
        End If
        Dim _ResultDescription As String = ""
        Dim oResultCode As Integer
        oResultCode = 0
        For i = 0 To _dt.Rows().Count - 1
            _smsRowID = _dt.Rows(i)("sms_rowID").ToString.Trim
            _smsID = Val(_dt.Rows(i)("SMS_ID").ToString.Trim)
            On Error Resume Next
            oResultCode = smsBusiness.getMessageId(_smsID)
            If Err.Number <> 0 Then
                _ResultDescription += getCurrentTimeString() + Err.Description + vbCrLf
                Err.Clear()
                On Error GoTo ErrorHandler
                Continue For
            End If
            On Error GoTo ErrorHandler
            Application.DoEvents()
            System.Threading.Thread.Sleep(1000)

            ' A value above 1000 is logged as it is, with no line break after it; anything else is
            ' logged as an error code with the client's description. Either way the value becomes
            ' SMS_FLAG below.
            If oResultCode > 1000 Then
                _ResultDescription += getCurrentTimeString() + oResultCode.ToString
            Else
                _ResultDescription += getCurrentTimeString() + "Error Occurred, code: " + oResultCode.ToString + vbCrLf + smsBusiness.getDescriptionForErrorCode(oResultCode)
            End If

            Dim str As String
            str = "Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & oResultCode & " , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " "
            ExecuteSQL(str)

        Next

        _dt.Clear()
        _dt = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Cursor.Current = Cursors.Default

        Return _ResultDescription

ErrorHandler:

        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & _smsID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Rebuilds config group 235 as a code-to-text list: the group is emptied, codes 0 to 100 are
    ''' inserted with their SMS3000Result texts, and codes with empty text are removed again. Every
    ''' Save routine here first clears the same group, so only the last one run is kept.
    ''' </summary>
    Public Sub Save3000ResultInBase()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = 0 To 100

            ' Each text goes inside an N'...' literal, so it is stored as Unicode.
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SMS3000Result(i) & "'  ) ;  ")

        Next

        ' Removes codes that the lookup has no text for, so the group lists only known codes.
        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

    ''' <summary>
    ''' Performs the same rebuild with codes -3 to 20 and GetFarsiDeliveryStatus texts.
    ''' </summary>
    Public Sub Save3000ResultInBaseAhra()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = -3 To 20

            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & GetFarsiDeliveryStatus(i) & "'  ) ;  ")

        Next

        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

    ''' <summary>
    ''' Performs the same rebuild with codes -3 to 20 and SMSMelliResult texts.
    ''' </summary>
    Public Sub Save3000ResultInBaseMelli()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = -3 To 20

            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SMSMelliResult(i) & "'  ) ;  ")

        Next

        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

    ''' <summary>
    ''' Uses codes 50 to 80 with SMSParapayamakResult texts, trimmed and cut to 100 characters.
    ''' </summary>
    Public Sub SaveResultInBasePara()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = 50 To 80
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & Mid(SMSParapayamakResult(i).Trim(), 1, 100) & "'  ) ;  ")
        Next

        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

    ''' <summary>
    ''' Uses codes -50 to 0 with SMTobaResult texts, trimmed and cut to 100 characters, the same
    ''' texts ReciveMsgDeliveryFromToba writes to its log.
    ''' </summary>
    Public Sub SaveResultInBaseToba()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = -50 To 0
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & Mid(SMTobaResult(i).Trim(), 1, 100) & "'  ) ;  ")
        Next

        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

    ''' <summary>
    ''' Uses codes 0 to 15 with SMS1000Result texts; entries with empty text are not removed
    ''' afterwards.
    ''' </summary>
    Public Sub Save1000ResultInBase()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = 0 To 15
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SMS1000Result(i) & "'  ) ;  ")
        Next

    End Sub

    ''' <summary>
    ''' Uses codes 0 to 15 with SMS1000ResultIranPayamak texts, and entries with empty text are also
    ''' kept.
    ''' </summary>
    Public Sub Save1000ResultInBaseIranPayamak()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = 0 To 15
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SMS1000ResultIranPayamak(i) & "'  ) ;  ")
        Next

    End Sub

    ''' <summary>
    ''' Uses codes 0 to 50 with smsAdpResult texts, trimmed and cut to 100 characters.
    ''' </summary>
    Public Sub SaveResultInBaseADP()

        Call mdlMain.clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")

        For i = 0 To 50
            Call mdlMain.clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & Mid(smsAdpResult(i).Trim(), 1, 100) & "'  ) ;  ")
        Next

        Call mdlMain.clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")

    End Sub

End Class
