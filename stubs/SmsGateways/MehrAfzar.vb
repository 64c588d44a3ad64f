' Stand-in for the Mehr Afzar (vallator) SOAP web service (SenderType 17), http://vallator.com/webservice/service.asmx,
' that the program's proxy com.vallator.Service calls: doc/literal, namespace http://tempuri.org/, with the three
' operations clsSMS.KavenegarTobaMehrAfzarGreenLandMelli.vb and clsSMS.TobaMehrAfzarReceive.vb use. The work is done by GatewayStore (provider "vallator"); the domain
' is not checked, and a send without cFromNumber goes out on the account's default line (""). A send answers the
' message id, or an error code of one or two characters that ShowError explains (1 wrong user or password, 2 no
' credit left, 3 no recipient). ReceiveSms answers a DataTable "ReceiveSms" with one row per new message of the
' line cFromnumber (every line when empty): Messageid, Mobileno (the sender), Fromnumber (the line), Body,
' Receivedate. Messages come once each, so lReceiveAllmsg finds no older ones; a wrong login is a SOAP fault.
Imports System.Web.Services
Imports System.Web.Services.Protocols

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>
Public Class MehrAfzar
    Inherits WebService

    Private Const Provider As String = "vallator"

    <WebMethod()>
    Public Function SendSms(cUserName As String, cPassword As String, cBody As String, cSmsnumber As String, cGetid As String, nCMessage As Integer, nTypeSent As Integer, m_SchedulDate As String,
                            cDomainname As String, cFromNumber As String, nSpeedsms As Integer, nPeriodmin As Integer, cstarttime As String, cEndTime As String) As String
        Dim account = GatewayStore.Login(Provider, cUserName, cPassword)
        If account Is Nothing Then Return "1"
        If String.IsNullOrEmpty(cSmsnumber) Then Return "3"
        Dim m = GatewayStore.Send(Provider, account, If(cFromNumber, ""), cSmsnumber, cBody)
        Return If(m Is Nothing, "2", m.Id.ToString())
    End Function

    <WebMethod()>
    Public Function ShowError(cErrorCode As String, cLanShow As String) As String
        Dim english = cLanShow <> "FA"
        Select Case cErrorCode
            Case "1"
                Return If(english, "Wrong username or password", "نام کاربری یا رمز عبور اشتباه است")
            Case "2"
                Return If(english, "Not enough credit", "اعتبار کافی نیست")
            Case "3"
                Return If(english, "No recipient number", "شماره گیرنده وارد نشده است")
            Case Else
                Return If(english, "Unknown error", "خطای نامشخص")
        End Select
    End Function

    <WebMethod()>
    Public Function ReceiveSms(cUserName As String, cPassword As String, lReceiveAllmsg As Boolean, cDomainName As String, cFromnumber As String, cFromDate As String, cToDate As String) As DataTable
        If GatewayStore.Login(Provider, cUserName, cPassword) Is Nothing Then Throw New SoapException("Invalid username or password", SoapException.ClientFaultCode)
        Dim table As New DataTable("ReceiveSms")
        table.Columns.Add("Messageid", GetType(Long))
        table.Columns.Add("Mobileno", GetType(String))
        table.Columns.Add("Fromnumber", GetType(String))
        table.Columns.Add("Body", GetType(String))
        table.Columns.Add("Receivedate", GetType(DateTime))
        For Each m In GatewayStore.Receive(Provider, cFromnumber)
            table.Rows.Add(m.Id, m.Number, m.Line, m.Text, m.Time)
        Next
        Return table
    End Function

End Class
