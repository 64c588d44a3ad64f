' Stand-in for the Rahyab Bulk SOAP web service (SenderType 21), http://rahyabbulk.ir/WebService/sms.asmx, that
' the program's proxy ir.rahyabbulk.sms calls: doc/literal, namespace http://srv-pardis.sms1000.ir/, with the
' four operations clsSMS.vb and clsSMS.RahyabSms2000Sms1000.vb use. The work is done by GatewayStore (provider "rahyabbulk").
' Replies are text as the platform gives them: a send answers <ReturnIDs>id</ReturnIDs> (-1 and a reason when
' refused), a delivery query one state per id, ";"-separated (0 waiting, 2 delivered, 5 failed, -1 unknown
' id), or "Error: ..." for an unknown user; inbound messages come once each as <smsBatch> XML with CDATA values.
Imports System.Web.Services
Imports System.Text

<WebService(Namespace:="http://srv-pardis.sms1000.ir/")>
<WebServiceBinding(Name:="smsSoap", [Namespace]:="http://srv-pardis.sms1000.ir/")>
Public Class RahyabBulk
    Inherits WebService

    Private Const Provider As String = "rahyabbulk"

    <WebMethod()>
    Public Function doSendSMS(uUsername As String, uPassword As String, uNumber As String, uCellphones As String, uMessage As String, uFarsi As Boolean, uTopic As Boolean, uFlash As Boolean, uUDH As String) As String
        Dim account = GatewayStore.Login(Provider, uUsername, uPassword)
        If account Is Nothing Then Return "<ReturnIDs>-1</ReturnIDs><Message>Invalid username or password</Message>"
        Dim ids As New List(Of String)
        For Each number In If(uCellphones, "").Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim m = GatewayStore.Send(Provider, account, uNumber, number.Trim(), uMessage)
            If m Is Nothing Then Return "<ReturnIDs>-1</ReturnIDs><Message>Not enough credit</Message>"
            ids.Add(m.Id.ToString())
        Next
        If ids.Count = 0 Then Return "<ReturnIDs>-1</ReturnIDs><Message>No cellphone number</Message>"
        Return "<ReturnIDs>" & String.Join(";", ids) & "</ReturnIDs>"
    End Function

    <WebMethod()>
    Public Function doGetInfo(uUsername As String, uPassword As String) As String
        Dim account = GatewayStore.Login(Provider, uUsername, uPassword)
        If account Is Nothing Then Return "Error: Invalid username or password"
        Return "<Info><Username>" & account.User & "</Username><Credit>" & account.Credit & "</Credit></Info>"
    End Function

    <WebMethod()>
    Public Function doGetDelivery(uUsername As String, uReturnIDs As String) As String
        Dim account = GatewayStore.Accounts(Provider).FirstOrDefault(Function(a) a.User = If(uUsername, "").Trim())
        If account Is Nothing Then Return "Error: Invalid username"
        Dim states As New List(Of String)
        For Each id In If(uReturnIDs, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim m = GatewayStore.Find(Provider, CLng(Val(id)))
            If m Is Nothing OrElse m.User <> account.User Then
                states.Add("-1")
            Else
                states.Add(If(m.State = DeliveryState.Delivered, "2", If(m.State = DeliveryState.Failed, "5", "0")))
            End If
        Next
        Return String.Join(";", states)
    End Function

    ' The messages after uLastRowID ("" when none is new).
    <WebMethod()>
    Public Function doReceiveSMS(uUsername As String, uPassword As String, uLastRowID As Long) As String
        If GatewayStore.Login(Provider, uUsername, uPassword) Is Nothing Then Return "Error: Invalid username or password"
        Dim inbox = GatewayStore.Receive(Provider, Nothing).Where(Function(m) m.Id > uLastRowID).ToList()
        If inbox.Count = 0 Then Return ""
        Dim xml As New StringBuilder("<smsBatch>")
        For Each m In inbox
            xml.Append("<sms><rowID><![CDATA[").Append(m.Id).Append("]]></rowID><origAddr><![CDATA[").Append(m.Number) _
               .Append("]]></origAddr><destAddr><![CDATA[").Append(m.Line).Append("]]></destAddr><time><![CDATA[") _
               .Append(m.Time.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)).Append("]]></time><message><![CDATA[").Append(m.Text).Append("]]></message></sms>")
        Next
        Return xml.Append("</smsBatch>").ToString()
    End Function

End Class
