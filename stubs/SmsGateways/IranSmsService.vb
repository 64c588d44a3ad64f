' Stand-in for the iransmsservice REST API (http://api.iransmsservice.com/v2/..., SenderType 3 when the database
' setting is longer than 3 characters) that clsSMS.AhraIranSmsServiceJsonModels.vb posts to with RestSharp: form fields, the account's
' key in the "apikey" header (GatewayStore provider "iransmsservice": the key is the user, no password).
'   send/verify       receptor, template, param1..paramN -> the template's message (template: params) to receptor
'   sms/send/simple   receptor, message, sender
' Both answer {"result":"success","MessageIDs":"<id>"}; a wrong key is HTTP 401, no credit HTTP 402, a missing
' field HTTP 400, each as {"result":"error","MessageIDs":"<that code>"}.
Imports System.Web
Imports System.Web.Script.Serialization

Public Class IranSmsService
    Implements IHttpHandler

    Private Const Provider As String = "iransmsservice"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim r = context.Request
        Dim code As Integer = 200
        Dim id As Long = 0
        Dim account = GatewayStore.Login(Provider, r.Headers("apikey"), Nothing)
        Dim receptor = r.Form("receptor"), line = "", text As String = Nothing
        If r.Path.EndsWith("/send/verify", StringComparison.OrdinalIgnoreCase) Then
            Dim params As New List(Of String)
            Do While r.Form("param" & (params.Count + 1)) IsNot Nothing
                params.Add(r.Form("param" & (params.Count + 1)))
            Loop
            If Not String.IsNullOrEmpty(r.Form("template")) AndAlso params.Count > 0 Then text = r.Form("template") & ": " & String.Join(", ", params)
        ElseIf r.Path.EndsWith("/sms/send/simple", StringComparison.OrdinalIgnoreCase) Then
            text = r.Form("message")
            line = r.Form("sender")
        Else
            code = 404
        End If
        If code <> 200 Then
        ElseIf account Is Nothing Then
            code = 401
        ElseIf String.IsNullOrEmpty(receptor) OrElse String.IsNullOrEmpty(text) Then
            code = 400
        Else
            Dim m = GatewayStore.Send(Provider, account, line, receptor, text)
            If m Is Nothing Then code = 402 Else id = m.Id
        End If
        context.Response.StatusCode = code
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.Write(New JavaScriptSerializer().Serialize(New Dictionary(Of String, String) From {
            {"result", If(code = 200, "success", "error")}, {"MessageIDs", If(code = 200, id, code).ToString()}}))
    End Sub

End Class
