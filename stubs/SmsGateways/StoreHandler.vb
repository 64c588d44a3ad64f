' Stand-in for the providers' own panels: a test or a run reads and changes the GatewayStore through it.
' GET or POST /_store?op=..&provider=.. (values from the query or a form body, UTF-8); the answer is JSON.
'   op=inbox&line=..&from=..&text=..        an inbound message from "from" to line; answers its id
'   op=state&id=..&state=Delivered          a sent message's delivery state (Pending, Delivered, Failed); answers true/false
'   op=account&user=..&password=..&credit=.. adds an account or replaces that user's; answers true
'   op=sent                                 the sent messages: [{Id, User, Line, Number, Text, Time, State}, ...]
'   op=accounts                             the accounts: [{User, Password, Credit}, ...]
'   op=reset                                (no provider) empties the store: every provider back to its default account
Imports System.Web
Imports System.Web.Script.Serialization

Public Class StoreHandler
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim r = context.Request
        Dim provider = r("provider")
        Dim result As Object = Nothing
        Select Case If(provider Is Nothing AndAlso r("op") <> "reset", "", r("op"))
            Case "inbox"
                result = GatewayStore.AddInbox(provider, r("line"), r("from"), r("text")).Id
            Case "state"
                result = GatewayStore.SetState(provider, CLng(r("id")), [Enum].Parse(GetType(DeliveryState), r("state"), True))
            Case "account"
                GatewayStore.SetAccount(provider, r("user"), r("password"), CLng(r("credit")))
                result = True
            Case "sent"
                result = GatewayStore.Sent(provider)
            Case "accounts"
                result = GatewayStore.Accounts(provider)
            Case "reset"
                GatewayStore.Reset()
                result = True
            Case Else
                context.Response.StatusCode = 400
                result = "op and provider are needed"
        End Select
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.Write(New JavaScriptSerializer().Serialize(result))
    End Sub

End Class
