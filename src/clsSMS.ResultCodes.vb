' Maps numeric and string status codes from several SMS gateways and a GSM modem to Persian
' display text, and fills TBL_BASE group 235 with one provider's code table. Each Save method
' clears group 235, walks a fixed code range, asks the matching lookup function for each code's
' text and inserts one row per kept code, with BA_ID holding the code and BA_DESC the text. All
' Save methods write the same group, so running any of them replaces what an earlier one stored,
' and the table holds one provider's codes at a time. The lookup functions are Select Case maps
' whose Case Else text marks an unknown code, and some Save methods use that default to decide
' which codes to skip.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Security
Imports GsmComm.GsmCommunication
Imports System.Security.Cryptography
Imports System.Web.Services.Protocols
Imports Microsoft.VisualBasic
Imports System.Net.Sockets


Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Asks getSmsPayamSMSStatus for the text of each code from 0 to 1000, so it makes 1001 lookups
    ''' and stores only the codes that come back with real text.
    ''' </summary>
    Public Sub SaveResultInPayamSms()
        ' Clearing the group first lets this method be rerun without leaving duplicate BA_ID rows
        ' or rows from another provider's table.
        clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
        Dim strComment As String = ""
        For i As Integer = 0 To 1000
            ' Mid is 1-based and returns at most 100 characters, so a 150-character text keeps its
            ' first 100 and a shorter text is kept whole.
            strComment = Mid(getSmsPayamSMSStatus("", i).Trim, 1, 100)
            ' A text that is empty or one character long after trimming is not stored, so that
            ' code gets no row.
            If strComment.Trim.Length > 1 Then
                ' The N prefix makes the concatenated literal a Unicode string, which the Persian
                ' text needs to be stored intact.
                clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & Mid(strComment, 1, 100) & "'  ) ;  ")
            End If
        Next
        clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")
    End Sub
    ''' <summary>
    ''' Stores the texts of codes 0 to 12 from sms98Result, matched by index and not by the
    ''' gateway's raw string codes.
    ''' </summary>
    Public Sub SaveResultInBase0098()
        clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
        For i As Integer = 0 To 12
            ' The loop counter goes ByRef into sms98Result, which for 0 to 11 writes back the
            ' value it already had, so the loop is not moved. For 12 the first Select finds no
            ' match and the empty string reaches Case Else, so row 12 holds the generic
            ' unknown-error text.
            clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & Mid(sms98Result("", i).Trim, 1, 100) & "'  ) ;  ")

        Next
        ' Removes any row in the group whose text ended up empty, so that the lookup list holds
        ' only codes with visible text.
        clsDATA.ExecuteSQL("Delete TBL_BASE Where BA_GROUP = 235 And BA_DESC = N''  ; ")
    End Sub
    ''' <summary>
    ''' Stores the text of each GSM modem message status 0 to 15. Unlike the other Save methods, it
    ''' has no closing delete of empty texts.
    ''' </summary>
    Public Sub SaveGsmModemResultInBase()
        clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
        For i As Integer = 0 To 15
            ' CType to the PhoneMessageStatus enum does not check that the number is a defined
            ' member, so every value from 0 to 15 reaches StatusToString and gets a row.
            clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & _
                               StatusToString(CType(i, GsmComm.GsmCommunication.PhoneMessageStatus)) & "'  ) ;  ")

        Next
    End Sub
    Public Sub SaveResultInBaseRadcom()
            clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
            For i As Integer = 0 To 1005
                ' A code is stored only when its text differs from the exact Case Else string of
                ' SmsResultRadCom, so editing that string changes what is kept. The range runs to
                ' 1005 so that codes 1001 to 1005 are stored as well.
                If SmsResultRadCom(i) <> "نا مشخص" Then
                    ' SmsResultRadCom is evaluated again here for the stored text. It is a plain
                    ' Select Case, so it returns the same string that passed the check.
                    clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SmsResultRadCom(i) & "'  ) ;  ")

                End If
            Next
    End Sub
    ''' <summary>
    ''' Of the 22 codes from -1 to 20, only -1, 0, 1, 2, 8 and 9 have text in
    ''' SmsResultRahyanAccount, so six rows are stored.
    ''' </summary>
    Public Sub SaveResultInBaseRahyabAccount()
            clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
            For i As Integer = -1 To 20
                If SmsResultRahyanAccount(i) <> "" Then
                    ' SmsResultRahyanAccount returns an empty string for codes it does not list,
                    ' so those codes are skipped.
                    clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & SmsResultRahyanAccount(i) & "'  ) ;  ")

                End If
            Next
    End Sub
    Public Sub SaveResultInBaseArmaghanAccount()
            clsDATA.ExecuteSQL("DELETE tbl_BAse Where BA_Group = 235  ;")
            ' The range from -300 to 6 covers 307 codes.
            For i As Integer = -300 To 6
                ' Only the codes for which ArmaghanStatus returns a non-empty string get a row.
                If ArmaghanStatus(i) <> "" Then
                    ' ArmaghanStatus is called a second time here to get the text that goes into
                    ' the row.
                    clsDATA.ExecuteSQL("INSERT INTO TBL_BASE (BA_GROUP , BA_ID , BA_DESC ) VALUES (235 , " & i & " , N'" & ArmaghanStatus(i) & "'  ) ;  ")

                End If
                ' This delete sits inside the loop, so it runs once per code, 307 times in all.
                clsDATA.ExecuteSQL(" Delete tbl_Base Where BA_GROUP = 235 And BA_DESC  = ''  ;  ")

            Next
    End Sub

    ''' <summary>
    ''' Takes a Long code and returns its text. Codes 0, 50 to 75 (70 and 71 share one text), -1 and
    ''' 100 have their own entries, and every other value gets the Case Else text.
    ''' </summary>
    Private Function SMSParapayamakResult(ByVal mValue As Long) As String
        Select Case mValue
            Case -1
                Return "شماره مورد نظر فیلتر شده است"
            Case 0
                Return "    نام کاربری یا رمز عبور اشتباه می باشد"
            Case 50
                Return "ارسال شد"
            Case 51
                Return "نام كاربری یا رما عبور اشتباه است"
            Case 52
                Return " نام كاربری یا رما عبور خالي است "
            Case 53
                Return " طول آرایه RecipientNumber بیش از حد مجاز است ) بیش از 1111 عدد است ( "
            Case 54
                Return " آرایه RecipientNumber خالي است "
            Case 55
                Return "آرایه RecipientNumber نامعتبر است ) مقدار آن Null است (  "
            Case 56
                Return " طول آرایه MessageID بیش از حد مجاز است ) بیش از 1111 عدد است ( "
            Case 57
                Return " آرایه MessageID خالي است "
            Case 58
                Return "آرایه MessageID نامعتبر است ) مقدار آن Null است (  "
            Case 59
                Return " پارامتر MessageBody خالي است "
            Case 60
                Return " در حال حاضر به علت ترافیک بالا سرور توانایي پاسخ گویي ندارد "
            Case 61
                Return " پارامتر SpecialNumber نامعتبر است ) شماره اختصاصي وارد شده وجود ندارد یا متعلق به این كاربر نمي باشد ( "
            Case 62
                Return " پارامتر SpecialNumber خالي است "
            Case 63
                Return " این IP اجازه دسترسي به وب سرویس این كاربر را ندارد "
            Case 64
                ' Code 64 returns a string of spaces only, so after Trim its text is empty.
                Return "  "
            Case 65
                Return "پارامتر NumberOfMessage اشتباه است ) مقدار آن منفي است (  "
            Case 66
                Return "  طول آرایه CheckingMessageID با طول آرایه RecipientNumber برابر نیست"
            Case 67
                Return " طول آرایه CheckingMessageID بیش از حد مجاز است ) بیش از 1111 عدد است ( "
            Case 68
                Return "آرایه CheckingMessageID خالي است  "
            Case 69
                Return " آرایه CheckingMessageID نامعتبر است ) مقدار آن Null است ( "
            Case 70, 71
                Return " كاربر غیر فعال شده است ) برای اطلا از علت غیر فعال بودن با بخش پشتیباني تماس بگیرید ( "
            Case 72
                Return " تركیب پارامترهای زمان ) تركیب Hour و Minute ( اشتباه است ) چنین زماني وجود ندارد ( "
            Case 73
                Return " تركیب پارامترهای تاریخ ) تركیب Year ه Month و Day ( اشتباه است ) چنین تاریخي وجود ندارد"
            Case 74
                Return " طول آرایه NumberGroupID بیش از حد مجاز است ) بیش از 1111 عدد است ( "
            Case 75
                Return " آرایه NumberGroupID خالي است "
            ' Code 100 returns the unknown text without a trailing space, while Case Else adds
            ' one. An exact string comparison therefore tells the two apart, but a comparison
            ' after Trim does not.
            Case 100
                Return "نا مشخص"
            Case Else
                Return "نا مشخص "
        End Select
    End Function

    ''' <summary>
    ''' Maps codes -7 to 12, 99 and the range 13 to 99 to texts. Values below -7 or above 99 fall to
    ''' Case Else, which returns a different text from the one used for 13 to 98.
    ''' </summary>
    Private Function SMSMelliResult(ByVal mValue As Long) As String
        Select Case mValue
            Case -7
                Return "خطایی در شماره فرستنده رخ داده است با پشتیبانی تماس بگیرید"
            Case -6
                Return "خطای داخلی رخ داده است با پشتیبانی تماس بگیرید"
            Case -5
                Return "  متن ارسالی باتوجه به متغیرهای مشخص شده در متن پیشفرض همخوانی ندارد"
            Case -4
                ' ChrW(&H200C) is the Unicode zero-width non-joiner, placed inside the word so
                ' that its two parts render apart without a visible space.
                Return "کد متن ارسالی صحیح نمی" & ChrW(&H200C) & "باشد و یا توسط مدیر سامانه تأیید نشده است"
            Case -3
                Return "خط ارسالی در سیستم تعریف نشده است، با پشتیبانی سامانه تماس بگیرید"
            Case -2
                Return "محدودیت تعداد شماره، محدودیت هربار ارسال یک شماره موبایل می" & ChrW(&H200C) & "باشد"
            Case -1
                Return "دسترسی برای استفاده از این وبسرویس غیرفعال است. با پشتیبانی تماس بگیرید"
            Case 0
                Return "  نام کاربری یا رمز عبور اشتباه می باشد."
            Case 1
                Return " درخواست با موفقیت انجام شد."
            Case 2
                Return " اعتبار کافی نمی باشد."
            Case 3
                Return "محدودیت در ارسال روزانه"
            Case 4
                Return " محدودیت در حجم ارسال"
            Case 5
                Return "شماره فرستنده معتبر نمی باشد."
            Case 6
                Return " سامانه در حال بروزرسانی می باشد."
            Case 7
                Return "متن حاوی کلمه فیلتر شده می باشد."
            Case 8
                Return "نا مشخص"
            Case 9
                Return " ارسال از خطوط عمومی از طریق وب سرویس امکان پذیر نمی باشد."
            Case 10
                Return "کاربر مورد نظر فعال نمی باشد."
            Case 11
                Return " ارسال نشده"
            Case 12
                Return "مدارک کاربر کامل نمی باشد."
            ' Select Case takes the first matching branch, so 99 gets its own text here before the
            ' 13 To 99 range is tested. Code 50 reaches the range branch, and 100 or -8 reach Case
            ' Else.
            Case 99
                Return " ارسالی"
            Case 13 To 99
                Return "نا مشخص"
            Case Else
                Return "ارسال شده است"
        End Select
    End Function

    ''' <summary>
    ''' Builds the text in a local variable and returns it once. Codes 0 to 5 have entries, and any
    ''' other value, negative ones included, gets the unknown text.
    ''' </summary>
    Private Function GreenStatusResult(ByVal mValue As Integer) As String
        Dim mResult As String = ""
        Select Case mValue
            Case 0
                mResult = "نام کاربری و یا رمز عبور اشتباه است"
            Case 1
                mResult = "ارسال با موفقیت انجام شده است"
            Case 2
                mResult = "اعتبار کافی نیست"
            Case 3
                mResult = "محدودیت در ارسال روزانه"
            Case 4
                mResult = "محدودیت در حجم ارسال"
            Case 5
                mResult = "شماره فرستنده معتبر نیست"
            Case Else
                mResult = "نا مشخص"
        End Select
        Return mResult
    End Function
    ''' <summary>
    ''' The codes listed are not contiguous (0 to 11, 20, 21, 24, 29 to 32, 38, 46, 57, 77), so a
    ''' gap value such as 12 or 25 returns the Case Else text.
    ''' </summary>
    Private Function SMS3000Result(ByVal mValue As Long) As String
        Select Case mValue
            Case 0
                Return "موفقیت آمیز بود"
            Case 1
                Return "نام کاربری یا رمز عبور معتبر نمی باشد"
            Case 2
                Return "آرایه ها خالی می باشد"
            Case 3
                Return "طول آرایه ها بیش از 100 می باشد"
            Case 4
                Return "طول آرایه ها با همدیگر تطابق ندارد"
            Case 5
                Return "امکان دریافت پیام جدید وجود ندارد"
            Case 6
                Return "حساب کاربری غیر فعال می باشد"
            Case 7
                Return "امکان دسترسی به خط مورد نظر وجود ندارد"
            Case 8
                Return "شماره گیرنده نا معتبر است"
            Case 9
                Return "حساب اعتبار ریالی مورد نیاز را دارا نمی باشد"
            Case 10
                Return "خطایی در سیستم رخ داده است دوباره سعی نمایید"
            Case 11
                Return "  نامعتبر می باشد .IP "
            Case 20
                Return "  شماره مخاطب فیلتر شده می باشد . "
            Case 21
                Return "ارتباط با سرویس دهنده قطع می باشد "
            Case 24
                Return "امکان استفاده از این سرویس در پلن رایگان وجود ندارد"
            Case 30
                Return "وضعیت دریافت نشده است(یا پیامک در صف ارسال قرار دارد)"
            Case 31
                Return "رسیده به گوشی "
            Case 32
                Return "نرسیده به گوشی"
            Case 38
                Return "رسیده به مخابرات"
            Case 46
                Return "نرسیده به مخابرات"
            Case 57
                Return "شماره گیرنده جز لیست سیاه می باشد"
            ' Case 29 comes after 57 in the list. The case values are all distinct, so their order
            ' does not change any result.
            Case 29
                Return "شناسه ارسال شده صحیح نمی باشد"
            Case 77
                Return "ارسال موفق - منتظر تایید دریافت "
            Case Else
                Return "نا مشخص "
        End Select
    End Function
    ''' <summary>
    ''' Returns an empty string for any code it does not list, and SaveResultInBaseRahyabAccount
    ''' uses that empty result to skip the code.
    ''' </summary>
    Private Function SmsResultRahyanAccount(ByVal mValue As Integer) As String
        Select Case mValue
            Case 0
                Return " منتظر دریافت مخابرات"
            Case 1
                Return " ارسال شده به مخابرات"
            Case 2
                Return "رسیده به گوشی"
            Case 8
                Return "منقضی شده"
            Case 9
                Return "بلاک شده توسط مخابرات"
            Case -1
                Return "به مخابرات ارسال شد"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' The listed codes fall into groups 0 to 7, 77, 80 to 85, 98, 99, 301 to 316, 962, 963 and
    ''' 1001 to 1005. Codes 303 and 305 share one text, and 1003 to 1005 share another.
    ''' </summary>
    Private Function SmsResultRadCom(ByVal mValue As Integer) As String

        Select Case mValue
            Case 0
                Return "با موفقیت انجام شد"
            Case 1
                Return " متن پیام خالی میباشد"
            Case 2
                Return "کاربر محدود گردیده است"
            Case 3
                Return "شماره ارسالی به شما تعلق ندارد "
            Case 4
                Return " دریافت کننده وارد نگردیده است"
            Case 5
                Return "اعتبار شما ناکافی است"
            Case 6
                Return "تعدا رشته پیام نامناسب می باشد"
            Case 7
                Return "خط مورد نظر برای ارسال انبوه مناسب نمیباشد "
            Case 77
                Return "به مخابرات ارسال شد"
            Case 80 'منتظر
                Return "در حال ارسال"
            Case 81
                Return "ارسال شده "
            Case 82
                Return "رسیده به مخابرات"
            Case 83
                Return "نرسیده به گوشی"
            Case 84
                Return " بلک لیست"
            Case 85
                Return "رسیده به گوشی"
            Case 98
                Return "حد باالی دریافت کننده رعایت نگردیده است"
            Case 99
                Return "اپراتور شماره ارسال کننده قطع میباشد "
            Case 962
                Return " نام کاربری یا رمز عبور اشتباه می باشد. "
            Case 963
                Return "کاربر شما محدود گردیده است. "
                '     ثبت کاربر
            Case 301
                Return "از حرف ویژه در نام کاربری استفاده گردیده است"
            Case 302
                Return "قیمت گذاری انجام نشده است"
            Case 303
                Return "نام کاربری وارد نگردیده است"
            Case 304
                Return "نام کاربری قبال انتخاب گردیده است"
            Case 305
                Return "نام کاربری وارد نگردیده است"
            Case 306
                Return "کد ملی وارد نگردیده است"
            Case 307
                Return "کد ملی به خطا وارد شده است"
            Case 308
                Return "شماره شناسنامه نا معتبر است"
            Case 309
                Return "شماره شناسنامه وارد نگردیده است"
            Case 310
                Return "ایمیل کاربر وارد نگردیده است "
            Case 311
                Return "شماره تلفن وارد نگردیده است"
            Case 312
                Return "تلفن به درستی وارد نگردیده است "
            Case 313
                Return "آدرس شما وارد نگردیده است"
            Case 314
                Return "شماره موبایل را وارد نکرده اید"
            Case 315
                Return "شماره موبایل به نادرستی وارد گردیده است"
            Case 316
                Return "سطح دسترسی به نادرستی وارد گردیده است"
            Case 1001
                Return "فرمت نام کاربری درست نمیباشد)حداقل ۵ کاراکتر، فقط حروف واعداد("
            Case 1002
                Return "گذر واژه خیلی ساده میباشد)حداقل ۸ کاراکتر بوده و نام کاربری،ایمیل و شماره موبایل در آن وجود نداشته باشد(."
            Case 1003, 1004, 1005
                Return "مشکل در ثبت، با پشتیبانی تماس بگیرید."
            ' SaveResultInBaseRadcom compares against this exact string, so a code that reaches
            ' Case Else is never stored.
            Case Else
                Return "نا مشخص"
        End Select

    End Function

    ''' <summary>
    ''' Resolves a text in two passes and reports a normalized index back through the ByRef i. When
    ''' i is omitted it defaults to 100, which no case of the first Select matches, so the raw
    ''' string code in mValue decides the result.
    ''' </summary>
    Private Function sms98Result(ByVal mValue As String, Optional ByRef i As Integer = 100) As String
        Try
            ' First pass: an index from 0 to 11 returns its text directly and writes the same
            ' index back to i. For example, i = 6 returns the insufficient-credit text with i
            ' still 6.
            Select Case i
                Case 1 'Unauthorized
                    i = 1
                    Return " عدم تطابق نام کاربری و کلمه ی عبور. لطفا با پشتیبانی تماس بگیرید "
                Case 2 'Invalid credentials
                    i = 2
                    Return " نام کاربری یا کلمه ی عبور اشتباه است. لطفا با پشتیبانی تماس بگیرید  "
                Case 3 'BadRequest
                    i = 3
                    Return "  کاراکتر غیر مجاز در متن وجود دارد "
                Case 4
                    i = 4
                    Return " متن پیامک خالی است "
                Case 5
                    i = 5
                    Return " خطای شارژ  . لطفا با پشتیبانی تماس بگیرید "
                Case 6 'Insufficient credit
                    i = 6
                    Return " شارژ پنل شما کافی نیست لطفا پنل را شارژ نمایید "
                Case 7
                    i = 7
                    Return " شماره موبایل صحیح نیست "
                Case 8 'AuthorizationDenied
                    i = 8
                    Return " عدم تطابق کلمه عبور با رمز ورود با پشتیبانی تماس بگیرید "
                Case 9
                    i = 9
                    Return " کاراکتر غیر مجاز در متن وجود دارد  "
                Case 10
                    i = 10
                    Return " حساب کاربری شما مسدود شده است با پشتیبانی پیام کوتاه تماس بگیرید "
                Case 11 'Forbidden
                    i = 11
                    Return " مرحله دوم ثبت نام شما کامل نشده است ، لطفا ثبت نام خود را کامل نمایید "
                Case 0
                    i = 0
                    Return "ارسال با موفقیت انجام شد"

            End Select

            ' Second pass: the gateway's raw string code is translated to the same index. For
            ' example, "-19" sets i to 6 and returns the same text as index 6, and "2" sets i to 0
            ' for success.
            Select Case mValue
                Case "-3"
                    i = 1
                    Return " عدم تطابق نام کاربری و کلمه ی عبور. لطفا با پشتیبانی تماس بگیرید "
                Case "10"
                    i = 2
                    Return " نام کاربری یا کلمه ی عبور اشتباه است. لطفا با پشتیبانی تماس بگیرید  "
                Case "11"
                    i = 3
                    Return "  کاراکتر غیر مجاز در متن وجود دارد "
                Case "-17"
                    i = 4
                    Return " متن پیامک خالی است "
                Case "-18"
                    i = 5
                    Return " خطای شارژ  . لطفا با پشتیبانی تماس بگیرید "
                Case "-19"
                    i = 6
                    Return " شارژ پنل شما کافی نیست لطفا پنل را شارژ نمایید "
                Case "-22"
                    i = 7
                    Return " شماره موبایل صحیح نیست "
                Case "66"
                    i = 8
                    Return " عدم تطابق کلمه عبور با رمز ورود با پشتیبانی تماس بگیرید "
                Case "11111"
                    i = 9
                    Return " کاراکتر غیر مجاز در متن وجود دارد  "
                Case "Hang"
                    i = 10
                    Return " حساب کاربری شما مسدود شده است با پشتیبانی پیام کوتاه تماس بگیرید "
                Case "No Doc"
                    i = 11
                    Return " مرحله دوم ثبت نام شما کامل نشده است ، لطفا ثبت نام خود را کامل نمایید "
                Case "2"
                    i = 0
                    Return "ارسال با موفقیت انجام شد"
                ' An unmatched string leaves i unchanged and returns the generic unknown-error
                ' text, the same text smsAdpResult uses for its Case Else.
                Case Else
                    Return "ﺧﻄﺎي ﻧﺎﺷﻨﺎﺧﺘﻪ دوﺑﺎره ﺗﻼش ﻧﻤﺎﯾﯿﺪ"
            End Select
        Catch ex As Exception
            Return ex.Message

        End Try

    End Function

    
    
    ''' <summary>
    ''' Codes 0 to 12 and 15 have entries. Codes 13 and 14, and any negative value, fall to Case
    ''' Else.
    ''' </summary>
    Private Function smsAdpResult(ByVal mValue As Integer) As String
        Select Case mValue
            Case 0
                Return "   با موفقیت ارسال شد "
            Case 1
                Return "   شناسه کاربری اشتباه است "
            Case 2
                Return "   رمز عبور اشتباه داده شده است "
            Case 3
                Return "   شماره ارسال کننده مشخص شده جز مجموعه های تخصیص داده شده برای مشتری نمی باشد "
            Case 4
                Return "   شماره درگاه (پورت)با نوع پیام مطابقت ندارد "
            Case 5
                Return "   مشتری اعتبار کافی برای ارسال پیام ندارد "
            Case 6
                Return "   نوع پیام مشخص شده قابل پشتیبانی توسط سیستم نمی باشد "
            Case 7
                Return "   پارامتر های ارسال شده برای سیستم دارای تناقض می باشد "
            Case 8
                Return "   تعداد پیام های ارسالی از حداکثر تعداد پیام های مشخص شده در سیستم بیشتر است "
            Case 9
                Return "   در صورتی که در زمان ارسال شماره ارسال کننده مشخص نشده باشدو برای مشتری شماره پیش فرض تعیین نشده باشداین پیام داده می شود "
            Case 10
                Return "  مشتری غیر فعال می باشد  "
            Case 11
                Return "  طول پیام بیشتر از حداکثر طول پیام مشخص شده برای سیستم می باشد  "
            Case 12
                ' Code 12 returns a placeholder of question marks and spaces, not a real
                ' description.
                Return "   ؟؟؟ "
            Case 15
                Return "  فاصله زمانی بین درخواست هاکمتر از میزان تعیین شده برای این کاربر می باشد  "
            Case Else
                Return "ﺧﻄﺎي ﻧﺎﺷﻨﺎﺧﺘﻪ دوﺑﺎره ﺗﻼش ﻧﻤﺎﯾﯿﺪ"
        End Select

    End Function
End Class
