' Stand-in for the AFE panel's two web services (SenderType 27): BoxService (the program's proxy
' ir.afe.www.BoxService, setting SMS_SERVICE_ir_afe_www_BoxService; namespace http://www.afe.ir/) and
' InboxService (proxy ir.afe.Inbox.InboxService, setting SMS_SERVICE_ir_afe_Inbox_InboxService; namespace
' http://www.AsreFaraErtebat.com/), SOAP 1.1 document/literal, with the operations the program calls.
' Errors come back as SOAP faults worded as the panel words them ("username or password wrong", "no credit").
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports SMS_SERVICE.ir.afe.Inbox

<WebService(Namespace:="http://www.afe.ir/")>
<WebServiceBinding(Name:="BoxServiceSoap", [Namespace]:="http://www.afe.ir/")>
Public Class AfeBox
    Inherits WebService

    Friend Const Provider As String = "afe"

    ' One message id per mobile, from line Number.
    <WebMethod>
    Public Function SendMessage(Username As String, Password As String, Number As String, Mobile As String(), Message As String, Type As String) As String()
        Dim account = Login(Username, Password)
        If Mobile Is Nothing OrElse Mobile.Length = 0 Then Throw New SoapException("mobile array is empty", SoapException.ClientFaultCode)
        Dim ids As New List(Of String)
        For Each mobileNo In Mobile
            Dim m = GatewayStore.Send(Provider, account, Number, mobileNo, Message)
            If m Is Nothing Then Throw New SoapException("no credit", SoapException.ClientFaultCode)
            ids.Add(m.Id.ToString())
        Next
        Return ids.ToArray()
    End Function

    <WebMethod>
    Public Function GetRemainingCredit(Username As String, Password As String) As String
        Return Login(Username, Password).Credit.ToString()
    End Function

    Friend Shared Function Login(user As String, password As String) As GatewayAccount
        Dim account = GatewayStore.Login(Provider, user, password)
        If account Is Nothing Then Throw New SoapException("username or password wrong", SoapException.ClientFaultCode)
        Return account
    End Function

End Class

<WebService(Namespace:="http://www.AsreFaraErtebat.com/")>
<WebServiceBinding(Name:="InboxServiceSoap", [Namespace]:="http://www.AsreFaraErtebat.com/")>
Public Class AfeInbox
    Inherits WebService

    ' The received messages, in id order; they stay once read.
    Private Shared ReadOnly inbox As New List(Of GatewayMessage)

    ' The first received message with an id above ID, or none.
    <WebMethod>
    Public Function [Get](Username As String, Password As String, ID As Integer) As MessageReceived
        AfeBox.Login(Username, Password)
        SyncLock inbox
            inbox.AddRange(GatewayStore.Receive(AfeBox.Provider, Nothing))
            Dim m = inbox.FirstOrDefault(Function(x) x.Id > ID)
            If m Is Nothing Then Return Nothing
            Dim text = If(m.Text, "")
            Return New MessageReceived With {.ID = CInt(m.Id), .From = m.Number, .To = m.Line, .Date = m.Time, .Body = text,
                                             .CharCount = text.Length, .IsUnicode = text.Any(Function(c) AscW(c) > 127)}
        End SyncLock
    End Function

End Class
