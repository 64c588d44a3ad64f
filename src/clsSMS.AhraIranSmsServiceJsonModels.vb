Option Strict Off
Option Explicit On
Imports System.Threading
Imports System.Runtime.Serialization
Imports RestSharp

Partial Public Class clsSMS
    Inherits clsDataAccess

    ''' <summary>
    ''' Named numeric codes, from -1 for Error up to 9 for Blocked; the values are not consecutive.
    ''' </summary>
    Public Enum RahyabBulkSendStatus
        [Error] = -1
        Post = 0
        Delivered = 2
        [Failed] = 5
        Blocked = 9
    End Enum


    ''' <summary>
    ''' Polls up to 20 rows that have status 1, flag 77 and a positive sms_rowID, newest first. For
    ''' each row it asks the Ahra service for a delivery status and stores that status as the row's
    ''' flag. The returned text is a log with one line per row.
    ''' </summary>
    Public Function ReciveMsgDeliveryFrom3000Ahra(ByVal smsUserName As String, ByVal smsPassword As String, ByVal uNumber As Integer, ByVal UserCode As Long) As String
        'اگر خطایی رخ دهد به برچسب خطایی مراجعه شود
        On Error GoTo JalrarenError
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim _sms_ID As Long = 0
        Dim ResultRecord As String = ""
        Dim smsRowID As Long
        System.Windows.Forms.Application.DoEvents()
        Dim ServiceSMS As New IWebService

        'چنانچه نام دامنه يا  نام كاربري و يا كلمه عبور خالي باشد بايد فرد دوباره تلاش كند
        If String.IsNullOrEmpty(smsUserName) Or String.IsNullOrEmpty(smsPassword) Or _
            String.IsNullOrEmpty(uNumber) Then
            ReciveMsgDeliveryFrom3000Ahra = "لطفا نام دامنه ، نام کاربر ، رمز عبور و شماره رهگیری را بدرستی وارد نمائید"
            Exit Function
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim dr As DataTable = New DataTable
        Dim dsTemp As DataTable = New DataTable
        'فقط خطوطی که شماره خط دارند را انتخاب می كنیم
        dr = GetDataTable("Select Top 20  * from tbl_Sms Where SMS_Status = 1 and    sms_rowID > 0   And SMS_FLAG =  77  Order By SMS_ID desc ; ")

        ' An empty selection returns the "nothing found" text with the time, before any service
        ' call is made.
        If dr.Rows.Count < 1 Then
            ReciveMsgDeliveryFrom3000Ahra = "هیچ آیتمی برای ارسال پیدا نشد" & mdlMain.ClsPublic.FarsiCHTime(" ")
            Exit Function
        End If

        Dim ReciveMessage As String = ""
        ReciveMsgDeliveryFrom3000Ahra = ""
        Dim nSMS_Deliver_Status As Integer

        For i As Integer = 0 To dr.Rows.Count - 1
            smsRowID = Val(dr.Rows(i)("sms_rowID").ToString().Trim())
            ' The trimmed SMS_Orginal text is what identifies the message to GetDeliveryStatus.
            ' sms_rowID only appears in the log lines.
            ReciveMessage = dr.Rows(i)("SMS_Orginal").ToString().Trim()
            _sms_ID = Val(dr.Rows(i)("SMS_ID").ToString().Trim())

            ' Resume Next covers this single call. A failed call appends its error text with
            ' SMS_ID and sms_rowID, skips the row without changing it, and restores the
            ' JalrarenError handler before continuing.
            On Error Resume Next
            nSMS_Deliver_Status = ServiceSMS.GetDeliveryStatus(smsUserName, smsUserName, smsPassword, ReciveMessage)
            If Err.Number <> 0 Then
                ReciveMsgDeliveryFrom3000Ahra &= Err.Description & " " & _sms_ID & " " & smsRowID & vbCrLf
                Err.Clear()
                On Error GoTo JalrarenError
                Continue For
            End If
            On Error GoTo JalrarenError
            Dim STATUS_Name As String = GetFarsiDeliveryStatus(nSMS_Deliver_Status)
            ' The status text is appended twice: first on its own here, then again with the ids
            ' and a line break.
            ReciveMsgDeliveryFrom3000Ahra += STATUS_Name
            System.Windows.Forms.Application.DoEvents()
            ' Waits one second per row, so a full batch of 20 takes at least 20 seconds.
            System.Threading.Thread.Sleep(1000)
            ReciveMsgDeliveryFrom3000Ahra &= GetFarsiDeliveryStatus(nSMS_Deliver_Status) & " " & _sms_ID & " " & smsRowID & vbCrLf

            ' The returned code is written as is, with no mapping of negative values. Any code
            ' other than 77 drops the row from the next poll.
            ExecuteSQL("Update tbl_Sms Set SMS_Status = 1 ,  SMS_FLAG = " & nSMS_Deliver_Status & " , SMS_SendDate = getdate() Where SMS_ID = " & _sms_ID & " ")

        Next
        dr.Clear()
        dr = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
        System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Exit Function
' Only the row whose SMS_ID was last read is marked status 2 and flag 2. If the error occurs
' before the loop starts, the update targets SMS_ID 0.
JalrarenError:
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ExecuteSQL("Update tbl_Sms Set SMS_FLAG = 2  , SMS_Status= 2 , SMS_SendDate = getdate() Where SMS_ID = " & _sms_ID & " ")

        ReciveMsgDeliveryFrom3000Ahra = "Error To Send SMS To Server ...... " & vbCrLf & Err.Description & vbCrLf
        Exit Function
    End Function

    ''IRAN SMS PROVIDER WEB-Service--------------------------------------------

    Public Function SendIranSmsService(apikey As String, receptor As String, message As String, checkingids As String, sender As String) As IRestResponse
        ' Builds a form POST with the key in an "apikey" header. On any exception it shows a
        ' message box and returns Nothing, so callers must check for Nothing.
        Try
            Dim request As RestSharp.RestRequest = New RestRequest(Method.POST)
            request.AddHeader("apikey", apikey)
            request.AddParameter("receptor", receptor)
            request.AddParameter("message", message)
            request.AddParameter("checkingids", checkingids)
            request.AddParameter("sender", sender)
            ' Today has a local Kind, so the offset is local. The value is local midnight of the
            ' current day, given as Unix seconds.
            request.AddParameter("senddate", New DateTimeOffset(DateAndTime.Today).ToUnixTimeSeconds().ToString())
            Console.WriteLine(request)

            Dim client As RestClient = New RestClient(My.Settings.IranSmsServiceSimpleUrl)
            Console.WriteLine(client)

            Return client.Execute(request)

        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Sends a template message (type 1). The message text is split on commas into param1, param2
    ''' and so on, one field per piece.
    ''' </summary>
    Public Function SendIranSmsServiceVerify(apikey As String, receptor As String, message As String, template As String, sender As String) As IRestResponse
        Try
            Dim client As RestClient = New RestClient(My.Settings.IranSmsServiceVerifyUrl)
            Dim request As RestSharp.RestRequest = New RestSharp.RestRequest(Method.POST)
            request.AddHeader("apikey", apikey)
            request.AddParameter("receptor", receptor)


            request.AddParameter("type", 1)
            request.AddParameter("template", template)


            Dim pos1 As Integer = 1
            Dim pos2 As Integer = 1
            ' N commas give N+1 parameters. A message without commas is sent whole as param1.
            Dim numberOfParams As Integer = CountCharacter(message, ",")

            If numberOfParams > 0 Then
                Dim param As String = ""
                ' IndexOf is 0-based while Mid is 1-based, so a comma's index equals the 1-based
                ' position of the character before it. For example, "a,bc,d" gives: i=1, pos2=1,
                ' Mid(1,1)="a"; i=2, pos1=3, pos2=4, Mid(3,2)="bc"; i=3, pos1=6, pos2=-1,
                ' Mid(6)="d".
                For i As Integer = 1 To numberOfParams + 1
                    pos2 = message.IndexOf(",", pos1)
                    If pos2 > 0 And pos1 = 1 Then
                        param = Mid(message, pos1, pos2).Trim
                        request.AddParameter("param" + i.ToString, param)
                    ElseIf pos2 > 0 And pos1 <> 1 Then
                        param = Mid(message, pos1, pos2 - pos1 + 1).Trim
                        request.AddParameter("param" + i.ToString, param)
                    ElseIf pos2 = -1 Then
                        param = Mid(message, pos1).Trim
                        request.AddParameter("param" + i.ToString, param)
                    End If
                    ' Adds 1 to convert the comma's index to its 1-based position, and 1 more to
                    ' step past the comma.
                    pos1 = pos2 + 2
                Next
            Else
                request.AddParameter("param1", message)
            End If

            Console.WriteLine(request)
            Console.WriteLine(client)

            Return client.Execute(request)

        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts exact, case-sensitive matches of ch. An empty string gives 0.
    ''' </summary>
    Public Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Dim c As Integer = 0
        For Each vch As Char In value
            If vch = ch Then c += 1
        Next
        Return c
    End Function

End Class

''' <summary>
''' One Asanak status reply. ReciveMsgFromAsanak fills it with JsonConvert, matching fields by name,
''' and reads only Status through Val.
''' </summary>
Public Class JSON_RESULT_ASANAK
    Public MsgID As String
    Public Status As String
    Public SendTime As String
    Public DeliverTime As String
End Class

Public Class JSON_RESULT_ASANAK_V
    Public Data As JSON_RESULT_ASANAK()
End Class

''' <summary>
''' To is bracketed because it is a VB keyword. It holds the recipients as an array.
''' </summary>
Public Class CustomersRest
    Public op As String
    Public uname As String
    Public pass As String
    Public message As String
    Public from As String
    Public [To] As String()
End Class

Public Class Customersdelivery
    Public op As String
    Public uname As String
    Public pass As String
    Public uniqid As Integer
    Public messageid As Integer
End Class

Public Class JSON_result
    Public result As String
    Public MessageIDs As String
End Class

''' <summary>
''' DataContract and DataMember make each field serializable under its own name. references is a
''' list of Long ids.
''' </summary>
<Serializable>
<DataContract>
Public Class ARMAGHAN_result
    <DataMember>
    Public errorModel As ArmaghanErrorModelValue
    <DataMember>
    Public states As ArmaghanStatesModelValue
    <DataMember>
    Public userInfo As ArmaghanUserInfoModelValue
    <DataMember>
    Public result As ArmaghanResultModelValue
    <DataMember>
    Public references As Long()
End Class

<Serializable>
<DataContract>
Public Class ArmaghanStatesModelValue
    <DataMember>
    Public id As Long
    <DataMember>
    Public state As Long
End Class

<Serializable>
<DataContract>
Public Class ArmaghanErrorModelValue
    <DataMember>
    Public errorCode As Long
    <DataMember>
    Public message As String
    ''' <summary>
    ''' Typed as Object, so any JSON value type can be held here.
    ''' </summary>
    <DataMember>
    Public timestamp As Object
End Class

<Serializable>
<DataContract>
Public Class ArmaghanUserInfoModelValue
    <DataMember>
    Public credit As Long
End Class

<Serializable>
<DataContract>
Public Class ArmaghanResultModelValue
    <DataMember>
    Public recordsTotal As Long
    <DataMember>
    Public recordsFiltered As Long
    <DataMember>
    Public data As ArmaghanDataModelValue()
End Class

<Serializable>
<DataContract>
Public Class ArmaghanDataModelValue
    <DataMember>
    Public id As Long
    <DataMember>
    Public content As String
    <DataMember>
    Public destination As Long
    <DataMember>
    Public originator As Long
    <DataMember>
    Public insertDate As Long
End Class
