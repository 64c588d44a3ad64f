' Stand-in for Ahra's web service (the address in the program's appSettings CallWebService) as the program's
' proxy IWebService calls it: SOAP 1.1 document/literal, binding Mehr, namespace http://tempuri.org/. It serves
' one domain, so cDomainName is not checked. SendSmsInSpecificTime answers an ErrorHandler: Successfull with the
' new message's id in aReturnValue, or Error with the reason (wrong user or password, no credit left);
' ReceiveSms a table of the account's new messages (senderMobileNo, Body, m_RecieveToAhraTime), a SOAP fault for
' a wrong login; GetDeliveryStatus 1 (sent to the operator), 5 (delivered), 8 (not delivered), -1 (wrong user or
' password) or -2 (unknown id).
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports SMS_SERVICE

<WebService(Namespace:="http://tempuri.org/"), WebServiceBinding(Name:="Mehr", Namespace:="http://tempuri.org/")>
Public Class Ahra
    Inherits WebService

    Private Const Provider As String = "ahra"

    ' m_SchedulDate: the program sends at once (Nothing).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/SendSmsInSpecificTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function SendSmsInSpecificTime(cDomainName As String, cUserName As String, cPassword As String, cBody As String, cMobileNo As String, cFromNumber As String, nRecieveType As Integer, m_SchedulDate As String) As ErrorHandler
        Dim account = GatewayStore.Login(Provider, cUserName, cPassword)
        If account Is Nothing Then Return Refusal("نام کاربری یا رمز عبور اشتباه است", "Wrong user name or password")
        Dim m = GatewayStore.Send(Provider, account, cFromNumber, cMobileNo, cBody)
        If m Is Nothing Then Return Refusal("اعتبار کافی نیست", "Not enough credit")
        Return New ErrorHandler With {.ExceptionType = ErrorHandler.ExceptionTypes.Successfull, .ReturnValue = m.Id.ToString(), .aReturnValue = {m.Id.ToString()}}
    End Function

    Private Shared Function Refusal(persian As String, english As String) As ErrorHandler
        Return New ErrorHandler With {.ExceptionType = ErrorHandler.ExceptionTypes.Error, .PersianErrorMessage = persian, .EnglishErrorMessage = english}
    End Function

    ' lReceiveAllMessages: the program asks only for the new messages (False).
    <WebMethod, SoapDocumentMethod("http://tempuri.org/ReceiveSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ReceiveSms(cDomainName As String, cUserName As String, cPassword As String, lReceiveAllMessages As Boolean) As DataTable
        If GatewayStore.Login(Provider, cUserName, cPassword) Is Nothing Then Throw New SoapException("Wrong user name or password", SoapException.ClientFaultCode)
        Dim table As New DataTable("ReceiveSms")
        table.Columns.Add("senderMobileNo", GetType(String))
        table.Columns.Add("Body", GetType(String))
        table.Columns.Add("m_RecieveToAhraTime", GetType(DateTime))
        For Each m In GatewayStore.Receive(Provider, Nothing)
            table.Rows.Add(m.Number, m.Text, m.Time)
        Next
        Return table
    End Function

    <WebMethod, SoapDocumentMethod("http://tempuri.org/GetDeliveryStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function GetDeliveryStatus(cDomainName As String, cUserName As String, cPassword As String, SmsId As String) As Integer
        If GatewayStore.Login(Provider, cUserName, cPassword) Is Nothing Then Return -1
        Dim m = GatewayStore.Find(Provider, CLng(Val(SmsId)))
        If m Is Nothing Then Return -2
        Return If(m.State = DeliveryState.Delivered, 5, If(m.State = DeliveryState.Failed, 8, 1))
    End Function

End Class
