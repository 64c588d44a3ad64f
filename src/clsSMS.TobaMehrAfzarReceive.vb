' Pulls incoming text messages from two web-service SMS gateways, records each one in the SMS
' list, and sends automatic replies based on the first character of each message. Both functions
' follow the same path. They fetch the batch, log each message through AddToSmsList, and
' optionally run getSerialFromSerialList. They then append a line to a notice text and dispatch on
' the first character. Each reply branch runs only when its base-config entry in group 148 has its
' check flag set, and it takes its query template from that entry's description. Any runtime error
' jumps to a label that restores the cursor and returns an error text instead of raising.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports SMS_SERVICE.com.vallator
Imports SMS_SERVICE.ir.tsms.www

Partial Public Class clsSMS : Inherits clsDataAccess

    ''' <summary>
    ''' Reads the batch from the tsmsSoapService gateway and returns a header followed by one notice
    ''' line per received message, or a fixed text when the service returns no array.
    ''' </summary>
    Public Function ReciveMsgFromToba(smsUserName As String, smsPassword As String, uNumber As String, UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "") As String

        Dim tbasms As New ir.tsms.www.tsmsSoapService
        ' From here on, any runtime error, including a failed web call, jumps to Err. The service
        ' object above is created before this handler is set.
        On Error GoTo Err

        ' Shows the wait cursor and lets the UI repaint before the blocking web call.
        Cursor.Current = Cursors.WaitCursor
        Dim MessgNotice As String = ""

        System.Windows.Forms.Application.DoEvents()
        Dim obj As ir.tsms.www.object3()

        obj = tbasms.GetSmsReceived(smsUserName.Trim(), smsPassword.Trim())

        ' A Nothing result returns before anything is written to the SMS list.
        If obj Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If

        For i As Integer = 0 To obj.Count - 1

            Dim mobileNumber As String = obj(i).sms_number

            Dim HTXT As String = obj(i).msg
            ' The incoming message is logged with ReceiveId 999, UserCodeOld 999 and ReceiveIn 11;
            ' the 1 on the ReceiveIn line is overwritten at once. Replies below use 0, the current
            ' user's customer id and 0 instead, which is what separates received rows from
            ' outgoing ones.
            Dim ReceiveId As Long = 999

            Dim SMSDAT As String = ClsPublic.FarsiCHDateLong(" ")
            Dim UserCodeOld As Long = 999
            ' Today is turned into a string and implicitly converted back to a Date, so the time
            ' part is midnight.
            Dim SMSDAT_Gerge As Date = Today.ToString
            Dim ReceiveIn As Integer = 1 : ReceiveIn = 11

            ' The incoming message is stored before any reply branch runs, so it is recorded even
            ' if a later step fails.
            Dim retOPerat As Boolean = AddToSmsList(mobileNumber, HTXT, ReceiveId, SMSDAT, UserCodeOld, SMSDAT_Gerge, ReceiveIn, "", 0, 0, 0, 0, 0, 0)

            ' This serial lookup runs in addition to the prefix dispatch below, whatever the first
            ' character is.
            If isRespnse Then
                getSerialFromSerialList(obj(i).msg, obj(i).sms_number, isResponseSerialDesc)
            End If
            ' The date follows the sender number with no separator between them.
            MessgNotice &= "متن پیام : " & obj(i).msg & "  از شماره " & obj(i).sms_number & obj(i).date.ToString & vbCrLf

            ' Dispatches on the first character. An empty message gives "", which falls into the
            ' Case "" branch.
            Select Case Mid(obj(i).msg, 1, 1)
                Case "?"

                If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then

                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtBody00 As String = Mid(obj(i).msg, 2)
                    ' Forces a numeric literal into the RE_ID clause. For example, "?125" gives
                    ' 125, while "?12a" or a bare "?" gives 0.
                    If txtBody00.Length = 0 OrElse Not txtBody00.All(AddressOf Char.IsDigit) Then txtBody00 = "0"

                    ' ReplaceFiledByName fills the template from the view rows matching the
                    ' clause. The next line treats an empty result as no match.
                    qrystr00 = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & txtBody00 & " ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"

                    ' The reply is queued in the SMS list for the sender rather than sent
                    ' directly.
                    AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If


                Case "@"

                ' The trimmed full text, including the @, goes to ChangeReciptStatus. No reply
                ' message is queued for this prefix.
                ChangeReciptStatus(obj(i).sms_number.Trim(), obj(i).msg.Trim(), ClsPublic.FarsiCHDateLong(" "), Today)

                ' The whole trimmed message, leading zero included, is the area code. For example,
                ' "021" matches cities whose CT_AreaCode is 021, limited to customers with
                ' CU_TYPE2 = 1.
                Case "0"   'For Get City By AreaCode

                If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then

                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtAreaCode As String = obj(i).msg.Trim
                    ' Single quotes are doubled so the message text stays inside the N'...'
                    ' literal.
                    qrystr00 = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & txtAreaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", qrystr00, 30)

                    ' A result of a single character is treated like no result and gets the
                    ' not-found text.
                    If qrystr00.Length > 1 Then
                        Dim cntBuf As Integer = qrystr00.Length
                        Dim st1 As String = ""
                        ' Splits the reply into 180-character pieces, each queued separately. For
                        ' example, 400 characters gives (399)\180 = 2, so ji runs 0 to 2 and
                        ' produces characters 1–180, 181–360 and 361–400.
                        For ji As Integer = 0 To (cntBuf - 1) \ 180
                            st1 = Mid(qrystr00, ((ji * 180) + 1), 180)
                            AddToSmsList(obj(i).sms_number, st1, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        Next
                    Else
                        qrystr00 = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"

                        AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                End If

                ' The text after # is matched against PR_Serial, using config entry 5.
                Case "#"   'For Get Serial

                If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtBody00 As String = Mid(obj(i).msg, 2)

                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If


                ' Runs the same PR_Serial lookup as #, but with its own flag and template from
                ' config entry 18.
                Case "$"

                If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtBody00 As String = Mid(obj(i).msg, 2)

                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If


                ' Messages starting with * are logged above and get no reply.
                Case "*"

                ' Sends the config entry 8 description unchanged, with no lookup.
                Case ""

                If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtBody00 As String = obj(i).msg.Trim

                    AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If


                ' First tries PR_Serial2 when entry 14 is enabled and the message length equals
                ' that entry's code value. Otherwise it falls back to a PR_Serial lookup under
                ' entry 5.
                Case Else

                Dim result00 As Boolean = False

                If ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check) Then

                    ' Compares the untrimmed length. For example, with a code of 12, a
                    ' 12-character message takes the PR_Serial2 path and a 13-character one goes
                    ' to the fallback.
                    If obj(i).msg.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then

                        Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                        Dim txtBody00 As String = obj(i).msg.Trim

                        qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                        If qrystr00.Length < 1 Then qrystr00 = "شماره سریال  شما معتبر نمی باشد"

                        AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                        result00 = True
                    End If


                End If


                ' The result00 flag stops a second reply when the PR_Serial2 branch already
                ' answered.
                If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) And result00 = False Then

                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                    Dim txtBody00 As String = obj(i).msg.Trim

                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(obj(i).sms_number, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If


            End Select

        Next

        System.Windows.Forms.Application.DoEvents()
        ' Restores the normal cursor on the success path before returning the header and notice
        ' lines.
        Cursor.Current = Cursors.Default

        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & MessgNotice & vbCrLf

' Reached only through On Error, because the normal path returns above. Err.Description carries
' the runtime error text into the returned message.
Err:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf
    End Function

    ''' <summary>
    ''' Same processing as the Toba function, except the source is the vallator service's DataTable
    ''' with Mobileno and Body columns. isRespnse and uNumber are also passed to that service.
    ''' </summary>
    Public Function ReciveMsgFromMehrafzar(smsUserName As String, smsPassword As String, uNumber As String, UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "") As String
        Dim mehrafz As New com.vallator.Service
        Dim obj As New DataTable
        On Error GoTo Err

        Cursor.Current = Cursors.WaitCursor
        Dim MessgNotice As String = ""

        System.Windows.Forms.Application.DoEvents()

        ' If ReceiveSms returns Nothing, reading Rows raises an error and control goes to Err.
        obj = mehrafz.ReceiveSms(smsUserName.Trim(), smsPassword.Trim(), isRespnse, uNumber, Nothing, Nothing, Nothing)

        If obj.Rows.Count < 1 Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If
        Dim txtBody0 As String = ""
        Dim MobileNumber As String = ""
        ' Taken once per call, so every notice line shows the same date. The rows read here supply
        ' no per-message date.
        Dim tarikh As Date = Now.Date

        For i As Integer = 0 To obj.Rows.Count - 1
            MobileNumber = obj.Rows(i)("Mobileno").ToString()
            txtBody0 = obj.Rows(i)("Body").ToString()
            ' Logs the incoming row with the same 999, 999 and 11 markers as the Toba path, so
            ' received messages look the same whichever gateway delivered them.
            AddToSmsList(MobileNumber, txtBody0, 999, ClsPublic.FarsiCHDateLong(" "), 999, Today.ToString, 11, "", 0, 0, 0, 0, 0, 0)
            If isRespnse Then
                getSerialFromSerialList(txtBody0, MobileNumber, isResponseSerialDesc)
            End If
            MessgNotice &= "متن پیام : " & txtBody0 & "  از شماره " & MobileNumber & tarikh.ToString & vbCrLf

            ' These branches mirror the Toba function case for case. Changing one without the
            ' other makes the two gateways answer differently.
            Select Case Mid(txtBody0, 1, 1)
                Case "?"
                If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtBody00 As String = Mid(txtBody0, 2)
                    If txtBody00.Length = 0 OrElse Not txtBody00.All(AddressOf Char.IsDigit) Then txtBody00 = "0"
                    ' A non-numeric or empty body has already become 0, so the clause always holds
                    ' a number.
                    qrystr00 = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & txtBody00 & " ", qrystr00, 7)
                    If qrystr00.Length < 1 Then qrystr00 = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                    AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                End If

                Case "@"
                ChangeReciptStatus(MobileNumber.Trim(), txtBody0.Trim(), ClsPublic.FarsiCHDateLong(" "), Today)


                Case "0"   'For Get City By AreaCode
                If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtAreaCode As String = txtBody0.Trim
                    ' Quotes are doubled to keep the area code inside the literal, and 30 is
                    ' passed here rather than the 7 used by the serial views.
                    qrystr00 = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & txtAreaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ", qrystr00, 30)
                    If qrystr00.Length > 1 Then
                        Dim cntBuf As Integer = qrystr00.Length
                        Dim st1 As String = ""
                        ' Uses the same 180-character chunking as the Toba path: (length − 1)\180
                        ' + 1 pieces.
                        For ji As Integer = 0 To (cntBuf - 1) \ 180
                            st1 = Mid(qrystr00, ((ji * 180) + 1), 180)
                            AddToSmsList(MobileNumber, st1, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        Next
                    Else
                        qrystr00 = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"

                        AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If
                End If

                Case "#"   'For Get Serial
                If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtBody00 As String = Mid(txtBody0, 2)
                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If

                Case "$"
                If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtBody00 As String = Mid(txtBody0, 2)
                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If

                ' The * prefix is logged only, with no reply.
                Case "*"


                Case ""
                ' An empty body sends the entry 8 text unchanged.
                If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtBody00 As String = txtBody0.Trim

                    AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If

                Case Else
                Dim result00 As Boolean = False

                If ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check) Then

                    ' The raw body length must equal entry 14's code for the PR_Serial2 lookup to
                    ' run.
                    If txtBody0.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code)) Then

                        Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim txtBody00 As String = txtBody0.Trim
                        qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                        If qrystr00.Length < 1 Then qrystr00 = "شماره سریال  شما معتبر نمی باشد"

                        AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                        result00 = True
                    End If


                End If

                ' Falls back to the PR_Serial lookup only when no PR_Serial2 reply was queued.
                If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) And result00 = False Then

                    Dim qrystr00 As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim txtBody00 As String = txtBody0.Trim
                    qrystr00 = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & txtBody00.Replace("'", "''") & "' ", qrystr00, 7)

                    If qrystr00.Length < 1 Then qrystr00 = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"

                    AddToSmsList(MobileNumber, qrystr00, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                End If

            End Select

        Next

        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.Default

        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & MessgNotice & vbCrLf

' Restores the cursor and returns the error text instead of propagating the error.
Err:
        Cursor.Current = Cursors.Default
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf
    End Function

End Class
