' Polls an SMS web service for delivery reports, takes in incoming messages and answers them, and
' closes reservations when a text message asks for it. ReciveMsgDeliveryFrom1000 reads pending
' rows from tbl_Sms, asks the service for each delivery state, writes that state back, and marks
' linked reservations in tbl_Reserv. SendSmsToData parses an XML batch of received messages,
' stores each one through AddToSmsList, and picks an automatic reply from the message's first
' character. Each reply text comes from a base-config entry that ReplaceFiledByName fills from a
' table or view. ChangeReciptStatusClose checks that the sender owns an open reservation before it
' closes that reservation.
Imports SMS_SERVICE.ir.sms1000
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Xml
Imports System.IO
Imports SMS_SERVICE.com.sms4power
Imports SMS_SERVICE.SMSIRWebReference
Imports SMS_SERVICE.ir.sunsms
Imports SMS_SERVICE.ir.parsgreen
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class clsSMS : Inherits clsDataAccess

    ''' <summary>
    ''' Returns a text log with one line per message, or an error text. Only smsUserName and each
    ''' row's sms_rowID are sent to the service.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom1000(smsUserName As String, smsPassword As String, uNumber As Integer, UserCode As Long) As String
        Dim objWs As New ir.sms1000.smspro
        ' Any error outside the per-message call jumps to err_Renamed, which flags the message
        ' that msgID currently holds.
        On Error GoTo err_Renamed

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim msgRowID As String = ""
        Dim msgID As Long = 0
        Dim msgResult As String = ""
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim msgDT As New DataTable
        Dim dto As DataTable
        dto = New DataTable
        ' Takes at most 20 rows, newest first. A row qualifies only if it has a provider row id
        ' and its flag is 0 or 77, so rows that got a report code other than 0 or 77 are not
        ' polled again.
        msgDT = GetDataTable("Select Top 20  * from tbl_Sms " &
                             "Where SMS_Status = 1 and    sms_rowID > 0   " &
                             "And (  SMS_FLAG = 77 OR SMS_FLAG = 0   ) " &
                             "Order By SMS_ID desc ; ")

        ' Returns early with a fixed Persian message and the current time, so the caller always
        ' gets a string back.
        If msgDT.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim txtResult As String = ""
        Dim smsResult As String = ""
        For i = 0 To msgDT.Rows.Count - 1
            msgRowID = msgDT.Rows(i).Item("sms_rowID").ToString.Trim
            msgID = Val(msgDT.Rows(i).Item("SMS_ID").ToString.Trim())
            ' Local error trapping, so a failed service call for one message is logged and skipped
            ' instead of aborting the batch and marking that message as failed.
            On Error Resume Next
            msgResult = objWs.getDelivery(smsUserName.Trim, msgRowID)
            If Err.Number <> 0 Then
                txtResult = txtResult & Err.Description & " " & msgID & " " & msgRowID & vbCrLf
                Err.Clear()
                On Error GoTo err_Renamed
                Continue For
            End If
            On Error GoTo err_Renamed
            Application.DoEvents()
            ' Waits one second between service calls, so a batch of 20 takes about 20 seconds.
            Threading.Thread.Sleep(1000)

            ' Only the first character of the reply is used as the status code. For example, the
            ' reply "2" becomes SMS1000Result(2) and SMS_FLAG = 2.
            txtResult = txtResult & SMS1000Result(Val(Mid(msgResult, 1, 1))) & " " & msgID & " " & msgRowID & vbCrLf
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & Val(Mid(msgResult.ToString.Trim(), 1, 1)) & " , SMS_SendDate = getdate() Where SMS_ID = " & msgID & " ")

            ' For type-1 messages, SMS_RefID holds a reservation id. Val(msgResult) reads the
            ' whole leading number, not just the first digit, so a reply of "2" moves the
            ' reservation from status 20 or 1 to 21, but a reply of "23" does not.
            If Val(msgDT.Rows(i).Item("SMS_TYPE")) = 1 Then
                If Val(msgResult) = 2 Then
                    ExecuteSQL("Update tbl_Reserv Set RE_Status = 21   Where RE_ID = " & Val(msgDT.Rows(i).Item("SMS_RefID")) & "  AND RE_Status IN ( 20 , 1)  ")
                End If

            End If

        Next

        msgDT.Clear()
        msgDT = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return txtResult
' If the error happens before the loop starts, msgID is still 0, so the update targets SMS_ID = 0.
err_Renamed:
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & msgID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf
    End Function

    ''' <summary>
    ''' Returns 1 after the whole batch is handled, or 0 on any error. Rows stored before the error
    ''' stay stored. With isSend = 1 it stops at the first rowID and returns that number instead.
    ''' </summary>
    Public Function SendSmsToData(ByVal strSMS As String, ByVal UserReciveCode As Long, Optional ByVal isSend As Integer = 0) As Long
        On Error GoTo err_Renamed
        Dim dto As DataTable
        dto = New DataTable
        Dim tmpNewRow As DataRow
        Dim cms As New clsDataAccess("")
        Dim sr As StringReader = New StringReader(strSMS)
        Dim xmlDoc As XmlDocument = New XmlDocument
        ' Turns off external resolution, so the XML payload cannot pull in outside resources while
        ' it loads.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(sr)

        ' The query is used only to get the tbl_SMS column layout for new rows.
        dto = cms.GetDataTable("SELECT * FROM tbl_SMS WHERE SMS_ID = -1  ;")
        If dto.Rows.Count > 0 Then tmpNewRow = dto.Rows(0)

        Dim index As Integer = 0
        Dim str As String = ""
        Dim reader As XmlNodeReader = New XmlNodeReader(xmlDoc)

        ' Element names are remembered in str, and the CDATA text that follows is routed by that
        ' name. The XML must therefore carry each value in CDATA, with rowID first and message
        ' last for each record.
        While reader.Read()
            Select Case reader.NodeType
                Case XmlNodeType.Element
                    str = reader.Name
                Case XmlNodeType.CDATA
                    Select Case str
                        Case "rowID"

                            ' Each rowID starts a new row. SMS_ID here is only a running local
                            ' index, 1, 2, 3 and so on, and incoming messages get status 20.
                            tmpNewRow = dto.NewRow
                            index += 1
                            tmpNewRow("SMS_ID") = index
                            tmpNewRow("SMS_STATUS") = 20
                            tmpNewRow("SMS_ROWID") = Val(reader.Value.ToString)
                            If isSend = 1 Then
                                Return Val(reader.Value.ToString)
                            End If
                        Case "origAddr"
                            tmpNewRow("SMS_Number") = reader.Value.ToString

                        Case "destAddr"

                            tmpNewRow("SMS_Orginal") = reader.Value.ToString
                        Case "time"
                            tmpNewRow("SMS_SendDate") = CDate(reader.Value.ToString)
                            tmpNewRow("SMS_Date") = ClsPublic.FarsiDate(Format(CDate(reader.Value.ToString), "dd/MM/yy"))
                        Case "message"
                            tmpNewRow("SMS_DESC") = reader.Value.ToString
                            ' A row joins the batch only when its message node arrives, so a
                            ' record without a message is dropped.
                            dto.Rows.Add(tmpNewRow)
                    End Select

            End Select
        End While

        For i As Integer = 0 To dto.Rows.Count - 1

            ' First every incoming message is stored under the receiving user. Then the first
            ' character of its text selects the automatic reply.
            AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")), ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")), UserReciveCode, ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Date")), UserReciveCode, CDate(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_SendDate"))), ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_STATUS")), ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Orginal")), ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_ROWID")), 0, 0, 0, 0, 0)

            Select Case Mid(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString, 1, 1)

                ' "?" followed by a number looks up that reservation. For example, "?1234" gives
                ' RE_ID = 1234, and base-config 148/4 supplies the reply template.
                Case "?"

                    If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        '/*****************findReserv

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        bcdesc = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(Mid(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString, 2)).ToString.Trim & " ", bcdesc, 7)

                        If bcdesc.Length < 1 Then
                            bcdesc = "هیچ پذیرشی با این شماره ثبت نشده است"
                        End If

                        ' Replies go back to the sender's number and are attributed to the current
                        ' user's customer id.
                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If

                Case "@"

                    ' "@" messages are handed to ChangeReciptStatus with the sender's number and
                    ' the full text.
                    ChangeReciptStatus(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim.Trim, ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString.Trim, ClsPublic.FarsiCHDateLong(" "), Date.Today)

                ' The whole trimmed text, including its leading 0, is treated as an area code. For
                ' example, "021" lists customers of CU_TYPE2 = 1 in cities whose CT_AreaCode is
                ' '021'.
                Case "0"
                    If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim strVALUE = ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString.Trim

                        bcdesc = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & strVALUE.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", bcdesc, 7)

                        If bcdesc.Length < 1 Then
                            bcdesc = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                        End If


                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' "#" and "$" both match a serial exactly after the prefix character, for example
                ' "#AB12" gives PR_Serial = N'AB12'. They differ only in the config entry, 5 or
                ' 18. Single quotes are doubled before the value goes into the SQL text.
                Case "#"

                    If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim strVALUE = Mid(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString, 2)

                        bcdesc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & strVALUE.Replace("'", "''") & "' ", bcdesc, 7)

                        If bcdesc.Length < 1 Then
                            bcdesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If

                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If
                Case "$"

                    If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim strVALUEx = Mid(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString, 2)

                        bcdesc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & strVALUEx.Replace("'", "''") & "' ", bcdesc, 7)

                        If bcdesc.Length < 1 Then
                            bcdesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If

                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If

                ' "*" sends the config 148/8 text as it is, with no table lookup.
                Case "*"

                    If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim strVALUEx = ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString.Trim


                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If

                ' Any other text is searched as a substring of a serial, upper-cased, using the
                ' same template as "#".
                Case Else


                    If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then

                        Dim bcdesc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim strVALUE = ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_DESC")).ToString

                        bcdesc = ReplaceFiledByName("vw_SerialList", " PR_Serial Like N'%" & strVALUE.ToUpper.Replace("'", "''") & "%' ", bcdesc, 7)

                        If bcdesc.Length < 1 Then
                            bcdesc = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If

                        AddToSmsList(ClsPublic.Cnulltrim(dto.Rows(i).Item("SMS_Number")).ToString.Trim, bcdesc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If


            End Select

        Next

        Return 1
err_Renamed:
        Return 0
    End Function

    ''' <summary>
    ''' Closes a reservation by SMS. It returns True only when the reservation exists, is still
    ''' unpaid, and the sender's number matches the customer's mobile.
    ''' </summary>
    Public Function ChangeReciptStatusClose(ByVal mStrNumber As String, ByVal mStrDesc As String, ByVal mstrDate As String, ByVal mStrDateEng As Date) As Boolean

        Dim UserCode As Long
        Dim general As New clsGeneral
        ' Only the first 8 characters are read as the reservation id. Any id below 10, including
        ' text that does not start with a number, is rejected.
        Dim mrandelId As Long = Val(Mid(mStrDesc, 1, 8).ToString.Trim)
        If mrandelId < 10 Then
            Return False
        End If

        Dim OpenDT As DataTable
        OpenDT = New DataTable
        ' RE_PayDate = '' limits this to reservations that are still open, so closing one a second
        ' time fails.
        OpenDT = GetDataTable("SELECT RE_ID , CU_ID2 FROM tbl_Reserv " & _
                              "Where RE_ID = " & mrandelId & "  And RE_PayDate = ''  ; ")
        If OpenDT.Rows.Count < 1 Then
            OpenDT.Clear()
            OpenDT = Nothing
            Return False
        End If


        UserCode = Val(OpenDT.Rows(0)("CU_ID2"))

        Dim strNumber As String = general.FindCustomerMobile(UserCode)
        Dim strAcsName As String = general.FindCustomerName(UserCode)
        ' Compares only the last 9 characters, so "+989121234567" and "09121234567" count as the
        ' same number.
        If Right(mStrNumber.Trim, 9) <> Right(strNumber.Trim, 9) Then
            Return False
        End If

        Dim strHour As String = ClsPublic.FarsiCHTime(Format(mStrDateEng, "HH:mm"))

        ' Sets status 18 and stores the end time in the Persian calendar along with the Gregorian
        ' end date. It also stamps the last-change date and time with the current moment.
        ExecuteSQL("UPDATE tbl_Reserv Set  Re_EndTime  = '" & strHour & "' , " & _
                    " RE_EndDate = '" & ClsPublic.FarsiCHDateLong(mstrDate) & "' , " & _
                    "  Re_EndDateEng = '" & mStrDateEng.ToString("yyyy/MM/dd") & "' , " & _
                    " RE_Status = 18 , RE_LastDate = N'" & ClsPublic.FarsiCHDateLong(" ") & "' ," & _
        " RE_LastTime = N'" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "'  " & _
        "WHERE RE_ID = " & mrandelId & "   ")


        ' When isDeliverAcsReciptID is set, the sender gets an SMS confirming that the job was
        ' closed.
        If isDeliverAcsReciptID Then
            AddToSmsList(mStrNumber.Trim, " نماینده محترم  " & strAcsName & "  پیام شما دریافت و کار شماره " & mStrDesc.Trim & _
                         " بسته شد - با تشکر ", 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)
        End If

        OpenDT.Clear()
        OpenDT = Nothing
        Return True
    End Function


End Class
