' Stand-in for the Asanak REST web service (SenderType 18), https://panel.asanak.com/webservice/v1rest/sendsms and
' .../msgstatus, that clsSMS.MelliAriaParaDeliveryKasraMagfaAsanak.vb posts to (form fields, UTF-8) and reads as JSON. The work is done by
' GatewayStore (provider "asanak").
'   sendsms   username, password, source, destination (","-separated), message -> [id,id,...]
'   msgstatus username, password, msgid (","-separated) -> [{"MsgID","Status","SendTime","DeliverTime"},...]
'             Status: 1 sent to the operator, 2 delivered, 3 not delivered, -1 unknown id.
' A wrong user or password is HTTP 401, no credit left HTTP 402, a missing field HTTP 400, each with
' {"error":"..."}.
Imports System.Web
Imports System.Web.Script.Serialization

Public Class Asanak
    Implements IHttpHandler

    Private Const Provider As String = "asanak"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim r = context.Request
        Dim result As Object
        Dim account = GatewayStore.Login(Provider, r.Form("username"), r.Form("password"))
        If account Is Nothing Then
            result = Refuse(context, 401, "invalid username or password")
        ElseIf r.Path.EndsWith("/sendsms", StringComparison.OrdinalIgnoreCase) Then
            result = SendSms(context, account)
        ElseIf r.Path.EndsWith("/msgstatus", StringComparison.OrdinalIgnoreCase) Then
            result = MsgStatus(account, If(r.Form("msgid"), ""))
        Else
            result = Refuse(context, 404, "unknown operation")
        End If
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.Write(New JavaScriptSerializer().Serialize(result))
    End Sub

    Private Shared Function SendSms(context As HttpContext, account As GatewayAccount) As Object
        Dim f = context.Request.Form
        Dim numbers = If(f("destination"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
        If numbers.Length = 0 OrElse String.IsNullOrEmpty(f("source")) OrElse String.IsNullOrEmpty(f("message")) Then Return Refuse(context, 400, "source, destination and message are needed")
        Dim ids As New List(Of Long)
        For Each number In numbers
            Dim m = GatewayStore.Send(Provider, account, f("source"), number.Trim(), f("message"))
            If m Is Nothing Then Return Refuse(context, 402, "not enough credit")
            ids.Add(m.Id)
        Next
        Return ids
    End Function

    Private Shared Function MsgStatus(account As GatewayAccount, msgid As String) As Object
        Dim statuses As New List(Of Dictionary(Of String, String))
        For Each id In msgid.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim m = GatewayStore.Find(Provider, CLng(Val(id)))
            Dim status As String = "-1"
            If m IsNot Nothing AndAlso m.User = account.User Then status = If(m.State = DeliveryState.Delivered, "2", If(m.State = DeliveryState.Failed, "3", "1"))
            statuses.Add(New Dictionary(Of String, String) From {{"MsgID", id.Trim()}, {"Status", status},
                {"SendTime", If(status = "-1", "", m.Time.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))}, {"DeliverTime", ""}})
        Next
        Return statuses
    End Function

    Private Shared Function Refuse(context As HttpContext, code As Integer, text As String) As Object
        context.Response.StatusCode = code
        Return New Dictionary(Of String, String) From {{"error", text}}
    End Function

End Class
