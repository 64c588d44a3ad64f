' Turns status and error codes from several SMS web services into fixed Persian texts, fills
' message templates from database rows, and sends queued tbl_Sms rows through two web services.
' Each send routine reads up to 50 rows whose SMS_Status is 0 and calls the service once per row.
' It writes the outcome back into that same row, so a later run selects only rows still at status
' 0. SMS3000ResultNegin and SMS1000ResultIranPayamak turn each return value into the text written
' to the returned log. Option Compare Text makes InStr and the other string comparisons in this
' file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Convert
Imports System.IO.Ports
Imports GsmComm.PduConverter
Imports GsmComm.GsmCommunication
Imports GsmComm.Interfaces
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices.Marshal
Imports System.XML
Imports Newtonsoft.Json
Imports RestSharp


Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Maps one service's negative result codes to Persian error texts. -1 and -3 share a text, as
    ''' do -13 and -15. Any unlisted code, including every zero or positive value, falls to the
    ''' generic text at the end.
    ''' </summary>
    Private Function SMTobaResult(ByVal mValue As Integer) As String
        Select Case mValue
            Case -1
                SMTobaResult = "ﺧﻄﺎي ﻧﺎﺷﻨﺎﺧﺘﻪ دوﺑﺎره ﺗﻼش ﻧﻤﺎﯾﯿﺪ"
            Case -3
                SMTobaResult = "ﺧﻄﺎي ﻧﺎﺷﻨﺎﺧﺘﻪ دوﺑﺎره ﺗﻼش ﻧﻤﺎﯾﯿﺪ"
            Case -5
                SMTobaResult = "ﻣﺘﻨﯽ ﺟﻬﺖ ارﺳﺎل وﺟﻮد ﻧﺪارد "
            Case -6
                SMTobaResult = "ﺗﻠﻔﻦ ﻫﻤﺮاه ﻧﺎﺻﺤﯿﺢ ﻣﯽ ﺑﺎﺷﺪ"
            Case -8
                SMTobaResult = "ﻧﺎم ﮐﺎرﺑﺮي و ﯾﺎ ﮐﻠﻤﻪ ﻋﺒﻮر ﻧﺎدرﺳﺖ ﻣﯽ ﺑﺎﺷﺪ"
            Case -10
                SMTobaResult = "اﻣﮑﺎن ارﺳﺎل از وب ﺳﺮوﯾﺲ ﺑﺮاي اﯾﻦ ﮐﺎرﺑﺮ وﺟﻮد ﻧﺪارد"
            Case -11
                SMTobaResult = "ﻋﺪم وﺟﻮد ﺷﻤﺎره ﭘﯿﺎﻣﮏ "
            Case -12
                SMTobaResult = "ﺗﻌﺪاد درﺧﻮاﺳﺘﯽ ﺑﯿﺶ از ﺣﺪ ﻣﺠﺎز"
            Case -13
                SMTobaResult = "ورودي ﻧﺎ ﻣﻌﺘﺒﺮ"
            Case -14
                SMTobaResult = "اﻋﺘﺒﺎر ﮐﺎﻓﯽ ﻧﻤﯽ ﺑﺎﺷﺪ"
            Case -15
                SMTobaResult = "ورودي ﻧﺎ ﻣﻌﺘﺒﺮ"
            Case -16
                SMTobaResult = "آراﯾﻪ ﻫﺎي ارﺳﺎل ﭘﯿﺎم ﻣﺘﻨﺎﻇﺮ ﻧﻤﯽ ﺑﺎﺷﺪ"
            Case -17
                SMTobaResult = "ﺗﻌﺪاد ارﺳﺎل ﭘﯿﺎﻣﮏ ﺑﯿﺸﺘﺮ از ﺣﺪ ﻣﺠﺎز ﻣﯽ ﺑﺎﺷﺪ"
            Case -24
                SMTobaResult = "ﭘﯿﺎﻣﯽ ﺑﻪ ﺳﺮور ارﺳﺎل ﻧﺸﺪه اﺳﺖ "
            Case -30
                SMTobaResult = "ﮐﺪ ﺻﺪاي آرﺷﯿﻮي ﻧﺎدرﺳﺖ ارﺳﺎل ﺷﺪه اﺳﺖ "
            Case -31
                SMTobaResult = "ﺗﻠﻔﻦ ورودي ﻧﺎﺻﺤﯿﺢ اﺳﺖ"
            Case -32
                SMTobaResult = "ﻋﻨﻮان ارﺳﺎل ﺧﺎﻟﯽ اﺳﺖ "
            Case -33
                SMTobaResult = "ﭼﻨﯿﻦ ﺻﻮﺗﯽ در آرﺷﯿﻮ وﺟﻮد ﻧﺪارد "
            Case -34
                SMTobaResult = "ﻓﺮﻣﺖ ﺻﺪاي آﭘﻠﻮد ﺷﺪه ﻧﺪرﺳﺖ ﻣﯽ ﺑﺎﺷﺪ"
            Case -35
                SMTobaResult = "ﺳﺎﯾﺰ ﻓﺎﯾﻞ آﭘﻠﻮد ﺷﺪه ﺑﯿﺸﺘﺮ از ﺣﺪ ﻣﺠﺎز ﻣﯽ ﺑﺎﺷﺪ "
            Case -36
                SMTobaResult = "ﺧﻄﺎي ﻧﺎﺷﻨﺎﺧﺘﻪ در ورود اﻃﻼﻋﺎت"
            Case -37
                SMTobaResult = "ﺗﻌﺪاد ﺗﻠﻔﻨﻬﺎ ﺑﯿﺸﺘﺮ از ﺣﺪ ﻣﺠﺎز ارﺳﺎل ﮔﺮوﻫﯽ ﻣﯽ ﺑﺎﺷﺪ"
            Case -38
                SMTobaResult = "ﻋﺪد ﻣﯽ ﺑﺎﺷﺪ100 -ﺗﻌﺪاد ﺗﻠﻔﻨﻬﺎ ﺑﺮاي درﯾﺎﻓﺖ دﻟﯿﻮري ﺑﯿﺸﺘﺮ از 3"
            Case -39
                SMTobaResult = "ﭼﻨﯿﻦ ﮐﺪي وﺟﻮد ﻧﺪارد"
            Case -40
                SMTobaResult = "ﭘﯿﺎم در ﺻﻒ ارﺳﺎل ﻣﯽ ﺑﺎﺷﺪ"
            Case -41
                SMTobaResult = "ﭼﻨﯿﻦ ﺷﻨﺎﺳﻪ اي وﺟﻮد ﻧﺪارد"
            Case -42
                SMTobaResult = "ﻣﻮﺑﺎﯾﻞ وﺟﻮد ﻧﺪارد "
            Case -43
                SMTobaResult = "ﭘﯿﺎﻣﯽ ﺑﺮاي درﯾﺎﻓﺖ وﺟﻮد ﻧﺪارد"
            Case -44
                SMTobaResult = "ﺧﻄﺎ در ﮐﺪ اﻟﮕﻮي ﺻﺪا"
            Case -45
                SMTobaResult = "ﺧﻄﺎ در اﻟﮕﻮي ﺳﺎﯾﺖ اﻟﮕﻮ دوﺑﺎر ﺳﺖ ﺷﻮد"
            Case -46
                SMTobaResult = "ﺧﻄﺎ در ارﺳﺎل ﻣﺘﻐﯿﺮ ﺷﻤﺎره "
            Case -47
                SMTobaResult = "ﮐﻤﺘﺮ از ﻣﯿﺰان ﻻزم اﺳﺖ 4"
            Case -48
                SMTobaResult = "ﻓﺮﻣﺖ ﺗﺎرﯾﺦ ﺻﺤﯿﺢ ﻧﻤﯽ ﺑﺎﺷﺪ"
            Case -49
                SMTobaResult = "ﻓﺮﻣﺖ ﺳﺎﻋﺖ ارﺳﺎﻟﯽ اﺷﺘﺒﺎه اﺳﺖ"

            Case Else
                SMTobaResult = "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Matches 0, 1, 2, 8 and 16 exactly, with -1 as an error. A combined value such as 9 (8 plus
    ''' 1) is not split into parts; it falls to the generic text.
    ''' </summary>
    Private Function SMSResultAriana(ByVal mValue As Integer) As String
        Select Case mValue
            Case 0
                SMSResultAriana = "در صف ارسال مگفا"
            Case 1
                SMSResultAriana = "رسیده به گوشی "
            Case 2
                SMSResultAriana = "نرسیده به گوشی"
            Case 8
                SMSResultAriana = "رسیده به مخابرات"
            Case 16
                SMSResultAriana = "نرسیده به مخابرات"
            Case -1
                SMSResultAriana = "شماره ارجاع اشتباه است"

            Case Else
                SMSResultAriana = "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 5 each have their own text, and 1 is the only success. Anything else, negatives
    ''' included, gets the generic text.
    ''' </summary>
    Private Function SMS3000ResultKasra(ByVal mValue As Integer) As String
        Select Case mValue
            Case 0
                SMS3000ResultKasra = "کاربر مورد نظر صحیح نیست"

            Case 1
                SMS3000ResultKasra = "موفقیت آمیز بود"

            Case 2
                SMS3000ResultKasra = "مبلغ اعتبار به پایان رسیده است"

            Case 3
                SMS3000ResultKasra = "محدودیت در ارسال روزانه"

            Case 4
                SMS3000ResultKasra = "محدودیت در ارسال"

            Case 5
                SMS3000ResultKasra = "شماره دریافت کننده پیام کوتاه صحیح نیست"

            Case Else
                SMS3000ResultKasra = "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Codes 1, 3 and 4 map to dash placeholders rather than a description, so a log line built
    ''' from them shows only dashes.
    ''' </summary>
    Private Function SMS1000Result(ByVal mValue As Integer) As String
        Select Case mValue

            Case -1
                SMS1000Result = "خطا در دسترسی "
            Case 0
                SMS1000Result = "در حال انتظار "
            Case 1
                SMS1000Result = "---"
            Case 2
                SMS1000Result = "دریافت شد"
            Case 3
                SMS1000Result = "----"
            Case 4
                SMS1000Result = "----"
            Case 5
                SMS1000Result = "خطا در ارسال"
            Case Else
                SMS1000Result = "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Turns each SendSms return value in sendSmsFromListBySqlWebService1000IranPayamak into its
    ''' log text. -1 and 0 to 5 are the service's own codes.
    ''' </summary>
    Private Function SMS1000ResultIranPayamak(ByVal mValue As Integer) As String
        Select Case mValue

            Case -1
                SMS1000ResultIranPayamak = "خطا در دسترسی "
            Case 0
                SMS1000ResultIranPayamak = "نام كاربري يا رمز عبور صحيح نمي باشد"
            Case 1
                SMS1000ResultIranPayamak = "ارسال با موفقيت انجام شد"
            Case 2
                SMS1000ResultIranPayamak = "اعتبار كافي نيست"
            Case 3
                SMS1000ResultIranPayamak = "محدوديت در ارسال روزانه"
            Case 4
                SMS1000ResultIranPayamak = "محدوديت در حجم ارسال"
            Case 5
                SMS1000ResultIranPayamak = "شماره فرستنده معتبر نيست"
            ' 77 is the flag the send routine stores when the service returned 0 or 1, not a code
            ' received from the service.
            Case 77
                SMS1000ResultIranPayamak = "در انتظار"
            Case Else
                SMS1000ResultIranPayamak = "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Only -1 to -6 and 77 have their own texts. Every other value returns the success text,
    ''' including 0, any positive value and negatives below -6, so the send routine logs success for
    ''' all of them.
    ''' </summary>
    Private Function SMS3000ResultNegin(ByVal mValue As Integer) As String
        Select Case mValue

            Case -1
                SMS3000ResultNegin = "خطا در دسترسی "
            Case -2
                SMS3000ResultNegin = "نام كاربري يا رمز عبور صحيح نمي باشد"
            Case -3
                SMS3000ResultNegin = "وب سرویس فعال نیست"
            Case -4
                SMS3000ResultNegin = "اعتبار كافي نيست"
            Case -5
                SMS3000ResultNegin = "خطای سیستم"
            Case -6
                SMS3000ResultNegin = "محدودیت ارسال"
            Case 77
                SMS3000ResultNegin = "در انتظار"
            Case Else
                SMS3000ResultNegin = "ارسال با موفقيت انجام شد"


        End Select
    End Function

    ''' <summary>
    ''' Codes -102, -106, -108 and -109 return an empty string, just like any unlisted code, so an
    ''' empty result cannot tell these cases apart.
    ''' </summary>
    Private Function ArmaghanStatus(ByVal mValue As Integer) As String
        Select Case mValue

            Case -201
                ArmaghanStatus = " خطای داخلی سیستم"
            Case -160
                ArmaghanStatus = "مشکل در قالب انتخابی برای ارسال بر اساس الگو"
            Case -161
                ArmaghanStatus = "خطا در پارامترهای ورودی ارسال بر اساس الگو"

            Case -119
                ArmaghanStatus = "وب سرویس برای شما فعال نشده است"


            Case 0
                ArmaghanStatus = "زمانبندی شده"
            Case 1
                ArmaghanStatus = "ارسال شده"
            Case 2
                ArmaghanStatus = "دریافت شده"
            Case 3
                ArmaghanStatus = "دریافت نشده"
            Case 4
                ArmaghanStatus = "نا مشخص"
            Case 5
                ArmaghanStatus = "آماده به ارسال"
            Case 6
                ArmaghanStatus = "کنسل شده"
            Case -101
                ArmaghanStatus = "خطای احراز هویت"
            Case -102
                ArmaghanStatus = ""
            Case -103
                ArmaghanStatus = "سرشماره وارد شده اشتباه است"
            Case -104
                ArmaghanStatus = "کمبود اعتبار"
            Case -105
                ArmaghanStatus = "مشکلی در ساختار درخواست ) malformed request )"
            Case -106
                ArmaghanStatus = ""
            Case -107
                ArmaghanStatus = "شماره گیرنده پیام اشتباه است"
            Case -108
                ArmaghanStatus = ""
            Case -109
                ArmaghanStatus = ""

            Case -110
                ArmaghanStatus = " آی پی شما در سیستم ثبت نشده است"
            Case Else
                ArmaghanStatus = ""
        End Select

    End Function

    ''' <summary>
    ''' Marks a serial as taken the first time it is seen. Only when vw_SerialList has a row for it
    ''' whose SE_Code4 is not 10 does it set SE_Code4 to 10, store the number and queue
    ''' isResponseSerialDesc as a reply to that number. A repeated or unknown serial returns False
    ''' and queues nothing. Only the first matching row is checked and updated.
    ''' </summary>
    Private Function getSerialFromSerialList(ByVal PR_SERIAL As String, ByVal strNumber As String, ByVal isResponseSerialDesc As String) As Boolean
        Dim dt As New DataTable
        ' Single quotes are doubled so the serial and the number stay inside their quoted SQL
        ' literals.
        dt = clsDATA.GetDataTable("Select SE_ID , SE_Code4 FROM vw_SerialList WHERE PR_SERIAL = N'" & PR_SERIAL.Trim.Replace("'", "''") & "' ; ")

        ' Val reads only the leading number of the text, so a blank or non-numeric SE_Code4 gives
        ' 0 and counts as not yet taken.
        If dt.Rows.Count > 0 AndAlso Val(ClsPublic.Cnulltrim(dt.Rows(0).Item("SE_Code4"))) <> 10 Then
            clsDATA.ExecuteSQL("UPDATE vw_SerialList SET SE_Code4 = 10  , CU_Mobil = '" & strNumber.Replace("'", "''") & "'   WHERE SE_ID = " & Val(dt.Rows(0).Item("SE_ID")) & " ")

            dt.Clear()
            dt = Nothing
            ' The reply is queued only after the UPDATE has run, so if the update throws, no reply
            ' is queued.
            AddToSmsList(strNumber, isResponseSerialDesc, 999, ClsPublic.FarsiCHDateLong(" "), 999, Today.ToString, 0, "", 0, 0, 0, 0, 0, 0)
            Return True
        End If
        dt.Clear()
        dt = Nothing

        Return False
    End Function

    ''' <summary>
    ''' Returns the SE_Code4 text of the first vw_rptReserv row whose RE_ID equals Val(RE_ID), or an
    ''' empty string when no row matches. A non-numeric RE_ID becomes 0 and is looked up as RE_ID 0.
    ''' </summary>
    Private Function getStatusFromReciptList(ByVal RE_ID As String, ByVal strNumber As String, ByVal isResponseSerialDesc As String) As String
        Dim dt As New DataTable

        dt = clsDATA.GetDataTable("SELECT * FROM vw_rptReserv WHERE RE_ID =  " & Val(RE_ID) & "  ; ")

        If dt.Rows.Count > 0 Then
            Return ClsPublic.Cnulltrim(dt.Rows(0).Item("SE_Code4")).ToString

        End If
        dt.Clear()
        dt = Nothing
        Return ""

    End Function

    Public Function ReplaceFiledByName(ByVal TableName As String, ByVal mCondtion As String, ByVal mMessage As String, Optional ByVal TopCount As Integer = 7) As String
        Dim mResult As String = ""
        Dim findArob As Integer = 0
        Dim findSpace As Integer = 0
        Dim mFiled As String = ""
        Dim mReturnValue As String = ""
        Dim dt As New DataTable
        Dim isFirst As Boolean = True
        Dim mSaveMessage As String = mMessage
        ' TableName and mCondtion go into the SQL text exactly as given, so they must already be
        ' valid SQL. TopCount caps the rows, and so the number of filled lines, at 7 by default.
        dt = GetDataTable("SELECT Top " & TopCount & " * FROM " & TableName & "  " & IIf(mCondtion.Length > 1, " WHERE " & mCondtion, ""))
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                isFirst = True
                ' Each row starts again from the saved template, because the loop below consumes
                ' mMessage as it goes.
                mMessage = mSaveMessage
                ' isFirst never turns False; the loop ends only through Exit While, once no @
                ' remains in the rest of the message.
                While isFirst
                    findArob = InStr(mMessage, "@")
                    If findArob = 0 Then
                        mReturnValue += mMessage
                        isFirst = True
                        mReturnValue += vbNewLine
                        Exit While
                    End If
                    ' Example: template "Qty @Qty of @Code" with row Qty = 5, Code = A1 appends
                    ' "Qty ", " 5 ", " of " and " A1 ". That gives "Qty  5  of  A1 " plus a line
                    ' break, since every value gets one space on each side.
                    mReturnValue += Mid(mMessage, 1, findArob - 1)
                    mMessage = Mid(mMessage, findArob)
                    findSpace = InStr(mMessage, " ")
                    ' With no space after the field, findSpace is set one past the end, so Mid
                    ' takes the rest of the text as the field name and leaves mMessage empty.
                    If findSpace = 0 Then findSpace = mMessage.Length + 1
                    mFiled = Mid(mMessage, 2, findSpace - 2)
                    mReturnValue &= " " & dt.Rows(i).Item(mFiled) & " "
                    ' mMessage keeps the space that ended the field name, so the next round copies
                    ' that space into the output before the following literal text.
                    mMessage = Mid(mMessage, findSpace)
                End While
            Next
        Else
            mReturnValue = ""
        End If

        dt.Clear()
        dt = Nothing
        If mReturnValue.Length > 0 Then
            ' Removes only the line break after the last row; the breaks between rows stay.
            mReturnValue = Mid(mReturnValue, 1, mReturnValue.Length - vbNewLine.Length)
        End If
        Return mReturnValue
    End Function

    ''' <summary>
    ''' Gives a short English label for the GsmComm storage states listed. Any other value is shown
    ''' as Unknown with the enum's own name in parentheses.
    ''' </summary>
    Private Function StatusToString(ByVal status As PhoneMessageStatus) As String
        Select Case status
            Case PhoneMessageStatus.All : Return "All"
            Case PhoneMessageStatus.ReceivedRead : Return "Read"
            Case PhoneMessageStatus.ReceivedUnread : Return "Unread"
            Case PhoneMessageStatus.StoredSent : Return "Sent"
            Case PhoneMessageStatus.StoredUnsent : Return "Unsent"
            Case Else : Return "Unknown (" & status.ToString() & ")"
        End Select
    End Function

    ''' <summary>
    ''' Sends pending rows, lowest SMS_ID first, one SingleSMS call each. It returns a log of each
    ''' row's result text, number, id and message, followed by the account credit. Each row is
    ''' updated right after its own call. So when a call fails, earlier rows keep their new status,
    ''' the failing row is marked in err_, and later rows stay at status 0 for the next run.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService3000Negin(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim sendSms As New com.negins.webservice.Service
        On Error GoTo err_
        Cursor.Current = Cursors.WaitCursor

        Dim mDT As New DataTable, dtLine As New DataTable
        Dim mMessage As String
        Dim mNumber As String
        Dim mID As Long = 0
        Dim mResult As String = ""
        Dim mRowID As Long

        Dim mReturnValue As Integer
        Dim mLog As String = ""


        ' Only rows with SMS_Status 0 are taken; the updates below move handled rows out of this
        ' selection.
        mDT = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDT.Rows.Count < 1 Then
            ' With nothing to send, it returns this text with the current time and never calls the
            ' service, so no credit line is added.
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        For i As Integer = 0 To mDT.Rows.Count - 1
            mMessage = mDT.Rows(i).Item("SMS_DESC").ToString.Trim
            mNumber = mDT.Rows(i).Item("SMS_Number").ToString.Trim
            mID = Val(mDT.Rows(i).Item("SMS_ID").ToString.Trim)

            mReturnValue = sendSms.SingleSMS(uNumber, smsUserName, smsPassword, mNumber, mMessage, 2, 0)
            mResult = SMS3000ResultNegin(mReturnValue)
            ' SMS_Status becomes 1 whatever the service returns. A return of 0 is stored as flag
            ' 77, which SMS3000ResultNegin shows as waiting; any other return, error codes
            ' included, is stored as the flag itself.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,SMS_FLAG = " & IIf(mReturnValue = 0, "77", mReturnValue) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & mRowID & "   Where SMS_ID = " & mID & " ")
            mLog &= mResult & vbNewLine & mNumber & vbNewLine & mID & vbNewLine & mMessage & vbNewLine
        Next
        ' Every row is written: an error in the credit request below marks none of them failed.
        mID = 0
        mLog &= vbNewLine & " مانده اعتبار برابر با : " & sendSms.GetSystemCredit(uNumber, smsUserName, smsPassword)

        mDT.Clear()
        mDT = Nothing
        Cursor.Current = Cursors.Default

        Return mLog

' Reached through On Error GoTo from any failing line after it is set. mID still holds the id of
' the row being sent, so only that row is marked. mID and mNumber are joined in the log with no
' separator.
err_:
        mDT.Clear()
        mDT = Nothing
        Cursor.Current = Cursors.Default
        ' Status 2 moves the row out of the status-0 selection, so a failed row is not picked up
        ' again by the next run.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & mID & " ")

        mLog &= "Error To Send SMS To Server ...... " & mID & mNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

        Return mLog

    End Function

    ''' <summary>
    ''' Runs the same loop as the Negin routine but through SendSms, which takes arrays of
    ''' recipients and ids. It writes the return value straight into SMS_Status, so the row's next
    ''' state depends on the code. It does not request the credit.
    ''' </summary>
    Public Function sendSmsFromListBySqlWebService1000IranPayamak(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String) As String
        Dim sendSms As New com.iran_payamak.www.Send
        On Error GoTo err_
        Cursor.Current = Cursors.WaitCursor

        Dim mDT As New DataTable, dtLine As New DataTable
        Dim mMessage As String
        Dim mNumber As String
        Dim mID As Long = 0
        Dim mResult As String = ""
        Dim mRowID() As Long

        Dim mReturnValue As Integer
        Dim mLog As String = ""


        mDT = GetDataTable("Select Top 50  * from tbl_Sms Where SMS_Status = 0 Order By SMS_ID ; ")
        If mDT.Rows.Count < 1 Then
            Return "هیچ آیتمی برای ارسال پیدا نشد" & ClsPublic.FarsiCHTime(" ")
        End If
        For i As Integer = 0 To mDT.Rows.Count - 1
            mMessage = mDT.Rows(i).Item("SMS_DESC").ToString.Trim
            mNumber = mDT.Rows(i).Item("SMS_Number").ToString.Trim
            mID = Val(mDT.Rows(i).Item("SMS_ID").ToString.Trim)

            ' A new one-element array holding the local SMS_ID is passed to SendSms for each row.
            ' Whatever its first element holds after the call is written to sms_rowID.
            mRowID = New Long() {mID}
            mReturnValue = sendSms.SendSms(smsUserName, smsPassword, New String() {mNumber}, uNumber, mMessage, False, "", mRowID, New Byte() {0})
            mResult = SMS1000ResultIranPayamak(mReturnValue)
            ' SMS_Status takes the provider's return value itself. A return of 1 (sent) is flagged 77
            ' with the provider's id, for the delivery poll. A return of 0 leaves the row at status 0,
            ' so the next run selects it again, while its flag becomes 77.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = " & mReturnValue & "  ,SMS_FLAG = " & IIf(mReturnValue = 0 Or mReturnValue = 1, "77", mReturnValue) & "  ,  SMS_SendDate = getdate() , sms_rowID = " & mRowID(0) & "   Where SMS_ID = " & mID & " ")
            mLog &= mResult & vbNewLine & mNumber & vbNewLine & mID & vbNewLine & mMessage & vbNewLine
        Next
        mDT.Clear()
        mDT = Nothing
        Cursor.Current = Cursors.Default

        Return mLog

err_:
        mDT.Clear()
        mDT = Nothing
        Cursor.Current = Cursors.Default
        ' Marks only the row in progress with status 2. If the error comes before any row is read,
        ' mID is still 0, so the UPDATE targets SMS_ID 0.
        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & mID & " ")

        mLog &= "Error To Send SMS To Server ...... " & mID & mNumber & vbNewLine & vbNewLine & Err.Description & vbNewLine

        Return mLog

    End Function

End Class
