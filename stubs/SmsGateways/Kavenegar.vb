' Stand-in for the Kavenegar SOAP web service (SenderType 19 and 20), http://api.kavenegar.com/soap/v1.asmx,
' that the program's proxy com.kavenegar.api.v1 calls: doc/literal, namespace http://api.kavenegar.com/, with
' the operations clsSMS.Kavenegar.vb and clsSMS.KavenegarTobaMehrAfzarGreenLandMelli.vb use. The work is done by GatewayStore (provider "kavenegar"). An api
' key names the account whose password it is. Every operation answers status 200 or, with no result, 403 (wrong
' login or key) or 418 (no credit). Message states: 5 sent to the operator, 10 delivered, 11 not delivered,
' 100 unknown message id. Each inbound message is handed out once.
Imports System.Web.Services
Imports SMS_SERVICE.com.kavenegar.api

''' <summary>
''' Routes each Kavenegar operation, by login or by api key, through Accepted and then Send,
''' StateCode or Receive against GatewayStore. This stub ignores unixdate and msgmode, so each
''' message is stored at once as Pending, whereas Kavenegar takes unixdate as the time to send the
''' message.
''' </summary>
<WebService(Namespace:="http://api.kavenegar.com/")>
<WebServiceBinding(Name:="v1Soap", [Namespace]:="http://api.kavenegar.com/")>
Public Class Kavenegar
    Inherits WebService

    Private Const Provider As String = "kavenegar"

    <WebMethod()>
    Public Function SendSimpleByLoginInfo(userName As String, password As String, sender As String, message As String, receptor As String(), unixdate As Long, msgmode As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
        Return Send(GatewayStore.Login(Provider, userName, password), sender, message, receptor, status, statusmessage)
    End Function

    <WebMethod()>
    Public Function SendSimpleByApikey(apikey As String, sender As String, message As String, receptor As String(), unixdate As Long, msgmode As Integer, ByRef status As Integer, ByRef statusmessage As String) As Long()
        Return Send(ByKey(apikey), sender, message, receptor, status, statusmessage)
    End Function

    <WebMethod()>
    Public Function GetStatusByLoginInfo(userName As String, password As String, messageid As Long(), ByRef status As Integer, ByRef statusmessage As String) As Integer()
        Dim account = GatewayStore.Login(Provider, userName, password)
        If Not Accepted(account, status, statusmessage) OrElse messageid Is Nothing Then Return Nothing
        Return messageid.Select(Function(id) StateCode(account, id)).ToArray()
    End Function

    <WebMethod()>
    Public Function ReceiveByLoginInfo(userName As String, password As String, lineNumber As String, isread As Short, ByRef status As Integer, ByRef statusmessage As String) As ApiReceive()
        Return Receive(GatewayStore.Login(Provider, userName, password), lineNumber, status, statusmessage)
    End Function

    <WebMethod()>
    Public Function ReceiveByApikey(apikey As String, lineNumber As String, isread As Short, ByRef status As Integer, ByRef statusmessage As String) As ApiReceive()
        Return Receive(ByKey(apikey), lineNumber, status, statusmessage)
    End Function

    Private Shared Function ByKey(apikey As String) As GatewayAccount
        Dim key = If(apikey, "").Trim()
        Dim owner = GatewayStore.Accounts(Provider).FirstOrDefault(Function(a) a.Password = key)
        Return If(owner Is Nothing, Nothing, GatewayStore.Login(Provider, owner.User, key))
    End Function

    Private Shared Function Accepted(account As GatewayAccount, ByRef status As Integer, ByRef statusmessage As String) As Boolean
        If account Is Nothing Then
            status = 403
            statusmessage = "نام کاربری، کلمه عبور یا کلید دسترسی نامعتبر است"
            Return False
        End If
        status = 200
        statusmessage = "تایید شد"
        Return True
    End Function

    ' One id per receptor, in order.
    Private Shared Function Send(account As GatewayAccount, sender As String, message As String, receptor As String(), ByRef status As Integer, ByRef statusmessage As String) As Long()
        If Not Accepted(account, status, statusmessage) OrElse receptor Is Nothing Then Return Nothing
        Dim ids As New List(Of Long)
        For Each number In receptor
            Dim m = GatewayStore.Send(Provider, account, sender, number, message)
            If m Is Nothing Then
                status = 418
                statusmessage = "اعتبار حساب شما کافی نیست"
                Return Nothing
            End If
            ids.Add(m.Id)
        Next
        Return ids.ToArray()
    End Function

    Private Shared Function StateCode(account As GatewayAccount, id As Long) As Integer
        Dim m = GatewayStore.Find(Provider, id)
        If m Is Nothing OrElse m.User <> account.User Then Return 100
        Select Case m.State
            Case DeliveryState.Delivered : Return 10
            Case DeliveryState.Failed : Return 11
            Case Else : Return 5
        End Select
    End Function

    ' Nothing when the line has no new message.
    Private Shared Function Receive(account As GatewayAccount, lineNumber As String, ByRef status As Integer, ByRef statusmessage As String) As ApiReceive()
        If Not Accepted(account, status, statusmessage) Then Return Nothing
        Dim inbox = GatewayStore.Receive(Provider, lineNumber)
        If inbox.Count = 0 Then Return Nothing
        Return inbox.Select(Function(m) New ApiReceive With {.messageid = m.Id, .message = m.Text, .sender = m.Number, .receptor = m.Line,
                                                             .date = New DateTimeOffset(m.Time).ToUnixTimeSeconds()}).ToArray()
    End Function

End Class
