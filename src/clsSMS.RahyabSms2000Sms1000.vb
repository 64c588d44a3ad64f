Imports System.Net.Mail
Imports SMS_SERVICE.ir.smsonline
Imports SMS_SERVICE.ir.rahyabbulk
Imports SMS_SERVICE.com.adpdigital.ws
Imports SMS_SERVICE.com.tara.ws
Imports gsmComm.GsmCommMain
Imports gsmComm.PduConverter
Imports gsmComm.PduConverter.DataCodingScheme
Imports System.Text
Imports System.Data.SqlClient
Imports ADODB
Imports System.Xml
Imports Libs.Functions
Imports Libs.Models
Imports System.Threading

Partial Public Class clsSMS
    Inherits clsDataAccess


    ''' <summary>
    ''' Receives messages from the account service, starting after the highest stored received row
    ''' ID, and handles each one as ReciveMsgPayamSMS does. Each message is stored, optionally
    ''' passed to getSerialFromSerialList, then answered by its first character using templates from
    ''' config group 148. Here the stored row ID is counted locally instead of coming from the
    ''' provider, and there is no check for a missing body.
    ''' </summary>
    Public Function ReciveMsgFromRahyabAccount(smsUserName As String, smsPassword As String, uNumber As String, UserCode As Long,
                                               Optional isRespnse As Boolean = False, Optional isResponseSerialDesc As String = "") As String
        Dim _Send As New ir.smsonline.Send
        Dim _Sms() As ir.smsonline.MessagesBL
        Dim MaxRecord As Long = 0
        Dim smsInfo As String
        ' Any error jumps to L17, which returns only the error text; rows stored before the
        ' failure remain.
        On Error GoTo L17

        Cursor.Current = Cursors.WaitCursor
        ' MaxRecord is passed to the service unchanged, and the stored IDs are numbered from
        ' MaxRecord + 1.
        MaxRecord = mdlMain.ClsGenrals.FindMaxRecord("tbl_sms", "SMS_ROWID", " SMS_STATUS = 11  ")
        smsInfo = ""
        Application.DoEvents()
        _Sms = _Send.getMessages(smsUserName.Trim(), smsPassword, 1, uNumber, MaxRecord, 20)
        If _Sms Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If
        Dim objPub As New clsPublics
        For Index = 0 To CType(_Sms, Array).Length - 1
            Dim senderNumber = _Sms(Index).Sender
            Dim smsText = _Sms(Index).Body
            Dim smsTypeINComm As Long = 999
            Dim smsSendDate As String = objPub.FarsiCHDateLong(" ")
            Dim smsUserCode As Long = 999
            Dim smsSendTime As Date = Today
            ' Row IDs continue from MaxRecord. With MaxRecord 500 and three messages they become
            ' 501, 502 and 503, and the next call passes 503.
            AddToSmsList(senderNumber, smsText, smsTypeINComm, smsSendDate, smsUserCode, smsSendTime.ToString, 11, "", MaxRecord + Index + 1, 0, 0, 0, 0, 0)

            If (isRespnse = True) Then
                Me.getSerialFromSerialList(_Sms(Index).Body, _Sms(Index).Sender, isResponseSerialDesc)
            End If

            smsInfo = smsInfo & "متن پیام : " & _Sms(Index).Body & "  از شماره " & _Sms(Index).Sender _
                       & _Sms(Index).SendDate & vbNewLine
            Select Case Mid(_Sms(Index).Body, 1, 1)

                Case "?" 'part of message question
                    If (objPub.FillBaseConfig(148, 4,
                                          0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim italString As String = objPub.FillBaseConfig(148, 4,
                                                                0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        ' Val keeps leading digits only: "?42" gives RE_ID 42, and a non-numeric
                        ' rest gives 0.
                        Dim itemCode As String = Mid(_Sms(Index).Body, 2)
                        italString = Me.ReplaceFiledByName("vw_rptReserv",
                                                   " RE_ID = " & Val(itemCode) & " ",
                                                   italString,
                                                   7)
                        If (italString.Length < 1) Then
                            italString = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        End If
                        AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case "@" 'part of answer reserv
                    ChangeReciptStatus(_Sms(Index).Sender.Trim(), _Sms(Index).Body.Trim, objPub.FarsiCHDateLong(" "), Today)

                Case "0" 'part of search total city
                    If (objPub.FillBaseConfig(148, 6,
                                         0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim italString As String = objPub.FillBaseConfig(148, 6,
                                                                0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        ' The whole trimmed body, leading 0 included, is the area code matched in
                        ' tbl_City.
                        Dim itemCode As String = _Sms(Index).Body.Trim()
                        italString = Me.ReplaceFiledByName("tbl_Customer",
                                                   " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & itemCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ",
                                                   italString,
                                                   30)
                        If (italString.Length > 1) Then
                            Dim MaxLen As Integer = italString.Length
                            Dim MaxSMSLine As Integer
                            Dim StrShowSms As String = ""
                            ' Counts the extra 180-character chunks. A 181-character list gives
                            ' 180 \ 180 = 1, so two replies go out, of 180 and 1 characters.
                            MaxSMSLine = (MaxLen - 1) \ 180
                            For i = 0 To MaxSMSLine
                                StrShowSms = Mid(italString, (i * 180) + 1, 180)
                                AddToSmsList(_Sms(Index).Sender, StrShowSms,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                            Next
                        Else
                            italString = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"
                            AddToSmsList(_Sms(Index).Sender, italString,
                                             0,
                                             objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                             Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    End If

                Case "#"    'part of answer reserv 
                    If (objPub.FillBaseConfig(148, 5,
                                         0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim italString As String = objPub.FillBaseConfig(148, 5,
                                                                0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        ' Mid from position 2 drops only the '#'; any spaces after it stay part of
                        ' the serial.
                        Dim itemSerial As String = Mid(_Sms(Index).Body, 2)
                        italString = Me.ReplaceFiledByName("vw_SerialList",
                                                   " PR_Serial = N'" & itemSerial.Replace("'", "''") & "' ",
                                                   italString,
                                                   7)
                        If (italString.Length < 1) Then
                            italString = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                Case "$"    'part of notify serial body
                    ' Entry 18 enables both this case and 'G' below, so they are switched on and
                    ' off together.
                    If (objPub.FillBaseConfig(148, 18,
                                        0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim italString As String = objPub.FillBaseConfig(148, 18,
                                                               0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        Dim itemSerial As String = Mid(_Sms(Index).Body, 2)
                        italString = Me.ReplaceFiledByName("vw_SerialList",
                                                           " PR_Serial = N'" & itemSerial.Replace("'", "''") & "' ",
                                                           italString,
                                                           7)
                        If (italString.Length < 1) Then
                            italString = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                Case "G", "g"    ' notify serial to send warranty message 
                    Dim ItemSn As String
                    Dim result As String
                    Dim italString As String
                    If (objPub.FillBaseConfig(148, 18,
                                         0, clsPublics.baseConfigEnum.BC_Check)) Then

                        italString = objPub.FillBaseConfig(148, 18,
                                                          0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()

                        ItemSn = Mid(_Sms(Index).Body, 2)
                        Dim DtSn As New DataTable()
                        ' Matches only serials started less than 6 months ago, not yet extended
                        ' (SE_EndDate2 empty or null), with CO_id 40.
                        DtSn = mdlMain.clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   PR_Serial = N'" & ItemSn.Replace("'", "''") & "' and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")

                        If DtSn.Rows.Count > 0 Then
                            If Val(DtSn.Rows(0)("CO_ID")) = 40 Then
                                ' Saves the current end date in SE_EndDate2 and sets the end 18
                                ' months after the start. Afterwards the row no longer matches the
                                ' query above, so a repeated G does not extend it again.
                                result = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                                result = result & " WHERE se_id = " & Val(DtSn.Rows(0)("SE_ID")) & " ; "
                                mdlMain.clsDATA.ExecuteSQL(result)
                                AddToSmsList(_Sms(Index).Sender, "از امروز شما دارای گارانتی 18 ماه می باشید ",
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)

                            End If
                        End If
                        DtSn.Clear()
                        DtSn = Nothing
                        ' The serial template reply follows in every case, so an extended serial
                        ' gets two replies.
                        italString = Me.ReplaceFiledByName("vw_SerialList",
                                                   " PR_Serial = N'" & ItemSn.Replace("'", "''") & "' ",
                                                   italString,
                                                   7)
                        If (italString.Length < 1) Then
                            italString = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' Messages starting with '*' are stored but not answered.
                Case "*"

                ' An empty body gives an empty first character; the configured reply is sent
                ' without any lookup.
                Case "" 'empty number  part of answer reserv
                    If (objPub.FillBaseConfig(148, 8,
                                         0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim italString As String = objPub.FillBaseConfig(148, 8,
                                                                0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        Dim itemCode As String = _Sms(Index).Body.Trim()

                        AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                Case Else

                    Dim FlagSerialSend As Boolean = False
                    If (objPub.FillBaseConfig(148, 14,
                          0, clsPublics.baseConfigEnum.BC_Check)) Then
                        ' Compares the untrimmed body length with entry 14's BC_Code. For example,
                        ' with a BC_Code of 12, a 12-character body is searched by PR_Serial2.
                        If _Sms(Index).Body.Length = CInt(objPub.FillBaseConfig(148, 14,
                                                              0, clsPublics.baseConfigEnum.BC_Code)) Then
                            Dim searchString As String = objPub.FillBaseConfig(148, 14,
                                                             0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                            Dim itemCode As String = _Sms(Index).Body.Trim()
                            searchString = Me.ReplaceFiledByName("vw_SerialList",
                                                   " PR_Serial2 = N'" & itemCode.Replace("'", "''") & "' ",
                                                   searchString,
                                                   7)
                            If (searchString.Length > 1) Then
                                AddToSmsList(_Sms(Index).Sender, searchString,
                                                0,
                                                objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                Today, 0, "", 0, 0, 0, 0, 0, 0)
                            End If
                            ' This is set even when no PR_Serial2 row matched, which skips the
                            ' PR_Serial fallback below.
                            FlagSerialSend = True
                        End If
                    End If
                    ' The fallback replies only when the filled template is longer than one
                    ' character; otherwise the sender gets nothing.
                    If CBool(objPub.FillBaseConfig(148, 5,
                        0, clsPublics.baseConfigEnum.BC_Check)) And (FlagSerialSend = False) Then

                        Dim italString As String = objPub.FillBaseConfig(148, 5,
                                                                0, clsPublics.baseConfigEnum.BC_Desc).ToString.Trim()
                        Dim itemSerial As String = _Sms(Index).Body.Trim()
                        italString = Me.ReplaceFiledByName("vw_SerialList",
                                                   " PR_Serial = N'" & itemSerial.Replace("'", "''") & "' ",
                                                   italString,
                                                   7)
                        If (italString.Length > 1) Then
                            AddToSmsList(_Sms(Index).Sender, italString,
                                                 0,
                                                 objPub.FarsiCHDateLong(" "), PUBUser.User_CustomerID,
                                                 Today, 0, "", 0, 0, 0, 0, 0, 0)
                        End If
                    End If

            End Select
        Next
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & ChrW(13) & ChrW(10) & smsInfo & ChrW(13) & ChrW(10)
' Reached only through On Error; the normal path returns above.
L17:

        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & ChrW(13) & ChrW(10) & Err().Description &
                    ChrW(13) & ChrW(10)
    End Function

    ''' <summary>
    ''' دریافت پیام از کلید سرور
    ''' </summary>
    Public Function ReciveMsgFromRahyabBulk(smsUserName As String, smsPassword As String, uNumber As String,
                                             UserCode As Long, Optional isRespnse As Boolean = False,
                                             Optional isResponseSerialDesc As String = "") As String
        ' Reads incoming messages from the bulk service as one XML string and only reports them:
        ' no rows are stored and no replies are queued. If the response holds an smsBatch element,
        ' it is parsed and its message fields are appended to the returned text. Any error jumps
        ' to L0 and returns the error text.
        Dim _Send As New ir.rahyabbulk.sms

        On Error GoTo L0
        Dim _Sms As String
        Cursor.Current = Cursors.WaitCursor
        Dim smsInfo As String = ""
        Application.DoEvents()
        _Sms = _Send.doReceiveSMS(smsUserName.Trim(), smsPassword, 1)
        If _Sms Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If
        Dim objPub As New clsPublics
        Dim xmlResponse As String = _Sms

        ' Responses without <smsBatch> skip parsing, so the result is just the header.
        If xmlResponse.IndexOf("<smsBatch>") >= 0 Then
            Dim xmlDoc As New XmlDocument()
            xmlDoc.LoadXml(xmlResponse)
            Dim rowIDList As XmlNodeList = xmlDoc.DocumentElement.SelectNodes("/smsBatch/sms/rowID")
            Dim maxrowID As Long = 0
            ' Long.Parse throws on a non-numeric rowID, which sends control to L0.
            For Each RowID As XmlNode In rowIDList
                maxrowID = (If(Long.Parse(RowID.InnerText) > maxrowID, Long.Parse(RowID.InnerText), maxrowID))
            Next

            Dim ds = New DataSet()
            ' ReadXml infers tables from the batch element. The first table is then printed row by
            ' row from column 1 onward, each field as column name then value, with no separator
            ' between fields or rows.
            ds.ReadXml(New XmlNodeReader(xmlDoc.DocumentElement))
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                For j As Integer = 1 To ds.Tables(0).Columns.Count - 1
                    smsInfo &= ds.Tables(0).Columns(j).ColumnName & "    " & ds.Tables(0).Rows(i)(j)
                Next
            Next

        End If

        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & ChrW(13) & ChrW(10) & smsInfo & ChrW(13) & ChrW(10)
L0:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & ChrW(13) & ChrW(10) & Err().Description &
                    ChrW(13) & ChrW(10)
    End Function
    ''' <summary>
    ''' Polls delivery for up to 20 accepted rows (status 1, flag 77, positive sms_rowID), newest
    ''' first, with one service call and a one-second pause per row. A non-empty response without
    ''' "Error" is a ';'-separated list of numeric statuses, and the last one parsed becomes the
    ''' row's SMS_FLAG. The method returns that last status number as text.
    ''' </summary>
    Public Function ReciveMsgDeliveryFromRahyabBulk(ByVal smsUserName As String, ByVal smsPassword As String,
                                                    ByVal uNumber As Integer,
                                ByVal UserCode As Long) As String
        Dim _Send As New ir.rahyabbulk.sms

        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor
        Dim strListId As String
        Dim smsRowId As Long
        Dim ResultSend As Long = 0
        Dim smsInfo As String = ""
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim dtOne As New DataTable

        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")

        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim ItemCode As Long = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            smsRowId = Val(dt.Rows(i)("sms_rowID").ToString.Trim)
            ItemCode = Val(dt.Rows(i)("SMS_ID").ToString.Trim)

            ' Only the service call runs under Resume Next. Its errors are logged with the row IDs
            ' and the row is skipped, leaving it at flag 77 for the next poll. The L0 handler is
            ' restored on both paths.
            On Error Resume Next
            strListId = _Send.doGetDelivery(smsUserName.Trim(), smsRowId)
            If Err.Number <> 0 Then
                smsInfo &= Err.Description & "           " & ItemCode & " " & smsRowId & vbNewLine
                Err.Clear()
                On Error GoTo L0
                Continue For
            End If
            On Error GoTo L0
            If strListId.Length > 0 And strListId.IndexOf("Error") = -1 Then
                Dim sb As New StringBuilder("")
                ' Example: "2;5" logs each number with its RahyabBulkSendStatus name and leaves
                ' ResultSend at 5. A non-numeric token makes Int32.Parse throw, which sends
                ' control to L0 and marks the row failed.
                Dim ids() As String = strListId.Split(";")

                For Each stringId In ids
                    sb.AppendFormat("{0} -> {1}", stringId, CType(Int32.Parse(stringId), RahyabBulkSendStatus))
                    ResultSend = Int32.Parse(stringId)
                Next
                smsInfo &= sb.ToString()
            End If
            Application.DoEvents()
            Thread.Sleep(1000)

            smsInfo &= ResultSend & smsAdpResult(ResultSend) & "           " & ItemCode & " " & smsRowId & vbNewLine
            If Not strListId = 0 Then
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & ResultSend & " , SMS_SendDate = getdate() Where SMS_ID = " & ItemCode & " ")
            End If

        Next
        dt.Clear()
        dt = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return ResultSend
L0:
        Cursor.Current = Cursors.Default
        ' On an unexpected error, the row in ItemCode is marked status 2, flag 2. ItemCode is 0 if
        ' the failure came before the first row was read.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & ItemCode & " ")
        Return "Error To Send SMS To Server ...... " & ChrW(13) & ChrW(10) & Err().Description &
                   ChrW(13) & ChrW(10)
    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows (status 0, oldest first) through the messaging service, one
    ''' recipient per call, then appends the account balance. Numbers longer than 8 characters are
    ''' rewritten with a 98 prefix and sent. Accepted rows get status 1, flag 77 and the returned ID
    ''' in sms_rowID, which makes them eligible for ReciveMsgDeliveryFrom2000. Shorter numbers are
    ''' marked failed (status 2, flag 2) without a call.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService2000(smsUserName As String, smsPassword As String,
                                                         uNumber As String) As String


        Dim s As New com.adpdigital.ws.JaxRpcMessagingServiceService
        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim dtOne As New DataTable

        dt = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")

        If dt.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim strBody = ""
        Dim strNUMBER As String
        Dim ItemCode As Long = 0
        Dim IfResult As String = ""
        Dim IfLog As String = ""
        Dim _Result As New com.adpdigital.ws.SendResult

        For i As Integer = 0 To dt.Rows.Count - 1
            strBody = dt.Rows(i).Item("SMS_DESC").ToString().Trim()
            strNUMBER = dt.Rows(i)("SMS_Number").ToString().Trim()
            ItemCode = Val(dt.Rows(i)("SMS_ID").ToString().Trim())

            ' Preset failure text; it stays in the log only when the number is too short to send.
            IfResult = "شماره مورد نظر صحیح نیست    " & strNUMBER & " => " & ItemCode
            If strNUMBER.Trim().Length > 8 Then

                ' Makes sure the number starts with 0, then drops that 0 and prefixes 98. Example:
                ' "9121234567" becomes "09121234567" and is sent as "989121234567". "09121234567"
                ' gives the same result.
                If (Mid(strNUMBER, 1, 1)) <> "0" Then
                    strNUMBER = "0" + strNUMBER
                End If
                _Result = s.send(smsUserName, smsPassword, uNumber, New String() {"98" & CStr(Mid(strNUMBER, 2)).ToString().Trim()},
                                 Nothing, Nothing, Nothing,
                                 1, 2, True, Today.Date, strBody)
                ' Only the first returned ID is used, and Val of it goes into sms_rowID.
                IfResult = _Result.status.ToString() & "   " & _Result.id(0).ToString()
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1  , SMS_FLAG =  77 , SMS_SendDate = getdate() , sms_rowID = " & Val(_Result.id(0).ToString()) & "   Where SMS_ID = " & ItemCode & " ")
            Else
                ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & ItemCode & " ")
            End If
            ' strNUMBER(0) is the first character of the number, so that line of the log holds
            ' just one character.
            IfLog = IfLog & IfResult & vbNewLine & strNUMBER(0) & vbNewLine & ItemCode & vbNewLine & strBody & vbNewLine
        Next
        ' Every row is written: an error in the balance request below marks none of them failed.
        ItemCode = 0
        dt.Clear()
        dt = Nothing

        Cursor.Current = Cursors.Default
        Return IfLog & vbNewLine + " مانده اعتبار  " & s.getBalance(smsUserName, smsPassword, 2).balance
L0:
        ' dt is cleared if it was loaded, and the row in ItemCode is marked failed. The log
        ' gathered so far is returned with the error appended.
        If dt IsNot Nothing Then dt.Clear()
        dt = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & ItemCode & " ")
        IfLog = IfLog & "Error To Send SMS To Server ...... " & ItemCode & strNUMBER(0) & vbNewLine & vbNewLine & Err().Description &
                   vbNewLine

        Return IfLog
    End Function

    ''' <summary>
    ''' Polls delivery status for up to 20 accepted rows (status 1, flag 77, positive sms_rowID),
    ''' newest first, and writes each returned code into SMS_FLAG. A polled row therefore leaves the
    ''' flag-77 set unless the code is itself 77. Returns an empty string when no row qualifies.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom2000(ByVal smsUserName As String, ByVal smsPassword As String,
                                                 ByVal uNumber As String,
                                 ByVal UserCode As Long) As String

        Dim s As New com.adpdigital.ws.JaxRpcMessagingServiceService
        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor
        Dim INFO_RESULT As String = ""
        Dim LAST_ID As Long = 0
        Dim LAST_ROWID As Long = 0
        Dim ResultSend As String = ""
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim dtOne As New DataTable

        dt = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")

        If dt.Rows.Count < 1 Then
            Return ""
        End If
        Dim result As String = ""
        Dim lastresult As Integer = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The trimmed text is converted implicitly to Long for the status call.
            LAST_ROWID = dt.Rows(i)("sms_rowID").ToString.Trim
            LAST_ID = Val(dt.Rows(i)("SMS_ID").ToString.Trim)
            ' Only the status call runs under Resume Next. A failed call logs the error with the
            ' row ID and skips the row, leaving it at flag 77 for the next poll.
            On Error Resume Next
            lastresult = s.getStatus(LAST_ROWID)
            If Err.Number <> 0 Then
                result = result & Err.Description & " " & LAST_ID & vbNewLine
                Err.Clear()
                On Error GoTo L0
                Continue For
            End If
            On Error GoTo L0

            Application.DoEvents()
            ' A one-second pause per row on the calling thread, up to about 20 seconds per batch.
            Thread.Sleep(1000)

            result = result & SMS3000Result(lastresult) & " " & LAST_ID & " " & INFO_RESULT & vbNewLine
            ' Status stays 1; only the flag changes, from 77 to the returned code.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & lastresult & " , SMS_SendDate = getdate() Where SMS_ID = " & LAST_ID & " ")


        Next
        dt.Clear()
        dt = Nothing

        Cursor.Current = Cursors.Default
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return result
L0:
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & LAST_ID & " ")
        Return "Error To Send SMS To Server ...... " & ChrW(13) & ChrW(10) & Err().Description &
                   ChrW(13) & ChrW(10)
    End Function

    ''' <summary>
    ''' Receives messages newer than the highest SMS_ROWID among status-20 rows. The raw response
    ''' string goes to SendSmsToData with UserCode, and the same string is appended to the returned
    ''' text.
    ''' </summary>
    Public Function ReciveMsgFrom1000(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer,
                            ByVal UserCode As Long) As String
        Dim _Send As New ir.sms1000.smspro

        ' On any error, L0 returns only the error text.
        On Error GoTo L0
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Dim maxRecord As Long = mdlMain.ClsGenrals.FindMaxRecord("Tbl_sms", "SMS_ROWID", " SMS_STATUS =  20 ")

        Dim result As String = ""
        result = _Send.doReceiveSMS(smsUserName.Trim(), smsPassword, maxRecord)
        Dim _XML As New clsXML

        SendSmsToData(result, UserCode, 0)
        Application.DoEvents()
        Cursor.Current = Cursors.Default
        Return "دریافت پیام کوتاه از سرور مرکزی" & result
L0:
        Return "Error To Send SMS To Server ...... " & ChrW(13) & ChrW(10) & Err().Description &
                    ChrW(13) & ChrW(10)

    End Function


End Class
