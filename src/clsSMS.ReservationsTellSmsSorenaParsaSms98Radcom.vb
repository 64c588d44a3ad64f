Imports ADODB
Imports PDUConverter
Imports GSMCommunication
Imports GSMCommunication.Lib
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports SMS_SERVICE.ir.tellsms
Imports RestSharp
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Handles an incoming SMS whose text names a reservation and a new status. It applies the
    ''' status to tbl_Reserv and can queue an acknowledgement. It returns True only when an update
    ''' was issued. The text is one leading character (skipped, whatever it is), then the
    ''' reservation ID, a dash, and the status number.
    ''' </summary>
    Public Function ChangeReciptStatus(ByVal mStrNumber As String, ByVal mStrDesc As String, ByVal mstrDate As String, ByVal mStrDateEng As Date) As Boolean
        Dim mDtTempR As DataTable
        Dim mLongReID, mLongCUID2 As Long
        Dim mStrLastDesc, mStrCustLastMobile As String
        Dim mClsGeneral As New clsGeneral
        Dim mIntflag, mIntSta As Integer

        Dim mLngFinglishCH As Long

        ' Example "#1234-7": Mid from 2 gives "1234-7", and the dash is at position 5 of that
        ' substring. If there is no dash after the first character, the message is rejected before
        ' any database work.
        mLngFinglishCH = InStr(Mid(mStrDesc, 2), "-")
        If mLngFinglishCH = 0 Then
            ChangeReciptStatus = False
            Exit Function
        End If
        ' Takes the characters between the first character and the dash, so dash position 5 gives
        ' Mid(desc, 2, 4) = "1234" and ID 1234. Val turns non-digits into 0, which the next check
        ' rejects along with any ID below 10.
        mLongReID = Val(Mid(mStrDesc, 2, mLngFinglishCH - 1))
        If mLongReID < 10 Then
            ChangeReciptStatus = False
            Exit Function
        End If

        mDtTempR = New DataTable
        ' Only reservations whose RE_PayDate is still empty qualify. A reservation that was given
        ' a pay date (see statuses 7 and 8 below) stops accepting status messages.
        mDtTempR = GetDataTable("SELECT RE_ID , CU_ID2 FROM tbl_Reserv Where RE_ID = " & mLongReID & "  And RE_PayDate = ''  ; ")
        If mDtTempR.Rows.Count < 1 Then
            mDtTempR.Clear()
            mDtTempR = Nothing
            ChangeReciptStatus = False
            Exit Function
        End If
        mLongCUID2 = Val(mDtTempR.Rows(0).Item("CU_ID2"))
        mStrCustLastMobile = mClsGeneral.FindCustomerMobile(mLongCUID2)
        mStrLastDesc = mClsGeneral.FindCustomerName(mLongCUID2)
        ' Sender and customer numbers are compared on their last nine characters, so differently
        ' prefixed forms of one number agree. For example, "+989121234567" and "09121234567" both
        ' end in "121234567". Any other sender is refused.
        If Right(mStrNumber.Trim(), 9) <> Right(mStrCustLastMobile.Trim(), 9) Then
            ChangeReciptStatus = False
            Exit Function
        End If
        ' Reads everything after the dash: in "#1234-7" that is Mid(desc, 7) = "7". Val stops at
        ' the first non-digit, so "7x" gives 7, and a missing or non-numeric status gives 0.
        mIntSta = Val(Mid(mStrDesc, mLngFinglishCH + 2))


        ' Each case writes CU_LastUser and the RE_LastDate/RE_LastTime stamps. The cases differ in
        ' which end and pay columns they set. Every non-zero status leads to an update and a True
        ' result.
        Select Case mIntSta
            ' Status 0, which is also what an unreadable status becomes, changes nothing and
            ' returns False.
            Case 0
                ChangeReciptStatus = False
                Exit Function
            ' Both codes are stored as status 18. Pay time and end time both take the message's
            ' own time, and the end dates come from the message date. RE_PayDate is left empty, so
            ' the reservation can still receive later status messages.
            Case 6, 18
                Dim mStrTime As String
                mStrTime = ClsPublic.FarsiCHTime(Format(mStrDateEng, "HH:mm"))
                ExecuteSQL("UPDATE tbl_Reserv Set  CU_LastUser = " & mLongCUID2 & "  , Re_PayTime = '" & mStrTime & "' , Re_EndTime  = '" & mStrTime & "' ,  " & _
                           "RE_EndDate = '" & ClsPublic.FarsiCHDateLong(mstrDate) & "' ,   Re_EndDateEng = '" & mStrDateEng.ToString("yyyy/MM/dd") & "' ,  " & _
                           "RE_Status = 18 , " & _
                           "RE_LastDate = N'" & ClsPublic.FarsiCHDateLong(" ") & "' , " & _
                           "RE_LastTime = N'" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "'  " & _
                           "WHERE RE_ID = " & mLongReID & "   ")

                ' The acknowledgement goes back to the sending number. It names the customer and
                ' echoes the received text. It is queued only when isDeliverAcsReciptID is set.
                If (isDeliverAcsReciptID = True) Then

                    AddToSmsList(mStrNumber.Trim(), " نماینده محترم  " & mStrLastDesc &
                         "  پیام شما دریافت و کار شماره " & mStrDesc.Trim() & " بسته شد" & " - با تشکر ", 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                End If

            ' The status is stored as sent. Unlike the other cases, this one also fills RE_PayDate
            ' and Re_PayDateEng; once RE_PayDate holds a non-empty value, the lookup above no
            ' longer finds this reservation. Re_EndTime takes the current clock time, while
            ' Re_PayTime takes the message time.
            Case 7, 8
                Dim mStrTime As String
                mStrTime = ClsPublic.FarsiCHTime(Format(mStrDateEng, "HH:mm"))
                ExecuteSQL("UPDATE tbl_Reserv Set   CU_LastUser = " & mLongCUID2 & "  , Re_PayTime = '" & mStrTime & "' , Re_EndTime  = '" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "' , " & _
                           " RE_EndDate = '" & ClsPublic.FarsiCHDateLong(mstrDate) & "' , Re_PayDateEng = '" & mStrDateEng.ToString("yyyy/MM/dd") & "'  " & _
                           ", Re_EndDateEng = '" & mStrDateEng.ToString("yyyy/MM/dd") & "' , " & _
                           "RE_PayDate = '" & ClsPublic.FarsiCHDateLong(mstrDate) & "' ,  " & _
                           "RE_Status = " & mIntSta & " , " & _
                           "RE_LastDate = N'" & ClsPublic.FarsiCHDateLong(" ") & "' , " & _
                           "RE_LastTime = N'" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "'  " & _
                           "WHERE RE_ID = " & mLongReID & "   ")

                If (isDeliverAcsReciptID = True) Then

                    AddToSmsList(mStrNumber.Trim(), " نماینده محترم  " & mStrLastDesc &
                         "  پیام شما دریافت و کار شماره " & mStrDesc.Trim() & " بسته شد" & " - با تشکر ", 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                End If

            ' Writes the same end columns as statuses 7 and 8 and stores the status as sent. No
            ' pay date is written, so the reservation keeps accepting messages.
            Case 9, 30

                Dim mStrTime As String
                mStrTime = ClsPublic.FarsiCHTime(Format(mStrDateEng, "HH:mm"))
                ExecuteSQL("UPDATE tbl_Reserv Set   CU_LastUser = " & mLongCUID2 & "  , Re_PayTime = '" & mStrTime & "' , Re_EndTime  = '" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "' , " & _
                           " RE_EndDate = '" & ClsPublic.FarsiCHDateLong(mstrDate) & "' , " & _
                           " Re_EndDateEng = '" & mStrDateEng.ToString("yyyy/MM/dd") & "'  ,  " & _
                           "RE_Status = " & mIntSta & " , " & _
                           "RE_LastDate = N'" & ClsPublic.FarsiCHDateLong(" ") & "' , " & _
                           "RE_LastTime = N'" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "'  " & _
                           "WHERE RE_ID = " & mLongReID & "   ")

                If (isDeliverAcsReciptID = True) Then

                    AddToSmsList(mStrNumber.Trim(), " نماینده محترم  " & mStrLastDesc &
                         "  پیام شما دریافت و کار شماره " & mStrDesc.Trim() & " بسته شد" & " - با تشکر ", 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                End If

            ' Any other non-zero status changes only RE_Status and the last-user/last-date stamps,
            ' leaving the end and pay columns untouched. Its acknowledgement uses "changed"
            ' wording instead of "closed".
            Case Else
                ExecuteSQL("UPDATE tbl_Reserv Set    CU_LastUser = " & mLongCUID2 & "  ,  " & _
                            "RE_Status = " & mIntSta & " , " & _
                            "RE_LastDate = N'" & ClsPublic.FarsiCHDateLong(" ") & "' , " & _
                            "RE_LastTime = N'" & ClsPublic.FarsiCHTime(VB6.Format(Now, "HH:mm")) & "'  " & _
                            "WHERE RE_ID = " & mLongReID & "   ")

                If (isDeliverAcsReciptID = True) Then

                    AddToSmsList(mStrNumber.Trim(), " نماینده محترم  " & mStrLastDesc &
                            "  پیام شما دریافت و کار شماره " & mStrDesc.Trim() & " تغییر داده شد" & " - با تشکر ", 0, ClsPublic.FarsiCHDateLong(" "), mdlMain.PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
                End If

        End Select
        mDtTempR.Clear()
        mDtTempR = Nothing
        ChangeReciptStatus = True

    End Function

    ''' <summary>
    ''' Sends up to 50 pending tbl_Sms rows (SMS_Status = 0, lowest SMS_ID first) through the
    ''' web-service proxy. It returns a text report listing the provider reply, number, ID and
    ''' message for each row. Rows left at status 0 are picked up by the next call.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceTellSms(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim mStrMessage, mStrNumber, resultTRVV As String
        Dim mDataTableReciver As DataTable
        Dim sendSmsObj As New ir.tellsms.SendSMS
        Dim SMSPARTS As Integer
        Dim FlaSh, mLngSmsId, CounT As Long
        Dim Int64Kol As Long

        ' Any error jumps to Saree0, which marks as failed only the row whose ID was read last.
        ' Rows already handled keep status 1, and rows not yet reached stay pending.
        On Error GoTo Saree0
        Cursor.Current = Cursors.WaitCursor
        mDataTableReciver = New DataTable
        mDataTableReciver = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDataTableReciver.Rows.Count < 1 Then
            sendSmsFromListBySqlWebServiceTellSms = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If


        mStrMessage = ""
        mStrNumber = ""
        mLngSmsId = 0
        resultTRVV = ""
        CounT = 0
        sendSmsFromListBySqlWebServiceTellSms = ""
        For Int64Kol = 0 To mDataTableReciver.Rows.Count - 1
            FlaSh = 0
            mStrMessage = mDataTableReciver.Rows(Int64Kol).Item("SMS_DESC").ToString.Trim()
            mStrNumber = mDataTableReciver.Rows(Int64Kol).Item("SMS_Number").ToString.Trim()

            mLngSmsId = Val(mDataTableReciver.Rows(Int64Kol).Item("SMS_ID").ToString.Trim())

            ' The reply text is not inspected. It only goes into the report, and the row is marked
            ' sent below whatever the reply says.
            resultTRVV = sendSmsObj.Send_Sms5(smsUserName,
                                                    smsPassword, mStrNumber, uNumber,
                                                    mStrMessage, 6, True, 2, Date.Now, False)



            ' Status 1 takes the row out of the pending set. sms_rowID receives CounT, which stays
            ' 0 in this method.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = 77 " & _
                        "  ,  SMS_SendDate = getdate() , sms_rowID = " & CounT & "   Where SMS_ID = " & mLngSmsId & " ")
            sendSmsFromListBySqlWebServiceTellSms &= resultTRVV & vbCrLf & mStrNumber & vbCrLf & mLngSmsId & vbCrLf & mStrMessage & vbCrLf

        Next


        mDataTableReciver.Clear()
        mDataTableReciver = Nothing
        Cursor.Current = Cursors.Default

        Exit Function


' Before the loop has read a row, mLngSmsId is still 0, so this update then targets SMS_ID 0. The
' returned text keeps the report built so far and appends the error description.
Saree0:
        mDataTableReciver.Clear()
        mDataTableReciver = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                   " , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                    " Where SMS_ID = " & mLngSmsId & " ")
        sendSmsFromListBySqlWebServiceTellSms &= "Error To Send SMS To Server ...... " & mLngSmsId & mStrNumber & vbCrLf & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Follows the same batch flow as the method above but uses a different service proxy. After
    ''' the batch it asks the service for the remaining credit and appends that to the report.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebServiceSorenaSMS(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim mStrMessage, mStrNumber, resultTRVV As String
        Dim mDataTableReciver As DataTable
        Dim sendSmsObj As New com.sornasms.messagingws.SendSMS
        Dim SMSPARTS As Integer
        Dim FlaSh, mLngSmsId, CounT As Long
        Dim mStrLastMessage As String
        Dim Int64Kol As Long

        On Error GoTo Saree0
        Cursor.Current = Cursors.WaitCursor
        mDataTableReciver = New DataTable
        mDataTableReciver = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDataTableReciver.Rows.Count < 1 Then
            sendSmsFromListBySqlWebServiceSorenaSMS = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If


        mStrMessage = ""
        mStrNumber = ""
        mLngSmsId = 0
        resultTRVV = ""
        CounT = 0
        sendSmsFromListBySqlWebServiceSorenaSMS = ""
        For Int64Kol = 0 To mDataTableReciver.Rows.Count - 1
            FlaSh = 0
            mStrMessage = mDataTableReciver.Rows(Int64Kol).Item("SMS_DESC").ToString.Trim()
            mStrNumber = mDataTableReciver.Rows(Int64Kol).Item("SMS_Number").ToString.Trim()

            mLngSmsId = Val(mDataTableReciver.Rows(Int64Kol).Item("SMS_ID").ToString.Trim())

            Dim smsdate As DateTime = Date.Now()

            ' As above, the reply only goes into the report. Every row whose call returns without
            ' an error is marked status 1 with flag 77.
            resultTRVV = sendSmsObj.SingleSMSEngine(uNumber, smsUserName, smsPassword, mStrNumber, mStrMessage, False, 1)



            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = 77 " & _
                            "  ,  SMS_SendDate = getdate() , sms_rowID = " & CounT & "   Where SMS_ID = " & mLngSmsId & " ")
            sendSmsFromListBySqlWebServiceSorenaSMS &= resultTRVV & vbCrLf & mStrNumber & vbCrLf & mLngSmsId & vbCrLf & mStrMessage & vbCrLf

        Next
        ' Every row is written: an error in the credit request below marks none of them failed.
        mLngSmsId = 0

        Dim mStrMandeh As String
        ' The credit query runs once per batch, after every row has been written.
        mStrMandeh = "باقی مانده اعتبار  : " & sendSmsObj.GetSystemCredit(uNumber, smsUserName, smsPassword)

        mDataTableReciver.Clear()
        mDataTableReciver = Nothing
        Cursor.Current = Cursors.Default

        sendSmsFromListBySqlWebServiceSorenaSMS = sendSmsFromListBySqlWebServiceSorenaSMS & vbCrLf & mStrMandeh
        Exit Function


Saree0:
        mDataTableReciver.Clear()
        mDataTableReciver = Nothing
        Cursor.Current = Cursors.Default
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                   " , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                    " Where SMS_ID = " & mLngSmsId & " ")
        sendSmsFromListBySqlWebServiceSorenaSMS &= "Error To Send SMS To Server ...... " & mLngSmsId & mStrNumber & vbCrLf & vbCrLf & Err.Description & vbCrLf

    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows by one of two routes. If DataBaseName is longer than three
    ''' characters after trimming, each message goes through SendIranSmsServiceVerify and its JSON
    ''' reply. Otherwise each message goes through the proxy's SendSMS call. Returns a per-row
    ''' report, or, on an exception, the report so far plus the error.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService3000Parsa(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, Optional ByVal DataBaseName As String = "", Optional ServerName As String = "test1") As String
        Dim sendSmsObj As New com.parsasms.v2

        Dim isFarsi, isSendDoc As Integer

        Cursor.Current = Cursors.WaitCursor
        Dim mDataTableReciver As DataTable
        mDataTableReciver = New DataTable

        Dim mStrMessage As String
        Dim mStrNumber As String = ""
        Dim mLngSmsId As Long = 0
        sendSmsFromListBySqlWebService3000Parsa = ""
        Dim resultTRVV As String

        Dim mLngSmsShode As Long
        Dim mStrMonasebSmshoode As String = ""
        Dim mStrReport As String = ""
        Dim SMSPARTS As Integer
        Dim Flash As Long
        Dim mStrMobile As String
        Dim mStrMessageId As String

        ' Holds the proxy's return values; only element 0 is read below.
        Dim retStat() As Long = {0, 0}

        Try
            mDataTableReciver = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
            If mDataTableReciver.Rows.Count < 1 Then
                sendSmsFromListBySqlWebService3000Parsa = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
                Exit Function
            End If

            Dim Int64Kol As Long
            Dim resualt As Integer
            For Int64Kol = 0 To mDataTableReciver.Rows.Count - 1
                mStrMessage = mDataTableReciver.Rows(Int64Kol).Item("SMS_DESC").ToString.Trim()
                mStrNumber = mDataTableReciver.Rows(Int64Kol).Item("SMS_Number").ToString.Trim()

                mLngSmsId = Val(mDataTableReciver.Rows(Int64Kol).Item("SMS_ID").ToString.Trim())

                retStat(0) = 0
                If (DataBaseName.Trim().Length > 3) Then


                    ' The response body from SendIranSmsServiceVerify is deserialized into
                    ' JSON_result with Newtonsoft.Json.
                    Dim resultOBJ As JSON_result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_result) _
                                                  (SendIranSmsServiceVerify(DataBaseName, mStrNumber, mStrMessage, ServerName, uNumber).Content)

                    ' If result is Nothing, no update is made and the row stays pending.
                    If resultOBJ.result IsNot Nothing Then
                        mStrMonasebSmshoode = "Code : " & resultOBJ.result & "  " & resultOBJ.MessageIDs
                        ' A MessageIDs value above 1000 is taken as a message identifier: the row
                        ' is marked sent with flag 0, and the ID is stored in sms_rowID. Smaller
                        ' values are stored as the flag while SMS_Status stays 0, so the row is
                        ' retried on the next call.
                        If resultOBJ.MessageIDs > 1000 Then
                            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = 0 " & _
                                       " ,  SMS_SendDate = getdate() , sms_rowID = " & resultOBJ.MessageIDs & "   Where SMS_ID = " & mLngSmsId & " ")
                        Else
                            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = " & resultOBJ.MessageIDs & "  " & _
                                   " ,  SMS_SendDate = getdate()  " & _
                                    "  Where SMS_ID = " & mLngSmsId & " ")
                        End If

                    End If

                Else

                    ' Passes one sender, one recipient, one message and the local SMS_ID, each as
                    ' a single-element array.
                    retStat = sendSmsObj.SendSMS(smsUserName, smsPassword, New String() {uNumber}, New String() {mStrNumber}, New String() {mStrMessage}, Nothing, Nothing, New Long() {mLngSmsId})

                    ' Values below 100 are kept as a code, and anything from 100 up becomes 0. For
                    ' example, 54321 becomes "0", while 5 stays "5".
                    If retStat(0) < 100 Then
                        mStrMonasebSmshoode = retStat(0)
                    Else
                        mStrMonasebSmshoode = 0
                    End If

                    resultTRVV = SMS3000Result(mStrMonasebSmshoode)
                    ' Only a value above 1000 is stored as the provider's ID; otherwise sms_rowID
                    ' gets -1. For example, 54321 gives status 1, flag 77 and sms_rowID 54321. A
                    ' return of 5 gives status 1, flag 5 and sms_rowID -1. A value from 100 to
                    ' 1000 gives flag 77 with sms_rowID -1.
                    If retStat(0) > 1000 Then
                        mLngSmsShode = retStat(0)
                    Else
                        mLngSmsShode = -1
                    End If

                    ' A return of 2 records flag 2 but leaves SMS_Status at 0, so that row is sent
                    ' again on the next call. Every other value marks the row sent.
                    If retStat(0) <> 2 Then
                        ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & IIf(mStrMonasebSmshoode = 0, 77, mStrMonasebSmshoode) & "  " & _
                                  ",  SMS_SendDate = getdate() , sms_rowID = " & mLngSmsShode & "   Where SMS_ID = " & mLngSmsId & " ")
                    Else
                        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                                   " ,  SMS_SendDate = getdate() , sms_rowID = " & mLngSmsShode & "   Where SMS_ID = " & mLngSmsId & " ")
                    End If

                End If
                mStrReport &= mStrMonasebSmshoode & resultTRVV & vbCrLf & mStrNumber & vbCrLf & mLngSmsId & vbCrLf & mStrMessage & vbCrLf
            Next


            mDataTableReciver.Clear()
            mDataTableReciver = Nothing
            Cursor.Current = Cursors.Default
            sendSmsFromListBySqlWebService3000Parsa = mStrReport
            Exit Function

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Only the row being processed when the exception arose is marked failed, with status
            ' 2.
            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                           " , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                            "Where SMS_ID = " & mLngSmsId & " ")
            mStrMonasebSmshoode = mStrReport & mStrMonasebSmshoode & "  " & ex.Message & "Error To Send SMS To Server ...... " & mLngSmsId & "   " & mStrNumber & "   " & Err.Description & vbCrLf
            sendSmsFromListBySqlWebService3000Parsa = mStrMonasebSmshoode
        End Try

    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows through another proxy, whose SendSMS returns a text reply that
    ''' sms98Result maps to a numeric code. The code decides whether the row is marked sent, marked
    ''' refused, or left pending.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService98(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim sendSmsObj As New com.sms98.webservice.Service

        Cursor.Current = Cursors.WaitCursor
        Dim mDataTableReciver As DataTable
        mDataTableReciver = New DataTable
        mDataTableReciver = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDataTableReciver.Rows.Count < 1 Then
            sendSmsFromListBySqlWebService98 = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If


        Dim mStrMessage As String = ""
        Dim mStrNumber As String = ""
        Dim mLngSmsId As Long = 0
        sendSmsFromListBySqlWebService98 = ""
        Dim resultTRVV As String = ""


        Dim mStrMonasebSmshoode As String = ""

        Try
            Dim Int64Kol As Long
            Dim resualt As Integer
            For Int64Kol = 0 To mDataTableReciver.Rows.Count - 1
                mStrMessage = mDataTableReciver.Rows(Int64Kol).Item("SMS_DESC").ToString.Trim()
                mStrNumber = mDataTableReciver.Rows(Int64Kol).Item("SMS_Number").ToString.Trim()
                mLngSmsId = Val(mDataTableReciver.Rows(Int64Kol).Item("SMS_ID").ToString.Trim())


                resultTRVV = sendSmsObj.SendSMS(smsUserName, smsPassword, mStrMessage, mStrNumber, uNumber)

                ' Preset before sms98Result. If the code ends as 100, or as any value not listed
                ' below, no update is made and the row stays at status 0 for the next call.
                resualt = 100
                sms98Result(resultTRVV, resualt)
                If resualt = 0 Then ' success
                    ' sms_rowID is set to 0 here; the proxy's reply text is not stored in the row.
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & resualt & "   , sms_rowID = " & 0 & " , " &
                        " SMS_SendDate = getdate()   Where SMS_ID = " & mLngSmsId & " ")
                ElseIf resualt = 3 Or resualt = 4 Or resualt = 7 Or resualt = 9 Then ' the message itself is refused (its text or number)
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 2 ,SMS_FLAG = " & resualt & " , SMS_SendDate = getdate()   Where SMS_ID = " & mLngSmsId & " ")
                End If

                mStrMonasebSmshoode &= resultTRVV & vbCrLf & mStrNumber & vbCrLf & mLngSmsId & vbCrLf & mStrMessage & vbCrLf
            Next


            mDataTableReciver.Clear()
            mDataTableReciver = Nothing
            Cursor.Current = Cursors.Default
            sendSmsFromListBySqlWebService98 = mStrMonasebSmshoode
            Exit Function

        Catch ex As Exception
            ' The Try begins after the table is fetched, so only errors inside the send loop
            ' arrive here. The row being handled is marked status 2.
            mDataTableReciver.Clear()
            mDataTableReciver = Nothing
            Cursor.Current = Cursors.Default
            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                           " , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                            "Where SMS_ID = " & mLngSmsId & " ")
            resultTRVV = mStrMonasebSmshoode & ex.Message & "   " & mLngSmsId & mStrNumber & vbCrLf & vbCrLf & Err.Description & vbCrLf
            sendSmsFromListBySqlWebService98 = resultTRVV
        End Try


    End Function

    ''' <summary>
    ''' Sends up to 50 pending rows by POSTing JSON through RestSharp to the endpoint held in
    ''' application settings. Each reply is reduced to a result code and an ID. A row is marked sent
    ''' only when both indicate success, is marked refused for certain codes, and is otherwise left
    ''' pending.
    ''' </summary>
    Public Function sendSmsFromListByRadcom(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal patternCode As String) As String

        Cursor.Current = Cursors.WaitCursor
        Dim mDataTableReciver As DataTable
        mDataTableReciver = New DataTable
        mDataTableReciver = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDataTableReciver.Rows.Count < 1 Then
            sendSmsFromListByRadcom = "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If


        Dim mStrMessage As String = ""
        Dim mStrNumber As String = ""
        Dim mLngSmsId As Long = 0
        sendSmsFromListByRadcom = ""
        Dim resultTRVV As String = ""


        Dim mStrMonasebSmshoode As String = ""
        Dim msmsStatusID As Long = 0


        Try
            Dim Int64Kol As Long
            Dim resualt As Integer
            For Int64Kol = 0 To mDataTableReciver.Rows.Count - 1
                mStrMessage = mDataTableReciver.Rows(Int64Kol).Item("SMS_DESC").ToString.Trim()
                mStrNumber = mDataTableReciver.Rows(Int64Kol).Item("SMS_Number").ToString.Trim()
                mLngSmsId = Val(mDataTableReciver.Rows(Int64Kol).Item("SMS_ID").ToString.Trim())


                ' The request body is this object serialized by Newtonsoft.Json. Its To field
                ' carries the recipient followed by an empty string.
                Dim obj1 As New CustomersRest
                obj1.op = "send"
                obj1.uname = smsUserName
                obj1.pass = smsPassword
                obj1.message = mStrMessage
                obj1.from = uNumber
                obj1.To = New String() {mStrNumber, ""}


                Dim client As RestClient = New RestClient(My.Settings.SMS_SERVICE_radcom_ippanel_smsserver)
                Dim request2 As RestRequest = New RestRequest(Method.POST)
                Dim inputJson As String = "{\" + """op\"":\""send\"",\""uname\"":\""" + smsUserName + "\"",\""pass\"":\""" + smsPassword + "\"",\""message\"":\""" + mStrMessage + "\"",\""from\"":\""" + uNumber + "\"",\""To\"":[\""" + mStrNumber + "\""]}"

                request2.AddHeader("cache-control", "no-cache")
                request2.AddHeader("Content-Type", "application/json")
                Dim abstractObject As String = Newtonsoft.Json.JsonConvert.SerializeObject(obj1)
                request2.AddParameter("undefined", abstractObject, ParameterType.RequestBody)
                Dim response2 As IRestResponse = client.Execute(request2)

                Console.WriteLine(response2.Content)


                ' Quotes and square brackets are stripped. The text before the first comma becomes
                ' the result code, and the text after it becomes the returned ID. For example,
                ' [0,"123456"] becomes 0,123456, giving code 0 and ID 123456.
                Dim result As String = response2.Content.Replace("""", "")

                result = result.Replace("[", "")
                result = result.Replace("]", "")

                resualt = Val(Split(result, ",")(0))
                ' With no comma, InStr returns 0 and Mid starts at character 1, so the ID is read
                ' from the whole string. A reply of 5 gives code 5 and ID 5.
                msmsStatusID = Val(Mid(result, InStr(result, ",") + 1))

                Console.WriteLine(response2.Content & "  " & resualt & "   " & msmsStatusID)
                resultTRVV = SmsResultRadCom(resualt)

                ' Code 0 with an ID of 0 matches neither branch, so the row stays pending. The
                ' success branch stores flag 80 and puts the returned ID in sms_rowID.
                If (resualt = 0) And msmsStatusID > 0 Then ' success
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = 80   , sms_rowID = " & msmsStatusID & " , " &
                        " SMS_SendDate = getdate()   Where SMS_ID = " & mLngSmsId & " ")
                ElseIf resualt = 1 Or resualt = 4 Or resualt = 6 Then ' the message itself is refused (its text or recipient)
                    ExecuteSQL("Update tbl_Sms Set SMS_Status = 2 ,SMS_FLAG = " & resualt & " , SMS_SendDate = getdate()   Where SMS_ID = " & mLngSmsId & " ")
                End If

                mStrMonasebSmshoode &= resultTRVV & vbCrLf & mStrNumber & vbCrLf & mLngSmsId & vbCrLf & mStrMessage & vbCrLf & "مقدار برگشتی : " & msmsStatusID
            Next


            mDataTableReciver.Clear()
            mDataTableReciver = Nothing
            Cursor.Current = Cursors.Default
            sendSmsFromListByRadcom = mStrMonasebSmshoode
            Exit Function

        Catch ex As Exception
            mDataTableReciver.Clear()
            mDataTableReciver = Nothing
            Cursor.Current = Cursors.Default
            ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2 " & _
                           " , SMS_Status= 2 , SMS_SendDate = getdate() " & _
                            "Where SMS_ID = " & mLngSmsId & " ")
            resultTRVV = mStrMonasebSmshoode & ex.Message & vbCrLf & "   " & mLngSmsId & mStrNumber & vbCrLf & vbCrLf & Err.Description & vbCrLf
            sendSmsFromListByRadcom = resultTRVV
        End Try


    End Function

    ''' <summary>
    ''' Asks the same settings endpoint for the account credit by POSTing op "credit" with the
    ''' credentials. The raw response body is returned unparsed behind a Persian label.
    ''' </summary>
    Public Function ReciveMsgcreditFromRadcom(ByVal smsUserName As String, ByVal smsPassword As String) As String

        Dim obj1 As New Customersdelivery
        obj1.op = "credit"
        obj1.uname = smsUserName
        obj1.pass = smsPassword


        Dim client As RestClient = New RestClient(My.Settings.SMS_SERVICE_radcom_ippanel_smsserver)
        Dim request2 As RestRequest = New RestRequest(Method.POST)


        request2.AddHeader("cache-control", "no-cache")
        request2.AddHeader("Content-Type", "application/json")
        Dim abstractObject As String = Newtonsoft.Json.JsonConvert.SerializeObject(obj1)
        request2.AddParameter("undefined", abstractObject, ParameterType.RequestBody)
        Dim response2 As IRestResponse = client.Execute(request2)

        Console.WriteLine(response2.Content)

        Return " مانده حساب برابر با :  " & response2.Content.ToString()
    End Function

End Class
