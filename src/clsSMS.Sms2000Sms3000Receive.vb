' Pulls incoming SMS from two SOAP web service clients and records every message in the SMS list
' through AddToSmsList. Messages whose first character is a command marker get a reply, which is
' queued with AddToSmsList too. Each reply needs its own base config entry under 148 to be
' switched on (BC_Check); its BC_Desc text is then filled by ReplaceFiledByName from a database
' view. ReciveMsgFrom2000 dispatches commands only while isDeliverAcsReciptID is set;
' ReciveMsgFrom3000 always dispatches, can extend a warranty record and ends by sending the queued
' list. Both show the wait cursor while working and return either a summary of what arrived or an
' error text.
Option Strict Off
Option Explicit On


Imports System.ServiceModel
Imports System.Data
Imports System.Web

Imports ADODB

Imports SMS_SERVICE.com.parsasms
Imports SMS_SERVICE.com.adpdigital.ws
Imports SMS_SERVICE.ir.mydomain.www
Imports SMS_SERVICE.ir.bamdad.api
Imports SMS_SERVICE.com.ocs.www

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Reads pending messages from the first service with trimmed credentials and returns a heading
    ''' followed by one "sender  content" line per message, or an error text if anything fails once
    ''' the handler is set.
    ''' </summary>
    Public Function ReciveMsgFrom2000(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String
        Dim sws As com.adpdigital.ws.JaxRpcMessagingServiceService
        Dim receiveResult As com.adpdigital.ws.ReceiveResult
        Dim mptr As String()
        Dim intSender As String()
        Dim N As String
        Dim result As String

        ' The client is built before On Error is set, so an exception from this constructor
        ' reaches the caller instead of errorTrap.
        sws = New com.adpdigital.ws.JaxRpcMessagingServiceService()
        ' From here any runtime error jumps to errorTrap, which resets the cursor and returns the
        ' error description; messages stored before the failure stay stored.
        On Error GoTo errorTrap

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ReDim mptr(0)
        ReDim intSender(0)

        N = 1

        result = ""

        ' Pumps pending window messages so the wait cursor is shown before the blocking web call.
        System.Windows.Forms.Application.DoEvents()
        ' Nothing and the two zeros are fixed arguments; the loop below reads the messages
        ' collection of the result, and a failure in the call goes to errorTrap.
        receiveResult = sws.receive(smsUserName.Trim, smsPassword.Trim, Nothing, 0, 0)
        Dim SmsID As String = ""
        For cnt = 0 To receiveResult.messages.Count - 1
            ' Every incoming message is stored first, command or not, with 999 and 11 as fixed
            ' arguments and the current user's customer ID.
            AddToSmsList(
                receiveResult.messages(cnt).from.Trim(),
                receiveResult.messages(cnt).content.Trim(),
                999,
                ClsPublic.FarsiCHDateLong(" "),
                PUBUser.User_CustomerID,
                Today.ToString,
                11,
                "",
                0, 0, 0, 0, 0, 0
            )
            result &= receiveResult.messages(cnt).from & "  " & receiveResult.messages(cnt).content & vbCrLf

            ' Command replies are produced only while isDeliverAcsReciptID is true; otherwise
            ' messages are just stored and listed.
            If isDeliverAcsReciptID Then
                ' Dispatch uses the first character of the trimmed content; Mid on an empty or
                ' all-blank content returns "", which selects Case "".
                Select Case Mid(receiveResult.messages(cnt).content.Trim(), 1, 1)
                    Case "?"
                        ' Each branch is gated by its own config entry; when the entry is off the
                        ' message gets no reply.
                        If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            ' The text after the marker goes through Val, so "?125" queries RE_ID
                            ' = 125, while "?abc" or a bare "?" gives 0.
                            Dim filedValue As String = Mid(receiveResult.messages(cnt).content.Trim, 2)
                            ' ReplaceFiledByName fills the config template from vw_rptReserv rows
                            ' matching the filter; an empty return means no match and is replaced
                            ' by the fixed fallback text on the next line.
                            recivedFiled = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(filedValue) & " ", recivedFiled, 7)
                            If recivedFiled.Length < 1 Then recivedFiled = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"

                            ' The reply goes back to the same sender with 0 and Date.Today, where
                            ' the stored incoming copy used 999 and a date string.
                            AddToSmsList(
                                receiveResult.messages(cnt).from.Trim(),
                                recivedFiled,
                                0,
                                ClsPublic.FarsiCHDateLong(" "),
                                PUBUser.User_CustomerID,
                                Date.Today,
                                0,
                                "",
                                0, 0, 0, 0, 0, 0
                            )
                        End If
                    Case "@"
                        ' The whole trimmed content, marker included, is handed to
                        ' ChangeReciptStatus with the current Persian date and today's date.
                        ChangeReciptStatus(receiveResult.messages(cnt).from.Trim.Trim(), receiveResult.messages(cnt).content.Trim.Trim, ClsPublic.FarsiCHDateLong(" "), Today)
                    Case "0" ' 0_areacode "

                        If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim AreaDesc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            ' The area code is the entire trimmed content including its leading
                            ' zero, so "021" filters on CT_AreaCode = N'021'.
                            Dim areaCode As String = receiveResult.messages(cnt).content.Trim.Trim

                            ' Single quotes are doubled so the code stays inside the N'' literal;
                            ' only customers with CU_TYPE2 = 1 in cities with that area code fill
                            ' the template.
                            AreaDesc = ReplaceFiledByName("tbl_Customer",
                                                            " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode.Replace("'", "''") & "' ) And CU_TYPE2 = 1 ",
                                                            AreaDesc,
                                                            7)
                            If AreaDesc.Length < 1 Then AreaDesc = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"
                            AddToSmsList(
                                receiveResult.messages(cnt).from.Trim(),
                                AreaDesc,
                                0,
                                ClsPublic.FarsiCHDateLong(" "),
                                PUBUser.User_CustomerID,
                                Date.Today,
                                0,
                                "",
                                0, 0, 0, 0, 0, 0
                            )
                        End If
                    ' Serial lookup: "#AB12" becomes PR_Serial = N'AB12' on vw_SerialList, with
                    ' quotes doubled as above.
                    Case "#" ' 0_SerialCode "
                        If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim

                            Dim filedValue As String = Mid(receiveResult.messages(cnt).content.Trim, 2).Replace("'", "''")
                            recivedFiled = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & filedValue & "' ", recivedFiled, 7)

                            ' An empty fill means the serial was not found, and the fixed
                            ' not-valid text is sent instead.
                            If recivedFiled.Length < 1 Then
                                recivedFiled = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                            End If

                            AddToSmsList(receiveResult.messages(cnt).from.Trim(), recivedFiled, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Date.Today, 0, "", 0, 0, 0, 0, 0, 0)

                        End If

                    ' A "*" message is stored and listed but gets no reply.
                    Case "*"

                    Case ""
                        ' Blank content gets the (148, 8) text as it stands, with no database
                        ' lookup.
                        If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim AreaDesc As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            Dim areaName As String = receiveResult.messages(cnt).content.Trim.Trim

                            AddToSmsList(
                                receiveResult.messages(cnt).from.Trim(),
                                AreaDesc,
                                0,
                                ClsPublic.FarsiCHDateLong(" "),
                                PUBUser.User_CustomerID,
                                Date.Today,
                                0,
                                "",
                                0, 0, 0, 0, 0, 0
                            )
                        End If

                    ' Any other first character treats the whole content as a number for
                    ' vw_rptReservAgent; "57" queries RE_ID = 57 together with the fixed date and
                    ' place conditions in the filter.
                    Case Else   ' if an SMS don`t have special contnet 
                        If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            Dim filedValue As String = receiveResult.messages(cnt).content.Trim
                            recivedFiled = ReplaceFiledByName("vw_rptReservAgent", " RE_ID = " & Val(filedValue) & " And  RE_date >= '94/11/20' And RE_PLACE  = 3  ", recivedFiled, 7)
                            If recivedFiled.Length < 1 Then recivedFiled = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"

                            AddToSmsList(
                                receiveResult.messages(cnt).from.Trim(),
                                recivedFiled,
                                0,
                                ClsPublic.FarsiCHDateLong(" "),
                                PUBUser.User_CustomerID,
                                Date.Today,
                                0,
                                "",
                                0, 0, 0, 0, 0, 0
                            )
                        End If
                End Select
            End If


        Next cnt

        ' Reached only when the loop finishes; the Return below keeps control from falling into
        ' errorTrap.
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return "دریافت پیام کوتاه از سرور مرکزی" + result

' Resets the cursor here as well, because the normal reset above is skipped when an error jumps to
' this label.
errorTrap:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return "Error To Send SMS To Server ...... " + vbCrLf + Err.Description + vbCrLf

    End Function

    ''' <summary>
    ''' Reads messages from the second service, stores each one with the sender's customer code,
    ''' answers command markers, then sends everything queued. isRespnse adds a serial reply per
    ''' message using isResponseSerialDesc, and DatabaseName is passed on to the final send.
    ''' </summary>
    Public Function ReciveMsgFrom3000(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As String, ByVal UserCode As Long, Optional ByVal isRespnse As Boolean = False, Optional ByVal isResponseSerialDesc As String = "", Optional ByVal DatabaseName As String = "") As String
        Dim sws3000 As com.parsasms.v2
        Dim newMessages As com.parsasms.Messages()
        Dim Result As String

        sws3000 = New com.parsasms.v2()
        On Error GoTo errorTrap

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Result = ""

        System.Windows.Forms.Application.DoEvents()

        ' uNumber is passed straight to the service along with the trimmed credentials and a fixed
        ' 0.
        newMessages = sws3000.GetReceiveMessages(smsUserName.Trim, smsPassword.Trim, uNumber, 0)

        ' A null message array means nothing to do: the cursor is reset and an empty string is
        ' returned, without the final send.
        If newMessages Is Nothing Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Return ""
        End If
        Dim objFun = New clsGeneral
        For cnt As Integer = 0 To newMessages.Count - 1
            ' The sender's mobile number is mapped to a customer code, which serves as the
            ' customer argument both for the stored copy and for most replies.
            Dim customerCode As Long = objFun.FindCustomerCodeByMobile(newMessages(cnt).SenderNumber)

            AddToSmsList(newMessages(cnt).SenderNumber,
                         newMessages(cnt).Body,
                         customerCode,
                         ClsPublic.FarsiCHDateLong(" "),
                         customerCode,
                         Today.ToString,
                         11,
                         "",
                         0, 0, 0, 0, 0, 0
            )
            ' With isRespnse set, getSerialFromSerialList answers before the marker dispatch, so
            ' one message can get that reply and a marker reply as well.
            If isRespnse Then
                getSerialFromSerialList(newMessages(cnt).Body, newMessages(cnt).SenderNumber, isResponseSerialDesc)
            End If
            Result &= "متن پیام : " & newMessages(cnt).Body & "  از شماره " & newMessages(cnt).SenderNumber & newMessages(cnt).ReceiveDate.ToString & vbCrLf

            Dim Id As Long = 0

            ' The body is not trimmed before its first character is taken, so " ?12" with a
            ' leading space does not match "?" and goes to Case Else.
            Select Case Mid(newMessages(cnt).Body, 1, 1)
                Case "?"
                    If ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 4, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        ' Same Val rule as the other reservation lookup: "?125" gives RE_ID = 125.
                        ' This reply passes the current user's customer ID as its fifth argument
                        ' rather than the sender's code.
                        Dim filedValue As String = Mid(newMessages(cnt).Body, 2)
                        recivedFiled = ReplaceFiledByName("vw_rptReserv", " RE_ID = " & Val(filedValue) & " ", recivedFiled, 7)
                        If recivedFiled.Length < 1 Then recivedFiled = "هیچ آیتمی با این اطلاعات در فهرست داده ها وجود ندارد"

                        AddToSmsList(
                            newMessages(cnt).SenderNumber,
                            recivedFiled,
                            customerCode,
                            ClsPublic.FarsiCHDateLong(" "),
                            PUBUser.User_CustomerID,
                            Date.Today,
                            0,
                            "",
                            0, 0, 0, 0, 0, 0
                        )

                    End If
                Case "@"
                    ChangeReciptStatus(newMessages(cnt).SenderNumber.Trim(), newMessages(cnt).Body.Trim, ClsPublic.FarsiCHDateLong(" "), Today)
                Case "0" ' 0_areacode "

                    ' A trimmed body under five characters that starts with "0", such as "021", is
                    ' treated as an area code; longer ones go to the area description branch
                    ' below.
                    If newMessages(cnt).Body.Trim.Length < 5 Then   ' areaCode
                        If ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim AreaDesc As String = CStr(ClsPublic.FillBaseConfig(148, 6, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            Dim areaCode As String = newMessages(cnt).Body.Trim.Replace("'", "''")

                            ' The final argument is 30 here rather than 7, and the fill result may
                            ' be long enough to need splitting.
                            AreaDesc = ReplaceFiledByName("tbl_Customer",
                                                            " CT_ID IN (SELECT CT_ID FROM tbl_City WHERE  CT_AreaCode = N'" & areaCode & "' ) And CU_TYPE2 = 1 ",
                                                            AreaDesc,
                                                            30)
                            ' A fill of one character or less counts as no match and gets the
                            ' no-city text.
                            If AreaDesc.Length > 1 Then
                                Dim lenStr As Integer = AreaDesc.Length
                                Dim tmpstr As String = ""

                                ' Splits the text into 180-character pieces, one SMS each: for 400
                                ' characters (400 - 1) \ 180 = 2, so i runs 0 to 2 and sends
                                ' characters 1-180, 181-360 and 361-400.
                                For i As Integer = 0 To (lenStr - 1) \ 180

                                    tmpstr = Mid(AreaDesc, i * 180 + 1, 180)

                                    AddToSmsList(
                                        newMessages(cnt).SenderNumber,
                                        tmpstr,
                                        customerCode,
                                        ClsPublic.FarsiCHDateLong(" "),
                                        customerCode,
                                        Date.Today,
                                        0,
                                        "",
                                        0, 0, 0, 0, 0, 0
                                    )
                                Next
                            Else
                                AreaDesc = "هیچ شهری با این اطلاعات در فهرست داده ها وجود ندارد"

                                AddToSmsList(
                                    newMessages(cnt).SenderNumber,
                                    AreaDesc,
                                    customerCode,
                                    ClsPublic.FarsiCHDateLong(" "),
                                    customerCode,
                                    Date.Today,
                                    0,
                                    "",
                                    0, 0, 0, 0, 0, 0
                                )
                            End If

                        End If
                    Else    ' area Desc enquiry
                        ' A body of five or more characters starting with "0" gets the (148, 8)
                        ' text unchanged, as a blank body does.
                        If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                            Dim AreaDesc As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                            Dim areaName As String = newMessages(cnt).Body.Trim

                            AddToSmsList(
                                newMessages(cnt).SenderNumber,
                                AreaDesc,
                                customerCode,
                                ClsPublic.FarsiCHDateLong(" "),
                                customerCode,
                                Date.Today,
                                0,
                                "",
                                0, 0, 0, 0, 0, 0
                            )

                        End If
                    End If
                ' The "#" lookup matches PR_Serial only, using the text after the marker with
                ' quotes doubled.
                Case "#" ' 0_SerialCode "
                    If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim filedValue As String = Mid(newMessages(cnt).Body, 2).Replace("'", "''")
                        recivedFiled = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & filedValue & "' ", recivedFiled, 7)

                        If recivedFiled.Length < 1 Then
                            recivedFiled = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(
                              newMessages(cnt).SenderNumber,
                              recivedFiled, customerCode,
                              ClsPublic.FarsiCHDateLong(" "),
                              customerCode,
                              Date.Today,
                              0,
                              "",
                              0, 0, 0, 0, 0, 0
                        )

                    End If
                ' "$" runs the same PR_Serial lookup as "#" but fills the template of entry (148,
                ' 18).
                Case "$" ' 0_SerialCode "
                    If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim filedValue As String = Mid(newMessages(cnt).Body, 2).Replace("'", "''")
                        recivedFiled = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & filedValue & "' ", recivedFiled, 7)

                        If recivedFiled.Length < 1 Then
                            recivedFiled = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود"
                        End If
                        AddToSmsList(
                              newMessages(cnt).SenderNumber,
                              recivedFiled,
                              customerCode,
                              ClsPublic.FarsiCHDateLong(" "),
                              customerCode,
                              Date.Today,
                              0,
                              "",
                              0, 0, 0, 0, 0, 0
                        )

                    End If
                ' Either case of the letter triggers the warranty extension, gated by entry (148,
                ' 18) like "$".
                Case "G", "g"
                    If ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim recivedFiled As String = CStr(ClsPublic.FillBaseConfig(148, 18, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim filedValue As String = Mid(newMessages(cnt).Body, 2).Replace("'", "''")
                        Dim dt As New DataTable
                        ' Matches the serial against PR_Serial or PR_Serial2, and only when the
                        ' start date is less than six months back, SE_EndDate2 is still empty or
                        ' null, and CO_id is 40.
                        dt = clsDATA.GetDataTable("SELECT * FROM vw_serialList Where   ( PR_Serial = N'" & filedValue & "'    OR PR_Serial2 =  N'" & filedValue & "' ) and DATEDIFF (M , SE_StartDateEng , GETDATE()) < 6 and ( SE_EndDate2 = '' or SE_EndDate2 is null )  and CO_id = 40  ")

                        Dim qstrsub As String
                        If dt.Rows.Count > 0 Then
                            ' Only the first matching row is used.
                            If Val(dt.Rows(0).Item("CO_ID")) = 40 Then

                                ' In a SQL UPDATE the right-hand side reads the old values, so
                                ' SE_EndDate2 keeps the previous end date while se_enddate becomes
                                ' SE_StartDate plus 18 months through the two database date
                                ' functions. Once SE_EndDate2 holds a nonempty old end date, the
                                ' same serial no longer passes the filter above, so the extension
                                ' is applied once.
                                qstrsub = "Update  tbl_serialList set SE_EndDate2 =   SE_EndDate  , se_enddate =  dbo.fn_DateShamsi(  DATEADD(m ,18, dbo.fn_DatePersianToGregorian(SE_StartDate)) )  , SE_Time = 18    "
                                qstrsub = qstrsub & " WHERE se_id = " & Val(dt.Rows(0).Item("SE_ID")) & " ; "
                                clsDATA.ExecuteSQL(qstrsub)

                                ' Confirms the 18-month warranty to the sender; this copy passes 0
                                ' as the third argument instead of the customer code.
                                AddToSmsList(
                                       newMessages(cnt).SenderNumber,
                                       "از امروز شما دارای گارانتی 18 ماه می باشید ",
                                       0,
                                       ClsPublic.FarsiCHDateLong(" "),
                                       customerCode,
                                       Date.Today,
                                       0,
                                       "",
                                       0, 0, 0, 0, 0, 0
                                 )

                            End If
                        End If
                        ' The table is cleared and released whether or not a row matched.
                        dt.Clear()
                        dt = Nothing


                        ' Runs whether or not the extension happened, so a successful "G" sends
                        ' two replies: the confirmation and this template fill, which matches
                        ' PR_Serial only.
                        recivedFiled = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & filedValue & "' ", recivedFiled, 7)
                        If recivedFiled.Length < 1 Then
                            recivedFiled = "شماره سریال شما معتبر نمی باشد، در صورت نیاز از سایت شرکت پیگیری شود لغو11"
                        End If
                        AddToSmsList(
                                       newMessages(cnt).SenderNumber,
                                       recivedFiled,
                                       customerCode,
                                       ClsPublic.FarsiCHDateLong(" "),
                                       customerCode,
                                       Date.Today,
                                       0,
                                       "",
                                       0, 0, 0, 0, 0, 0
                     )

                    End If
                ' A "*" message is stored and listed but gets no reply.
                Case "*"

                ' The first character is taken before any trimming, so only an empty body reaches
                ' this case.
                Case ""
                    If ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        Dim AreaDesc As String = CStr(ClsPublic.FillBaseConfig(148, 8, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim areaName As String = newMessages(cnt).Body.Trim

                        AddToSmsList(
                            newMessages(cnt).SenderNumber,
                            AreaDesc,
                            customerCode,
                            ClsPublic.FarsiCHDateLong(" "),
                            customerCode,
                            Date.Today,
                            0,
                            "",
                            0, 0, 0, 0, 0, 0
                        )

                    End If

                ' Free text goes through up to two lookups and possibly a default acknowledgement,
                ' so a sender can receive more than one reply from this branch.
                Case Else

                    ' validation of ( otherWise in order to send error msg is not valid String) 
                    Dim errorMsg As String = ""
                    If ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        ' Compares the untrimmed body length with the BC_Code number of entry
                        ' (148, 14); only a body of exactly that length is looked up by
                        ' PR_Serial2.
                        If (newMessages(cnt).Body.Length = CInt(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Code))) Then
                            errorMsg = CStr(ClsPublic.FillBaseConfig(148, 14, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim()
                            Dim ch = newMessages(cnt).Body.Trim.Replace("'", "''")
                            errorMsg = ReplaceFiledByName("vw_SerialList", " PR_Serial2 = N'" & ch & "' ", errorMsg, 7)
                            If errorMsg.Length < 1 Then errorMsg = "شماره سریال ارسالی شما معتبر نمی باشد لغو11"

                            AddToSmsList(
                                        newMessages(cnt).SenderNumber,
                                        errorMsg,
                                        customerCode,
                                        ClsPublic.FarsiCHDateLong(" "),
                                        customerCode,
                                        Date.Today,
                                        0,
                                        "",
                                        0, 0, 0, 0, 0, 0
                            )
                        End If
                    End If

                    ' errorMsg takes the config text before the length check. A body of 3
                    ' characters or fewer clears it again, so it gets the acknowledgement.
                    If ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Check) Then
                        errorMsg = CStr(ClsPublic.FillBaseConfig(148, 5, 0, clsPublics.baseConfigEnum.BC_Desc)).Trim
                        Dim key = newMessages(cnt).Body.Trim
                        If key.Length > 3 Then
                            Dim safeKey As String = key.Replace("'", "''")
                            ' The key is tried against PR_Serial, SE_SERIAL1 and PR_Serial2 at
                            ' once.
                            errorMsg = ReplaceFiledByName("vw_SerialList", " PR_Serial = N'" & safeKey & "' OR SE_SERIAL1 = N'" & safeKey & "'   OR PR_Serial2 =  N'" & safeKey & "' ", errorMsg, 7)
                            If errorMsg.Length < 1 Then
                                errorMsg = "شماره سریال ارسالی شما معتبر نمی باشد لغو11"
                            Else
                                ' A found serial is refused when any tbl_serialList row already
                                ' holds this sender's mobile in CU_Mobil, and the refusal text
                                ' replaces the filled template.
                                If clsGenrals.FindCountRecord("tbl_serialList", " WHERE CU_Mobil  = '" & newMessages(cnt).SenderNumber.Replace("'", "''") & "' ") > 0 Then
                                    errorMsg = "این شماره قبلا کد دریافت کرده است و نمی تواند مجدد کد دریافت نماید  لغو11"
                                End If
                            End If
                            AddToSmsList(
                                                newMessages(cnt).SenderNumber,
                                                errorMsg,
                                                customerCode,
                                                ClsPublic.FarsiCHDateLong(" "),
                                                customerCode,
                                                Date.Today,
                                                0,
                                                "",
                                                0, 0, 0, 0, 0, 0
                            )

                        Else
                            errorMsg = ""
                        End If
                    End If
                    ' errorMsg is empty here in two cases: entry (148, 5) is on and the key was
                    ' short, or that entry is off and entry (148, 14) set no text. In either case
                    ' the fixed acknowledgement is sent.
                    If errorMsg.Length < 1 Then
                        errorMsg = "پبام شما دریافت گردید و در اسرع وقت به درخواست شما رسیدگی خواهد شد - با تشکر  لغو11"
                        AddToSmsList(
                                            newMessages(cnt).SenderNumber,
                                            errorMsg,
                                            customerCode,
                                            ClsPublic.FarsiCHDateLong(" "),
                                            customerCode,
                                            Date.Today,
                                            0,
                                            "",
                                            0, 0, 0, 0, 0, 0
                                        )

                    End If
            End Select

        Next cnt

        ' Sends the queued list, replies from this run included, with the same credentials,
        ' uNumber, DatabaseName and the literal "test1"; an error earlier in the loop jumps past
        ' this call.
        sendSmsFromListBySqlWebService3000Parsa(smsUserName, smsPassword, uNumber, DatabaseName, "test1")

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Returns the heading plus one line per message, carrying its body, sender and receive
        ' date.
        Return "... : پیام های دریافت شده از سرور مرکزی  : ..." + vbCrLf + Result + vbCrLf

' Reached only on an error; messages already stored or queued in the loop stay in the list but are
' not sent by this call.
errorTrap:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Return "Error To Send SMS To Server ...... " + vbCrLf + Err.Description + vbCrLf

    End Function


End Class
