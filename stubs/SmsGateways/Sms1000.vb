' Stand-in for the sms1000 provider's smspro web service (ir.sms1000.smspro in the program, SenderType 1):
' document/literal SOAP in the namespace http://srv-pardis.sms1000.ir/, at /sms1000/WebService/smspro.asmx.
' Messages go through the GatewayStore (provider "sms1000"), whose ids, states, inbox and credit it reports:
'   doSendSMS     "<ReturnIDs>id</ReturnIDs>" (the id follows the first ">"), or "<Error>text</Error>"
'   getInfo       True with the account's credit, or False for a wrong login
'   doReceiveSMS  the inbound messages as XML, each value in CDATA (rowID, origAddr, destAddr, time, message
'                 last); each message is handed out once, so uLastRowID is not needed
'   getDelivery   the state's digit: 0 waiting, 2 delivered, 5 failed; -1 for an unknown user or id
Imports System.Web.Services
Imports System.Runtime.InteropServices

<WebService(Namespace:="http://srv-pardis.sms1000.ir/")>
<WebServiceBinding(Name:="smsproSoap", Namespace:="http://srv-pardis.sms1000.ir/")>
Public Class Sms1000
    Inherits WebService

    Private Const Provider As String = "sms1000"

    <WebMethod>
    Public Function doSendSMS(uUsername As String, uPassword As String, uNumber As String, uCellphones As String, uMessage As String,
                              uFarsi As Boolean, uTopic As Boolean, uFlash As Boolean) As String
        Dim account = GatewayStore.Login(Provider, uUsername, uPassword)
        If account Is Nothing Then Return "<Error>Invalid username or password</Error>"
        Dim m = GatewayStore.Send(Provider, account, uNumber, uCellphones, uMessage)
        If m Is Nothing Then Return "<Error>Not enough credit</Error>"
        Return "<ReturnIDs>" & m.Id & "</ReturnIDs>"
    End Function

    <WebMethod>
    Public Function getInfo(uUsername As String, uPassword As String, <Out> ByRef uCredit As Long, <Out> ByRef uInfo As String) As Boolean
        Dim account = GatewayStore.Login(Provider, uUsername, uPassword)
        If account Is Nothing Then
            uInfo = "Invalid username or password"
            Return False
        End If
        uCredit = account.Credit
        uInfo = account.User
        Return True
    End Function

    <WebMethod>
    Public Function doReceiveSMS(uUsername As String, uPassword As String, uLastRowID As Long) As String
        If GatewayStore.Login(Provider, uUsername, uPassword) Is Nothing Then Return "<Error>Invalid username or password</Error>"
        Dim list As New XElement("smsList")
        For Each m In GatewayStore.Receive(Provider, Nothing)
            list.Add(New XElement("sms",
                New XElement("rowID", New XCData(m.Id.ToString())),
                New XElement("origAddr", New XCData(m.Number)),
                New XElement("destAddr", New XCData(m.Line)),
                New XElement("time", New XCData(m.Time.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))),
                New XElement("message", New XCData(m.Text))))
        Next
        Return list.ToString()
    End Function

    <WebMethod>
    Public Function getDelivery(uUsername As String, uReturnIDs As String) As String
        Dim id As Long
        Dim m = If(Long.TryParse(uReturnIDs, id), GatewayStore.Find(Provider, id), Nothing)
        If GatewayStore.Login(Provider, uUsername, Nothing) Is Nothing OrElse m Is Nothing OrElse m.User <> uUsername.Trim() Then Return "-1"
        Select Case m.State
            Case DeliveryState.Delivered : Return "2"
            Case DeliveryState.Failed : Return "5"
            Case Else : Return "0"
        End Select
    End Function

End Class
