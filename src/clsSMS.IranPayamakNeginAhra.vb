' Moves SMS traffic between the local tbl_Sms table and several SMS web-service proxies, all
' inside the partial clsSMS class. Three receive methods pull new inbound messages, store each one
' through AddToSmsList and use its first character to pick an automatic reply: a reservation
' lookup, an area-code customer lookup, a receipt status change or a serial lookup, each built
' from a BaseConfig template filled by ReplaceFiledByName. The send method sends rows with
' SMS_Status 0 and marks them with status 1, flag 77 and the returned id in sms_rowID. The
' delivery method polls exactly those rows and overwrites the flag with the status the service
' reports. Every public method shows a wait cursor and returns a text log for the caller to
' display instead of throwing.
#Region "Imports"
Imports System.Net.NetworkInformation
Imports GsmComm.GsmCommunication
Imports GsmComm.PduConverter
Imports System.Messaging
Imports System.Data.SqlClient
Imports ADODB
Imports System.Configuration.ConfigurationManager
Imports SMS_SERVICE.com.ayantel.www
Imports Newtonsoft.Json
Imports RestSharp

#End Region

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Fetches only the messages not yet stored, saves each one with a running refid and answers it
    ''' by its first character. Returns a log of the received messages, a "nothing received" text,
    ''' or an error text from the L3 handler.
    ''' </summary>
    Public Function ReciveMsgFrom1000IranPayamak(ByVal smsUserName As String,
           ByVal smsPassword As String,
           ByVal uNumber As String,
           ByVal UserCode As Long,
  Optional ByVal isRespnse As Boolean = False,
  Optional ByVal isResponseSerialDesc As String = "") As String

        Dim SMS As New com.iran_payamak.www.Send

        ' Any runtime error from here on jumps to L3, which resets the cursor and returns the
        ' error text. Messages already stored in earlier iterations stay stored.
        On Error GoTo L3

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim msg As String = ""

        ' The web calls below block the UI thread, so pending window messages are pumped first to
        ' let the wait cursor show.
        System.Windows.Forms.Application.DoEvents()

        ' The number FindMaxRecord returns for sms_refid is used as the count of inbox messages
        ' already stored, so the subtraction below leaves only the new ones.
        Dim sms_ID As Long = ClsGenrals.FindMaxRecord("tbl_Sms", "sms_refid", "")

        Dim countMessages As Integer

        countMessages = SMS.GetInboxCount(smsUserName.Trim,
                                          smsPassword.Trim,
                                          False)

        ' Example: 120 messages in the inbox and 115 as the stored maximum give 5 to fetch. Zero
        ' or a negative result returns the "no SMS received" text without calling getMessages.
        countMessages = countMessages - sms_ID

        Dim Messages As com.iran_payamak.www.MessagesBL()

        If countMessages > 0 Then
            Messages = SMS.getMessages(smsUserName.Trim,
                             smsPassword.Trim,
                             1,
                             uNumber,
                             1,
                             countMessages)
        Else
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If


        ' Messages is always assigned here, because a count of zero or less returned above. A
        ' Nothing result from getMessages would raise an error and end in L3.
        For i As Integer = 0 To Messages.Count - 1

            ' The refids continue from the stored maximum, so in the example above the five
            ' messages get 116 to 120, and the next run's subtraction counts them as stored.
            sms_ID += 1

            Dim sms_Sender As String = Messages(i).Sender.Trim
            Dim sms_Body As String = Messages(i).Body
            Dim sms_UserID As Long = 999
            Dim sms_SendDate As String = ClsPublic.FarsiCHDateLong(" ")
            Dim sms_FactorID As Long = 999
            Dim sms_OccurredDate As String = Today.ToString

            ' Stores the inbound message itself, with the fixed values 999 and 11 in the positions
            ' shown and the running refid. The replies below are separate AddToSmsList rows.
            AddToSmsList(sms_Sender,
                         sms_Body,
                         sms_UserID,
                         sms_SendDate,
                         sms_FactorID,
                         sms_OccurredDate,
                         11, "", 0, 0, sms_ID,
                         0, 0,
                         0)

            ' When the caller asks for it, getSerialFromSerialList gets the raw body and sender as
            ' well, independent of the dispatch below.
            If isRespnse Then
                getSerialFromSerialList(Messages(i).Body,
                                        Messages(i).Sender,
                                        isResponseSerialDesc)
            End If

            msg &= "متن پیام : " & Messages(i).Body &
                 "  از شماره " & Messages(i).Sender &
                 Messages(i).SendDate.ToString & vbCrLf


            ' Dispatches on the first character of the untrimmed body. An empty body gives "" from
            ' Mid and falls to Case Else, where the length check skips it.
            Select Case Mid(Messages(i).Body, 1, 1)

                Case "?"

                    ' BaseConfig entry 148/4 both switches this reply on and holds its template.
                    ' When the check is off, the message stays stored but gets no reply.
                    If Not CBool(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Continue For
                    End If

                    Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    ' The rest of the body after "?" is read with Val, so "?125" gives RE_ID 125,
                    ' "?12ab" gives 12, and a bare "?" gives 0.
                    Dim RE_ID As String = Mid(Messages(i).Body, 2)

                    sms_Desc = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(RE_ID) & " ", sms_Desc, 7)

                    ' The reply goes back to the sender with user 0 and the current user's
                    ' customer id, unlike the 999 values used for the stored inbound row.
                    AddToSmsList(Messages(i).Sender,
                                 sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                 PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                ' "#" and "*" messages are stored but get no reply here.
                Case "#"

                Case "0"

                    If Not CBool(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Continue For
                    End If

                    Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim areaCode As String = Messages(i).Body.Trim

                    ' The whole trimmed body, including its leading 0, is matched as the area
                    ' code, so "021" looks up customers whose city has CT_AreaCode N'021'. Single
                    ' quotes are doubled to keep the literal intact.
                    sms_Desc = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) ", sms_Desc, 7)

                    AddToSmsList(Messages(i).Sender,
                                 sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                 PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                Case "@"

                    ' A body that starts with "@" goes whole to ChangeReciptStatus, with the
                    ' sender and the current date, and gets no SMS reply.
                    ChangeReciptStatus(Messages(i).Sender.Trim,
                                       Messages(i).Body.Trim, ClsPublic.FarsiCHDateLong(" "), Today)
                    Continue For
                Case "*"


                Case Else

                    ' Any other body is treated as a product serial, but only when 148/5 is on and
                    ' the trimmed body is longer than three characters.
                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) And Messages(i).Body.Trim.Length > 3 Then

                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim serialStr As String = Messages(i).Body.Trim

                        sms_Desc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serialStr.Replace("'", "''") & "' ", sms_Desc, 7)

                        ' A reply is queued only when the filled template is longer than five
                        ' characters. Shorter results are dropped without a reply.
                        If sms_Desc.Trim.Length > 5 Then
                            AddToSmsList(Messages(i).Sender.Trim,
                                         sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                         PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                        End If

                    End If

            End Select
        Next

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The normal exit returns before the L3 label, so the handler below runs only after an
        ' error.
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & _
               msg & vbCrLf
' Error exit: the cursor is reset and Err.Description is returned as text, so callers never see an
' exception from this method.
L3:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return "Error To Send SMS To Server ...... " & vbCrLf & _
                Err.Description & vbCrLf

    End Function


    ''' <summary>
    ''' Same receive-and-answer flow as the method above, but it reads the inbox through parallel
    ''' arrays and stores every inbound row with refid 0 instead of a running counter.
    ''' </summary>
    Public Function ReciveMsgFrom3000Negins(ByVal smsUserName As String,
                                     ByVal smsPassword As String,
                                     ByVal uNumber As String,
                                     ByVal UserCode As Long,
                       Optional ByVal isRespnse As Boolean = False,
                       Optional ByVal isResponseSerialDesc As String = "") As String

        Dim SMS As New com.negins.webservice.Service

        ' The three arrays start as Nothing and are passed to GetInbox. Text staying Nothing
        ' afterwards is taken to mean an empty inbox.
        Dim SMS_ID() As Long = Nothing
        Dim Text() As String = Nothing
        Dim Address() As String = Nothing

        On Error GoTo L3

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim msg As String = ""

        System.Windows.Forms.Application.DoEvents()

        SMS.GetInbox(uNumber, smsUserName.Trim, smsPassword.Trim, SMS_ID, Address, Text, 0, 0)

        If Text Is Nothing Then
            Return "هیچ پیام کوتاهی دریافت نشد"
        End If

        ' Address and SMS_ID are indexed in step with Text, so all three must be the same length.
        ' A shorter Address array raises an error that ends in L3.
        For i As Integer = 0 To Text.Count - 1

            Dim sms_Sender As String = Address(i)
            Dim sms_Body As String = Text(i)
            Dim sms_UserID As Long = 999
            Dim sms_SendDate As String = ClsPublic.FarsiCHDateLong(" ")
            Dim sms_FactorID As Long = 999
            Dim sms_OccurredDate As String = Today.ToString

            AddToSmsList(sms_Sender,
                         sms_Body,
                         sms_UserID,
                         sms_SendDate,
                         sms_FactorID,
                         sms_OccurredDate,
                         11, "", 0, 0, 0, 0, 0,
                         0)

            If isRespnse Then
                getSerialFromSerialList(Text(i),
                                        Address(i),
                                        isResponseSerialDesc)
            End If

            msg &= "متن پیام : " & Text(i) &
                 "  از شماره " & Address(i) & Text(i) & vbCrLf

            Select Case Mid(Text(i), 1, 1)
                Case "?"

                    If Not CBool(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Continue For
                    End If

                    Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    Dim RE_ID As String = Mid(Text(i), 2)

                    sms_Desc = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(RE_ID) & " ", sms_Desc, 7)

                    AddToSmsList(Address(i), sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                Case "#"

                Case "0"

                    If Not CBool(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Continue For
                    End If

                    Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                    ' Unlike the first receive method, the area code here is the untrimmed body.
                    Dim areaCode As String = Text(i)

                    sms_Desc = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) ", sms_Desc, 7)

                    AddToSmsList(Address(i), sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                Case "@"

                    ChangeReciptStatus(Address(i), Text(i), ClsPublic.FarsiCHDateLong(" "), Today)
                    Continue For

                Case "*"

                ' Here every other first character gets a serial lookup. The serial drops the
                ' first character of the body, there is no length check, and the reply is queued
                ' even if the filled template comes back short.
                Case Else

                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) Then

                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim serialStr As String = Mid(Text(i), 2)

                        sms_Desc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serialStr.Replace("'", "''") & "' ", sms_Desc, 7)

                        AddToSmsList(Address(i), sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)

                    End If

            End Select
        Next

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & _
           msg & vbCrLf
L3:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return "Error To Send SMS To Server ...... " & vbCrLf & _
                Err.Description & vbCrLf

    End Function
    ''' <summary>
    ''' Polls the delivery status of sent messages and writes it back to tbl_Sms. It picks up only
    ''' rows the send method left with status 1, flag 77 and a positive sms_rowID.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom1000IranPayamak(ByVal smsUserName As String,
           ByVal smsPassword As String,
   ByVal uNumber As Integer, ByVal UserCode As Long) As String
        Dim SMS As New com.iran_payamak.www.Send

        On Error GoTo L0
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim rowID As Long
        Dim SMS_ID As Long = 0
        Dim Msg As String = ""

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim myTable As New DataTable

        Dim myTable1 As New DataTable
        ' At most 20 candidates per run, newest SMS_ID first. Older flag-77 rows are reached only
        ' after newer ones have left the set.
        myTable = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")
        If myTable.Rows.Count < 1 Then Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        Dim strMsg As String = ""
        Dim rowStatus As Integer
        For i As Integer = 0 To myTable.Rows.Count - 1

            rowID = Val(myTable.Rows(i).Item("sms_rowID").ToString.Trim)
            SMS_ID = Val(myTable.Rows(i).Item("SMS_ID").ToString.Trim)
            ' Errors from the status call are handled inline. The failure is logged with the
            ' SMS_ID and rowID, the row stays unchanged for the next run, and the L0 handler is
            ' restored before moving on.
            On Error Resume Next
            rowStatus = SMS.GetDelivery(rowID)
            If Err.Number <> 0 Then
                strMsg &= Err.Description & " " & SMS_ID & " " & rowID & vbCrLf
                Err.Clear()
                On Error GoTo L0
                Continue For
            End If
            On Error GoTo L0
            System.Windows.Forms.Application.DoEvents()
            ' Waits one second after each status query, so a full batch of 20 takes at least 20
            ' seconds with the UI blocked.
            System.Threading.Thread.Sleep(1000)

            ' The status is offset by 30 before the SMS3000Result lookup, so status 5 uses entry
            ' 35.
            strMsg &= SMS3000Result(rowStatus + 30) & " " & SMS_ID & " " & rowID & vbCrLf

            ' Status 0 leaves the row untouched, so it is polled again. Any other status replaces
            ' flag 77, which takes the row out of the next run's query unless the status is itself
            ' 77.
            If rowStatus <> 0 Then
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & rowStatus & " , SMS_SendDate = getdate() Where SMS_ID = " & SMS_ID & " ")
            End If
        Next i
        myTable.Clear()
        myTable = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return strMsg
L0:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Marks the row being checked when another error occurred as failed (a failed status call
        ' only adds a line to the log). If the failure happens before the first row is read,
        ' SMS_ID is still 0.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & SMS_ID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & _
           Err.Description & vbCrLf
    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows through the ayantel IWebService proxy. Each sent row is marked
    ''' so the delivery method can later poll it by sms_rowID.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService3000Ahra(ByVal smsUserName As String,
                                                              ByVal smsPassword As String,
                                                              ByVal uNumber As String) As String

        Dim resultDesc As Long
        Dim result As String

        Dim ws As New IWebService

        ' The guard runs before On Error is set, so missing credentials or a missing sender number
        ' return a message without touching tbl_Sms.
        If String.IsNullOrEmpty(uNumber) OrElse String.IsNullOrEmpty(smsUserName) OrElse String.IsNullOrEmpty(smsPassword) Then
            Return "لطفا نام دامنه ، نام کاربر ، رمز عبور ، متن و شماره موبایل را بدرستی وارد نمائید"
        End If

        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim myTable As New DataTable
        Dim myTable1 As New DataTable
        ' Only rows with SMS_Status 0 are sent, oldest first, at most 50 per call. Rows left over
        ' are picked up by the next call.
        myTable = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If myTable.Rows.Count < 1 Then Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")

        Dim sms_Desc As String = ""
        Dim sms_Number As String
        Dim sms_ID As Long = 0
        Dim SmsStatus As String = ""
        Dim Msg As String = ""
        Dim smsOriginal As String = ""

        For i As Long = 0 To myTable.Rows.Count - 1

            sms_Desc = myTable.Rows(i).Item("SMS_DESC").ToString.Trim
            sms_Number = myTable.Rows(i).Item("SMS_Number").ToString.Trim
            sms_ID = Val(myTable.Rows(i).Item("SMS_ID").ToString.Trim)

            Dim aResult As ErrorHandler = ws.SendSmsInSpecificTime(smsUserName, smsUserName, smsPassword, sms_Desc, sms_Number, uNumber)


            ' The first rejected row ends the whole batch. That row and all later ones keep status
            ' 0 and are retried on the next call, and only the Persian error text is added to the
            ' log.
            If aResult.ExceptionType <> Exceptions.ExceptionTypes.None Then
                Msg &= aResult.PersianErrorMessage
                Exit For
            End If

            Msg &= "Successfull!" & vbCrLf

            smsOriginal = ""

            ' The returned ids are joined with commas, so {"5123","5124"} becomes "5123,5124".
            For ii As Integer = 0 To aResult.aReturnValue.Length - 1
                smsOriginal &= If(String.IsNullOrEmpty(smsOriginal), "", ",") & aResult.aReturnValue(ii)
            Next

            Msg &= smsOriginal & vbCrLf

            ' resultDesc is never assigned in this method and stays at its default of 0.
            result = SMS3000Result(resultDesc)

            ' Any value above 1000 is also reduced to 0, so through the IIf below the row gets
            ' SMS_FLAG 77.
            If resultDesc > 1000 Then resultDesc = 0

            ' Status 1 and flag 77 are exactly what the delivery method selects. Val reads only up
            ' to the first comma, so "5123,5124" stores 5123 in sms_rowID, and an empty return
            ' value stores 0, which the delivery query skips.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ," &
                       "SMS_FLAG = " & Val(IIf(resultDesc = 0, "77", resultDesc)) & "  ," &
                       "  SMS_SendDate = getdate() , SMS_Orginal = N'" & smsOriginal.Replace("'", "''") & "' , sms_rowID = " & Val(smsOriginal) & "   Where SMS_ID = " & sms_ID & " ")
            Msg &= result & vbCrLf & sms_Number & vbCrLf & sms_ID & vbCrLf & sms_Desc & vbCrLf
        Next i

        myTable.Clear()
        myTable = Nothing
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return Msg
' Error exit: the row being sent gets status and flag 2, or nothing matches if the error came
' before the first row was read (sms_ID is still 0). The log built so far is returned with the
' error text.
L0:
        myTable.Clear()
        myTable = Nothing

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & sms_ID & " ")

        Msg &= "Error To Send SMS To Server ...... " & sms_ID & sms_Number & vbCrLf & vbCrLf & Err.Description & vbCrLf
        Return Msg
    End Function

    ''' <summary>
    ''' Receives through IWebService as a DataTable and answers by first character like the other
    ''' receive methods. It adds "G"/"g" serial requests and an empty-body reply, and stores the
    ''' service's receive time as the occurred date.
    ''' </summary>
    Public Function ReciveMsgFrom3000Ahra(ByVal smsUserName As String,
                                    ByVal smsPassword As String,
                                    ByVal uNumber As String,
                                    ByVal UserCode As Long,
          Optional ByVal isRespnse As Boolean = False,
          Optional ByVal isResponseSerialDesc As String = "") As String

        ' The error handler is set before the guard here, so any exception, including a Nothing
        ' table from ReceiveSms, returns the error text from L0.
        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim msg As String = ""

        System.Windows.Forms.Application.DoEvents()

        Dim ws As New IWebService

        If String.IsNullOrEmpty(uNumber) OrElse String.IsNullOrEmpty(smsUserName) OrElse String.IsNullOrEmpty(smsPassword) Then
            Return "لطفا نام دامنه ، نام کاربر و رمز عبور را بدرستی وارد نمائید"
        End If

        Dim dt As DataTable = ws.ReceiveSms(uNumber, smsUserName, smsPassword, False)


        For i As Integer = 0 To dt.Rows.Count - 1

            ' The columns senderMobileNo, Body and m_RecieveToAhraTime must exist in the returned
            ' table. The time value is passed on as it is, not converted to a string.
            AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim,
                         dt.Rows(i)("Body").ToString.Trim,
                         999,
                         ClsPublic.FarsiCHDateLong(" "),
                         999,
                         dt.Rows(i)("m_RecieveToAhraTime"),
                         11, "", 0, 0, 0, 0, 0,
                         0)

            If isRespnse Then
                getSerialFromSerialList(dt.Rows(i)("Body").ToString.Trim,
                                        dt.Rows(i)("senderMobileNo").ToString.Trim,
                                        isResponseSerialDesc)
            End If

            msg &= "متن پیام : " & dt.Rows(i)("Body").ToString.Trim &
                 "  از شماره " & dt.Rows(i)("senderMobileNo").ToString.Trim & dt.Rows(i)("m_RecieveToAhraTime").ToString & vbCrLf

            ' The body is trimmed before its first character is taken, so leading spaces do not
            ' change the branch, and a body of only spaces reaches the "" case.
            Select Case Mid(dt.Rows(i)("Body").ToString.Trim, 1, 1)
                Case "?"

                    If CBool(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim RE_ID As String = Mid(dt.Rows(i)("Body").ToString.Trim, 2)

                        sms_Desc = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(RE_ID) & " ", sms_Desc, 7)

                        AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim, sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' The receipt status is changed with the whole body, and there is no Continue For.
                ' The loop simply proceeds to the next row.
                Case "@"

                    ChangeReciptStatus(dt.Rows(i)("senderMobileNo").ToString.Trim.Trim, dt.Rows(i)("Body").ToString.Trim.Trim, ClsPublic.FarsiCHDateLong(" "), Today)

                Case "0"

                    If CBool(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim areaCode As String = dt.Rows(i)("Body").ToString.Trim.Trim

                        sms_Desc = ReplaceFiledByName("tbl_Customer", " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) ", sms_Desc, 7)

                        AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim,
                                     sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                     PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' "#", "G" and "g" all mean a serial follows the first character. For example,
                ' "G12345" looks up PR_Serial N'12345'.
                Case "#", "G", "g"

                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim serialStr As String = Mid(dt.Rows(i)("Body").ToString.Trim, 2)

                        sms_Desc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serialStr.Replace("'", "''") & "' ", sms_Desc, 7)

                        AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim,
                                     sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                     PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If


                Case "*"

                ' An empty body gets the template from entry 148/8 sent unchanged, with no
                ' ReplaceFiledByName lookup.
                Case ""

                    If CBool(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim serialStr As String = dt.Rows(i)("Body").ToString.Trim.Trim

                        AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim,
                                     sms_Desc, 0, ClsPublic.FarsiCHDateLong(" "),
                                     PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

                ' Any other body is looked up whole as a serial, with no length or result-size
                ' checks.
                Case Else

                    If CBool(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                        Dim sms_Desc As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim serialStr As String = dt.Rows(i)("Body").ToString.Trim.Trim

                        sms_Desc = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & serialStr.Replace("'", "''") & "' ", sms_Desc, 7)

                        AddToSmsList(dt.Rows(i)("senderMobileNo").ToString.Trim,
                                     sms_Desc,
                                     0, ClsPublic.FarsiCHDateLong(" "),
                                     PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                    End If

            End Select


        Next

        System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." & vbCrLf & _
               msg & vbCrLf
L0:

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return "Error To Send SMS To Server ...... " & vbCrLf & _
               Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Maps a delivery status code to a fixed Persian label. The defined codes are -2, -1 and 0 to
    ''' 11, so 5 returns the "reached the handset" label.
    ''' </summary>
    Private Function GetFarsiDeliveryStatus(ByVal nDeliveryStatus As Integer) As String
        Dim strFarsiDeliveryStatus As String = ""
        Select Case nDeliveryStatus
            Case -1
                'مشکل در عدم موجود بودن یک کاربر
                strFarsiDeliveryStatus = "کاربر مورد نظر یافت نشد"
            Case -2
                'مشکل در پیدا نکردن شماره رهگیری
                strFarsiDeliveryStatus = "شماره رهگیری مورد نظر یافت نشد"
            Case 0
                'در انتظار ارسال به اپراتور
                strFarsiDeliveryStatus = "در انتظار ارسال به اپراتور"
            Case 1
                'ارسال شده به اپراتور
                strFarsiDeliveryStatus = "به اپراتور ارسال شده"
            Case 2
                'در انتظار ارسال به مخابرات
                strFarsiDeliveryStatus = "در انتظار ارسال به مخابرات"
            Case 3
                'ارسال شده به مخابرات
                strFarsiDeliveryStatus = "به مخابرات ارسال شده"
            Case 4
                'ارسال شده به بی تی اس
                strFarsiDeliveryStatus = "به بی تی اس ارسال شده"
            Case 5
                'رسیده به دستگاه تلفن همراه گیرنده
                strFarsiDeliveryStatus = "رسیده به گوشی"
            Case 6
                'مشکل در فرستادن اس ام اس به بی تی اس
                strFarsiDeliveryStatus = "در ارسال به بی تی اس ناکام مانده"
            Case 7
                'مشکل در فرستادن اس ام اس به مخابرات
                strFarsiDeliveryStatus = "در ارسال به مخابرات ناکام مانده"
            Case 8
                'نرسیده به دستگاه تلفن همراه گیرنده
                strFarsiDeliveryStatus = "نرسیده به گوشی"
            Case 9
                'لغو شده
                strFarsiDeliveryStatus = "کنسل شده"
            Case 10
                'در لیست سیاه شماره ها باشد
                strFarsiDeliveryStatus = "درلیست سیاه است"
            Case 11
                'برگشت پیامک
                strFarsiDeliveryStatus = "با خطا برگشته است"

            ' Every code outside the listed ones, including 12 and up or anything below -2, gets
            ' the "unknown" label.
            Case Else
                'Status not defined
                strFarsiDeliveryStatus = "نامشخص"
        End Select
        Return strFarsiDeliveryStatus
    End Function




End Class
