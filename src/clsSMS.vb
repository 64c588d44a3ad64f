Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.ServiceModel
Imports GsmComm.PduConverter
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports RestSharp
Imports GsmComm.GsmCommunication
Imports SMS_SERVICE.mdlMain

Partial Public Class clsSMS
    Inherits clsDataAccess
    ''' <summary>
    ''' Filled once in the constructor from the base configuration check flag; none of the methods
    ''' shown read it.
    ''' </summary>
    Dim isDeliverAcsReciptID As Boolean
    Sub New()
        ' The base data-access class is built with an empty string, and each query below goes
        ' through its ExecuteSQL, GetDataTable or GetDataTableFromRemoteServer.
        MyBase.New("")
        isDeliverAcsReciptID = ClsPublic.FillBaseConfig(179, 9, 0, clsPublics.baseConfigEnum.BC_Check)
    End Sub
    ''' <summary>
    ''' Queues one outgoing or received message as a tbl_SMS row with SMS_Flag 0 and SMS_TryCount 0,
    ''' and returns what ExecuteSQL returns. The sending methods below only pick up rows with
    ''' SMS_Status 0 (the default mStatus), so any other status keeps a row out of the send queue.
    ''' </summary>
    Public Function AddToSmsList(ByVal StrNumber As String, ByVal strDesc As String, _
                                 ByVal CustomerCode As Long, ByVal strDate As String, _
                                 ByVal EmplyCode As Long, mSMS_SendDate As Date, Optional ByVal mStatus As Integer = 0, Optional ByVal SMS_Orginal As String = "" _
                             , Optional ByVal SMS_ROWID As Long = 0L, Optional ByVal SMS_TYPE As Long = 0L, Optional ByVal SMS_RefID As Long = 0, Optional ByVal SMS_RefNO As Long = 0, Optional ByVal SMS_StatusID As Long = 0, Optional ByVal SMS_Line As Long = 0) As Boolean
        ' A trimmed number shorter than 6 characters is rejected before any SQL runs, so the
        ' caller gets False and no row is written.
        If StrNumber.Trim.Length < 6 Then
            Return False
        End If
        ' Normalises long or 10-digit numbers to a leading zero plus their last 10 digits. For
        ' example "9123456789" (10) and "+989123456789" (13) both become "09123456789". Lengths 6
        ' to 9 and exactly 11 are kept as given.
        If StrNumber.Trim.Length > 11 Or StrNumber.Trim.Length = 10 Then
            StrNumber = "0" & Microsoft.VisualBasic.Right(StrNumber.Trim, 10)
        End If
        ' Default insert: SMS_SendDate is the server's getdate() at insert time, and mSMS_SendDate
        ' is ignored. Quotes in the number and in SMS_Orginal are doubled so they stay inside
        ' their SQL literals.
        Dim str As String = "Insert Into tbl_SMS (SMS_Number,SMS_DESC,SMS_Flag,SMS_Date,SMS_SendDate,SMS_TryCount,CU_ID,EM_ID,SMS_Status , SMS_Orginal , SMS_ROWID ,SMS_TYPE,SMS_RefID,SMS_RefNO,SMS_StatusID , SMS_LINE) " & _
      " Values ( N'" & StrNumber.Replace("'", "''") & "' , N'" & ClsPublic.CheckTrim(strDesc) & "' ,0 , N'" & _
      ClsPublic.FarsiCHDateLong(strDate) & "' , getdate() ,0,  " & CustomerCode & "  ,  " & EmplyCode & "  , " & mStatus & " ,  '" & Replace(SMS_Orginal, "'", "''") & "' , " & SMS_ROWID & "  , " & SMS_TYPE & "  , " & SMS_RefID & "  , " & SMS_RefNO & "  , " & SMS_StatusID & "  , " & SMS_Line & "    ) ; "
        ' Only when a positive SMS_ROWID is given does the caller's mSMS_SendDate replace
        ' getdate(). It is written as a yyyy/MM/dd string, so its time of day is dropped.
        If SMS_ROWID > 0 Then
            str = "Insert Into tbl_SMS (SMS_Number,SMS_DESC,SMS_Flag,SMS_Date,SMS_SendDate,SMS_TryCount,CU_ID,EM_ID,SMS_Status , SMS_Orginal , SMS_ROWID ,SMS_TYPE,SMS_RefID,SMS_RefNO,SMS_StatusID , SMS_LINE ) " & _
           " Values ( N'" & StrNumber.Replace("'", "''") & "' , N'" & ClsPublic.CheckTrim(strDesc) & "' ,0 , N'" & _
           ClsPublic.FarsiCHDateLong(strDate) & "' , '" & mSMS_SendDate.ToString("yyyy/MM/dd") & "' ,0,  " & CustomerCode & "  ,  " & EmplyCode & "  , " & mStatus & " ,  '" & Replace(SMS_Orginal, "'", "''") & "' , " & SMS_ROWID & "  , " & SMS_TYPE & "  , " & SMS_RefID & "  , " & SMS_RefNO & "  , " & SMS_StatusID & "   , " & SMS_Line & "   ) ; "
        End If
        Return ExecuteSQL(str)
    End Function
    Public Function RemoveFromSmsList(ByVal SMS_ID As Long) As Boolean
        ' Removes the row outright, unlike DeactiveFromSmsList, which keeps it.
        Return ExecuteSQL("Delete tbl_sms Where SMS_ID = " & SMS_ID & " ; ")
    End Function
    Public Function DeactiveFromSmsList(ByVal SMS_ID As Long, ByVal CustomerID As Long) As Boolean
        ' Status and flag 3 take the row out of the send queue (status 0) and out of delivery
        ' polling (flag 77) while keeping it in the table. The CustomerID argument is stored in
        ' the EM_ID column.
        Return ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 3  , SMS_Status= 3 , SMS_SendDate = getdate() , EM_ID = " & CustomerID & " " & _
  " Where SMS_ID = " & SMS_ID & " ")
    End Function
    ''' <summary>
    ''' Stores each unread received message as a tbl_SMS row with status 11, so the send methods
    ''' never pick it up. The alert and unicode arguments are not used here.
    ''' </summary>
    Public Function ReciveSmsFromListByGsmModem(ByVal comm As GsmCommMain, ByVal alert As Boolean, ByVal unicode As Boolean) As Boolean
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Passing True makes GetMessageStorage return "ME", so only the modem's own memory is read
        ' and not the SIM.
        Dim messageStorage As String = GetMessageStorage(True)
        Dim publics As New clsPublics()

        Dim messages As DecodedShortMessage() = comm.ReadMessages( _
                                              GsmComm.GsmCommunication.PhoneMessageStatus.ReceivedUnread, messageStorage)
        For Each message As DecodedShortMessage In messages
            ' Customer and employee codes are both 999. SMS_ROWID is left at 0, so AddToSmsList
            ' takes the default branch and ignores the message timestamp passed here; the send
            ' date becomes the server time of the insert.
            AddToSmsList(CType(message.Data, SmsDeliverPdu).OriginatingAddress.ToString(), message.Data.UserDataText.ToString(), 999, ClsPublic.FarsiCHDateLong(" "), 999, message.Data.GetTimestamp.ToDateTime, 11)
        Next
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return True
    End Function
    ''' <summary>
    ''' Maps True to "ME" and False to "SM", the storage names handed to GsmCommMain.ReadMessages.
    ''' </summary>
    Private Function GetMessageStorage(ByVal isPhone As Boolean) As String
        Dim messageStorage As String = String.Empty
        If (Not isPhone) Then
            messageStorage = "SM"
        End If
        If (isPhone) Then
            messageStorage = "ME"
        End If
        If messageStorage.Length = 0 Then
            Throw New ApplicationException("Unknown message storage.")
        End If
        Return messageStorage
    End Function
    ''' <summary>
    ''' Sends at most one pending row through the GSM modem per call and returns a log text. On
    ''' success the row is stamped with LineNumber, flag 1 and status 1. On any exception the port
    ''' is closed and the row being handled gets status 2.
    ''' </summary>
    Public Function sendSmsFromListByGsmModem(ByVal comm As GsmCommMain, ByVal alert As Boolean, ByVal unicode As Boolean, ByVal LineNumber As Integer) As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim msg As String, searchesTable As New DataTable
        Dim stro, stroRet As String
        Dim TempID As Long
        stro = ""
        stroRet = ""
        Dim OPT As Integer
        Dim SMS As SmsSubmitPdu
        Try


            ' Top 1 ordered by SMS_ID means the oldest pending row is sent first, and the caller
            ' must call again for the next one.
            Dim str As String = "Select Top 1  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; "
            ' When the base configuration check is on, rows are split between lines. For example,
            ' with configured code 2, a call with LineNumber 2 takes only rows whose SMS_LINE is
            ' 2, while a call with LineNumber 1 takes every pending row whose SMS_LINE is not 2.
            If CBool(ClsPublic.FillBaseConfig(7, 3, 0, clsPublics.baseConfigEnum.BC_Check)) Then
                If CInt(ClsPublic.FillBaseConfig(7, 3, 0, clsPublics.baseConfigEnum.BC_Code)) = LineNumber Then
                    str = "Select Top 1  * from tbl_Sms Where SMS_Status = 0 And SMS_LINE = " & LineNumber & " Order By SMS_ID ; "
                Else
                    str = "Select Top 1  * from tbl_Sms Where SMS_Status = 0 And SMS_LINE <> " & CInt(ClsPublic.FillBaseConfig(7, 3, 0, clsPublics.baseConfigEnum.BC_Code)) & " Order By SMS_ID ; "
                End If
            End If


            searchesTable = GetDataTable(str)
            If searchesTable.Rows.Count < 1 Then
                ' An empty queue returns a status text with today's date and touches no row, so
                ' the catch block's status-2 update does not run.
                Return " پیامی برای ارسال پیدا نشد " & Today.ToString
            End If
            For i = 0 To searchesTable.Rows.Count - 1
                msg = searchesTable.Rows(i)("SMS_DESC").ToString.Trim
                Dim Mobile As String = searchesTable.Rows(i)("SMS_Number").ToString.Trim
                Dim msgID As Long = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)
                ' Copied out of the loop so the catch block knows which row to mark failed.
                TempID = msgID
                If comm.IsOpen() = False Then
                    comm.Open()
                End If
                'Send Sms
                If alert = False And unicode <> False Then
                    ' The two flags map to separate bits of the byte given to SmsSubmitPdu:
                    ' unicode alone gives 8, alert alone gives 16, both give 24 (8 + 16), and
                    ' neither gives 0.
                    OPT = 8
                ElseIf alert = True And unicode = False Then
                    OPT = 16
                ElseIf alert = True And unicode <> False Then
                    OPT = 24
                Else
                    OPT = 0
                End If
                ' Prepared before the send so that, if SendMessage throws, the returned error text
                ' names this message and number.
                stroRet = " نمی تواند پیام را با متن :" & msg & " به شماره :  " & Mobile & " ارسال نماید " & Today.ToString
                SMS = New SmsSubmitPdu(msg, Mobile, "", CByte(OPT))
                If comm.IsOpen() = False Then
                    comm.Open()
                End If


                ' A port that is open but not connected to the phone is turned into an exception.
                ' The catch block then closes the port and marks the row with status 2.
                If comm.IsConnected Then
                    comm.SendMessage(SMS)
                Else
                    Throw New ApplicationException("Phone is not connected.")
                End If
                ' Pauses two seconds after each send, so the modem has finished before the next
                ' call. The database update below runs only after this pause.
                Thread.Sleep(2000)
                stro = stro & "پیام مورد نظر :" & msg & " به شماره :  " & Mobile & " ارسال شد " & Today.ToString & vbCrLf
                ExecuteSQL("Update tbl_Sms Set  SMS_LINE = " & LineNumber & "  ,  SMS_FLAG = 1  , SMS_Status= 1 , SMS_SendDate = getdate() " & _
          " Where SMS_ID = " & msgID & " ")
            Next

            searchesTable.Clear()
            searchesTable = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Return stro
        Catch ex As Exception
            ' The port is closed on any error, so the next call reopens it through the IsOpen
            ' check at the start of the loop.
            comm.Close()
            searchesTable.Clear()
            searchesTable = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
 " Where SMS_ID = " & TempID & " ")
            ' Err.Description carries the caught exception's message, and stroRet adds the text
            ' prepared before the send.
            Return Err.Description & vbCrLf & "  " & stroRet
        End Try
    End Function


    ''' <summary>
    ''' Pushes up to 20 pending rows, oldest first, into a remote SQL Server through a stored
    ''' procedure, one row per call. Each reply's first cell is collected in the returned text. Each
    ''' pushed row gets status 1, but its flag is left unchanged.
    ''' </summary>
    Public Function sendSmsFromListBySqlWeb(ByVal StrServer As String, ByVal smsUserCode As Integer, ByVal BrandCode As Integer) As String
        ' Old-style handler: any runtime error jumps to L0, which marks the current TempID with
        ' status 2 and returns a fixed error text.
        On Error GoTo L0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim searchesTable, tmpDT As New DataTable
        Dim TmpRahyab As String
        Dim TempID As Long


        searchesTable = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If searchesTable.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim msg, Mobile As String
        msg = ""
        Mobile = ""
        TempID = 0
        Dim cntRemote As New SqlConnection(StrServer)
        cntRemote.Open()
        TmpRahyab = ""
        ' If the connection is not open after Open, the loop is skipped and an empty string is
        ' returned, and every row keeps status 0.
        If cntRemote.State = ConnectionState.Open Then

            For i = 0 To searchesTable.Rows.Count - 1
                msg = searchesTable.Rows(i)("SMS_DESC").ToString.Trim
                Mobile = searchesTable.Rows(i)("SMS_Number").ToString.Trim
                TempID = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)


                ' Brand codes 5 and 7 call the same procedure and differ only in the extra
                ' @SmsNumberInc argument. For any other code, tmpDT is still the empty table
                ' created at its declaration, so Rows(0) below raises and control jumps to L0.
                Select Case BrandCode
                    Case 5
                        tmpDT = GetDataTableFromRemoteServer("exec Ict.S_SmsList_Save   @User_ID  = " & smsUserCode & "     ,  @MobileNumber =  N'" & Mobile.ToString.Trim.Replace("'", "''") & "'    , @Message =  N'" & msg.ToString.Trim.Replace("'", "''") & "',  @DateTime =   Null , @AfterMinute =  1     ", cntRemote)
                    Case 7
                        tmpDT = GetDataTableFromRemoteServer("exec Ict.S_SmsList_Save   @User_ID  = " & smsUserCode & "     ,  @MobileNumber =  N'" & Mobile.ToString.Trim.Replace("'", "''") & "'    , @Message =  N'" & msg.ToString.Trim.Replace("'", "''") & "',  @DateTime =  Null, @AfterMinute =  1 , @SmsNumberInc =  2  ", cntRemote)
                End Select

                ' Reads the first cell of the first result row; a procedure that returns no rows
                ' raises here and sends control to L0.
                TmpRahyab = TmpRahyab & tmpDT.Rows(0)(0).ToString.Trim & vbCrLf
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 , SMS_SendDate = getdate() Where SMS_ID = " & TempID & " ")

            Next

        End If
        cntRemote.Close()

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return TmpRahyab
L0:
        ' Checks for Nothing because the jump to L0 can come before the connection object is
        ' created.
        If cntRemote IsNot Nothing Then cntRemote.Close()

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
 " Where SMS_ID = " & TempID & " ")
        Return "Error To Send SMS To Server ...... "

    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows, oldest first, through the web service proxy, one call per row.
    ''' Each row is then marked with status 1, flag 77 and the id parsed from the reply. Flag 77
    ''' together with a positive sms_rowID is what ReciveMsgDeliveryFromRahyabAccount later selects
    ''' for delivery checks. Finally the account credit is appended to the returned log.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService1000(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String

        Dim TmpRahyab, TempSending As String
        Dim TempID As Long
        Dim SmsService = New ir.sms1000.smspro
        On Error GoTo L0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim searchesTable, tmpDT As New DataTable


        searchesTable = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If searchesTable.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim msg, Mobile As String
        msg = ""
        Mobile = ""
        TempID = 0
        TempSending = ""
        Dim retID As Long
        retID = 0
        TmpRahyab = ""

        For i = 0 To searchesTable.Rows.Count - 1
            msg = searchesTable.Rows(i)("SMS_DESC").ToString.Trim
            Mobile = searchesTable.Rows(i)("SMS_Number").ToString.Trim
            TempID = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)


            TempSending = SmsService.doSendSMS(smsUserName.Trim, smsPassword, uNumber, Mobile, msg, True, False, True)
            retID = 0
            ' Extracts a number between the first ">" and the following "<". For example, with
            ' "<r>12345</r>", ">" is at 3 so retID becomes 4, and "<" is at 9. Mid then takes 8
            ' characters from position 4, giving "12345</r", and Val stops at "<", leaving 12345.
            If TempSending.Length > 5 Then
                retID = InStr(1, TempSending, ">", CompareMethod.Text) + 1
                If retID > 0 And InStr(retID, TempSending, "<", CompareMethod.Text) - 1 > 0 And TempSending.Trim.Length > 0 Then
                    retID = Val(Mid(TempSending, retID, InStr(retID, TempSending, "<", CompareMethod.Text) - 1))
                End If
            End If


            ' The row is marked sent after each reply, whatever the reply contains, so only an
            ' error raised by the call itself leads to L0 and status 2.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1  , sms_FLAG =  77 , SMS_SendDate = getdate() , sms_rowID = " & retID & "   Where SMS_ID = " & TempID & " ")
            TmpRahyab = TmpRahyab & TempSending & vbCrLf & Mobile & vbCrLf & TempID & vbCrLf & msg & vbCrLf

        Next
        ' Every row is written: an error in the credit request below marks none of them failed.
        TempID = 0
        Dim creditss As Long
        creditss = 0
        Dim infoText As String = ""
        ' getInfo reports success as its Boolean result and fills creditss for the log. On False,
        ' only a label with no figure is appended.
        If SmsService.getInfo(smsUserName.Trim, smsPassword, creditss, infoText) = True Then
            TmpRahyab = TmpRahyab & " مانده حساب اعتباری پیام کوتاه :  " & creditss & vbCrLf
        Else
            TmpRahyab = TmpRahyab & "اعتبار شما "
        End If
        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return TmpRahyab
L0:

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' TempID is the row being sent when the error occurred, so rows already updated inside the
        ' loop keep their status 1.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
            " Where SMS_ID = " & TempID & " ")
        TmpRahyab = TmpRahyab & "Error To Send SMS To Server ...... " & TempID & Mobile & vbCrLf & vbCrLf & Err.Description & vbCrLf & TempSending
        Return TmpRahyab

    End Function

    ''' <summary>
    ''' Follows the same loop as sendSmsFromListBySqlWebService1000, with a different service proxy.
    ''' It also appends the text between ReturnIDs tags from each reply, and finally the account
    ''' info string returned by doGetInfo.
    ''' </summary>
    Public Function sendSmsRahyabBulk(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String

        Dim TmpRahyab, TempSending As String
        Dim TempID As Long
        Dim SmsService = New ir.rahyabbulk.sms
        On Error GoTo L0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim searchesTable, tmpDT As New DataTable
        searchesTable = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If searchesTable.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim msg, Mobile As String
        msg = ""
        Mobile = ""
        TempID = 0
        TempSending = ""
        Dim retID As Long
        retID = 0
        TmpRahyab = ""

        For i = 0 To searchesTable.Rows.Count - 1
            msg = searchesTable.Rows(i)("SMS_DESC").ToString.Trim
            Mobile = searchesTable.Rows(i)("SMS_Number").ToString.Trim
            TempID = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)


            TempSending = SmsService.doSendSMS(smsUserName.Trim, smsPassword, uNumber, Mobile, msg, True, False, True, "")
            retID = 0
            ' Same first ">" to next "<" parse as in sendSmsFromListBySqlWebService1000; Val keeps
            ' only the leading digits after ">".
            If TempSending.Length > 5 Then
                retID = InStr(1, TempSending, ">", CompareMethod.Text) + 1
                If retID > 0 And InStr(retID, TempSending, "<", CompareMethod.Text) - 1 > 0 And TempSending.Trim.Length > 0 Then
                    retID = Val(Mid(TempSending, retID, InStr(retID, TempSending, "<", CompareMethod.Text) - 1))
                End If
            End If


            ' The capture is greedy, so it spans from the first opening tag to the last closing
            ' tag. With no match, Groups(1).Value is an empty string and only a line break is
            ' added.
            Dim expr As New Regex("<ReturnIDs>(.*)</ReturnIDs>")
            TmpRahyab = TmpRahyab & expr.Match(TempSending).Groups(1).Value & vbCrLf
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1  , sms_FLAG =  77 , SMS_SendDate = getdate() , sms_rowID = " & retID & "   Where SMS_ID = " & TempID & " ")
            TmpRahyab = TmpRahyab & TempSending & vbCrLf & Mobile & vbCrLf & TempID & vbCrLf & msg & vbCrLf

        Next
        ' Every row is written: an error in the credit request below marks none of them failed.
        TempID = 0
        ' Runs after TempID is reset, so a failure here sends control to L0 without marking any
        ' loop row failed.
        TmpRahyab = TmpRahyab & SmsService.doGetInfo(smsUserName.Trim, smsPassword)

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return TmpRahyab
L0:

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
            " Where SMS_ID = " & TempID & " ")
        TmpRahyab = TmpRahyab & "Error To Send SMS To Server ...... " & TempID & Mobile & vbCrLf & vbCrLf & Err.Description & vbCrLf & TempSending
        Return TmpRahyab

    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows one by one through another web service, mapping each numeric
    ''' result to a label in the log. Rows whose result is neither 1 nor 5 keep status 0, so the
    ''' next call sends them again.
    ''' </summary>
    Public Function sendSmsONLINE(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String

        Dim TmpRahyab, TempSending As String
        Dim TempID As Long
        Dim SmsService = New ir.smsonline.Send
        On Error GoTo L0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Passed to SendSms for each row; after the call, the first element is read as the
        ' provider's id for the message.
        Dim TempAliass() As String = Nothing
        Dim TempStatus() As SByte = Nothing
        Dim searchesTable, tmpDT As New DataTable
        searchesTable = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If searchesTable.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim msg, Mobile As String
        msg = ""
        Mobile = ""
        TempID = 0
        TempSending = ""
        TmpRahyab = ""

        For i = 0 To searchesTable.Rows.Count - 1
            msg = searchesTable.Rows(i)("SMS_DESC").ToString.Trim
            Mobile = searchesTable.Rows(i)("SMS_Number").ToString.Trim
            TempID = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)


            ' Each call carries a one-element recipient array, so there is exactly one number per
            ' request.
            Dim res As Integer = SmsService.SendSms(smsUserName.Trim, smsPassword, New String() {Mobile}, uNumber, msg, False, "", TempAliass, TempStatus)
            ' Results without a case here (for example 6 or 7) add no label, only the number and
            ' message lines below.
            Select Case res
                Case -1
                    TmpRahyab = TmpRahyab & "Send Code Is mistake"
                Case 0
                    TmpRahyab = TmpRahyab & "InvalidUserPass"
                Case 1
                    TmpRahyab = TmpRahyab & "Successfull"
                Case 2
                    TmpRahyab = TmpRahyab & "NoCredit"
                Case 3
                    TmpRahyab = TmpRahyab & "DailyLimit"
                Case 4
                    TmpRahyab = TmpRahyab & "SendLimit"
                Case 5
                    TmpRahyab = TmpRahyab & "InvalidNumber"
                Case 8
                    TmpRahyab = TmpRahyab & "Expired"
                Case 9
                    TmpRahyab = TmpRahyab & "Blocked"
            End Select
            ' Result 5 (labelled InvalidNumber) is marked as sent with flag 77 as well, so such a
            ' number is not retried. Val(TempAliass(0)) raises if the array was not filled, which
            ' sends control to L0.
            If res = 1 Or res = 5 Then
                ExecuteSQL("Update tbl_Sms Set SMS_Status = 1  , sms_FLAG =  77 , SMS_SendDate = getdate() , sms_rowID = " & Val(TempAliass(0)) & "   Where SMS_ID = " & TempID & " ")
            End If
            TmpRahyab = TmpRahyab & Mobile & vbCrLf & "   " & vbCrLf & TempID & vbCrLf & "   " & msg & vbCrLf
        Next

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return TmpRahyab
L0:

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
            " Where SMS_ID = " & TempID & " ")
        TmpRahyab = TmpRahyab & "Error To Send SMS To Server ...... " & TempID & Mobile & vbCrLf & vbCrLf & Err.Description & vbCrLf & TempSending
        Return TmpRahyab

    End Function


    ''' <summary>
    ''' Polls delivery status for up to 20 of the newest sent rows (status 1, positive sms_rowID,
    ''' flag 77). The numeric delivery code is written into SMS_FLAG, which replaces 77, so a
    ''' checked row normally drops out of the next poll.
    ''' </summary>
    Public Function ReciveMsgDeliveryFromRahyabAccount(ByVal smsUserName As String, ByVal smsPassword As String) As String

        Dim TmpRahyab, TempSending As String
        Dim TempID, retID As Long
        Dim SmsService = New ir.smsonline.Send
        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        TempID = 0
        TmpRahyab = ""
        ' DoEvents lets the message loop run, so the window keeps repainting while the database is
        ' queried and later while each GetDelivery call is made.
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim searchesTable, tmpDT As New DataTable
        searchesTable = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")
        ' An empty result returns the same "nothing found" text the send methods use, and no row
        ' is touched.
        If searchesTable.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        Dim responsCode As Long
        responsCode = 0
        For i = 0 To searchesTable.Rows.Count - 1
            retID = Val(searchesTable.Rows(i)("sms_rowID").ToString.Trim)
            TempID = Val(searchesTable.Rows(i)("SMS_ID").ToString.Trim)


            ' A failed lookup is logged and the row is skipped, leaving its flag at 77, so the
            ' next poll retries it. The handler is restored to L0 on both paths.
            On Error Resume Next
            TempSending = SmsService.GetDelivery(retID)
            If Err.Number <> 0 Then
                TmpRahyab = TmpRahyab & Err.Description & "    " & TempID & " " & retID & vbCrLf
                Err.Clear()
                On Error GoTo L0
                Continue For
            End If
            On Error GoTo L0
            ' Val returns 0 for a non-numeric reply, and that 0 is then written as the row's
            ' SMS_FLAG.
            responsCode = Val(TempSending)
            Application.DoEvents()

            ' One second between lookups, paced on the calling thread.
            Thread.Sleep(1000)
            TmpRahyab = TmpRahyab & TempSending & " آخرین وضعیت: " & SmsResultRahyanAccount(responsCode) & "    " & TempID & " " & retID & vbCrLf

            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & responsCode & " , SMS_SendDate = getdate() Where SMS_ID = " & TempID & " ")

        Next

        searchesTable.Clear()
        searchesTable = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return TmpRahyab
L0:
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Reached only for errors outside GetDelivery, for example the database update. The row
        ' being handled gets status 2 and flag 2, which takes it out of later polls.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() " & _
 " Where SMS_ID = " & TempID & " ")
        Return "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf
    End Function
End Class
