' Stand-in for the Radcom panel's JSON API (SenderType 24; the program's SMS_SERVICE_radcom_ippanel_smsserver
' setting, POSTed to by clsSMS through RestSharp). The body is a JSON object, read as JSON whatever its
' Content-Type: {"op":"send","uname","pass","message","from","To":[..]}, {"op":"delivery","uname","pass",
' "uniqid","messageid"} or {"op":"credit","uname","pass"}. The answer is a JSON array [code,"value"]: code 0
' with the message id, the delivery state (pending, delivered, failed; null for an id the account did not
' send) or the credit; 962 for a wrong user or password, 1 for an empty text, 4 without a recipient, 5 when
' the credit is spent.
Imports System.IO
Imports System.Web
Imports System.Web.Script.Serialization

Public Class Radcom
    Implements IHttpHandler

    Private Const Provider As String = "radcom"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim json As New JavaScriptSerializer()
        Dim body = New StreamReader(context.Request.InputStream, Text.Encoding.UTF8).ReadToEnd()
        Dim answer = Reply(CType(json.DeserializeObject(body), Dictionary(Of String, Object)))
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.Write(json.Serialize(answer))
    End Sub

    Private Shared Function Reply(r As Dictionary(Of String, Object)) As Object()
        Dim account = GatewayStore.Login(Provider, Value(r, "uname"), Value(r, "pass"))
        If account Is Nothing Then Return {962, "wrong username or password"}
        Select Case Value(r, "op")
            Case "send"
                Dim numbers = If(TryCast(Item(r, "To"), Object()), New Object() {}).Select(Function(n) CStr(n)).Where(Function(n) n <> "").ToList()
                If Value(r, "message") = "" Then Return {1, "empty message"}
                If numbers.Count = 0 Then Return {4, "no recipient"}
                Dim first As GatewayMessage = Nothing
                For Each number In numbers
                    Dim m = GatewayStore.Send(Provider, account, Value(r, "from"), number, Value(r, "message"))
                    If m Is Nothing Then Return {5, "no credit"}
                    If first Is Nothing Then first = m
                Next
                Return {0, first.Id.ToString()}
            Case "delivery"
                Dim m = GatewayStore.Find(Provider, CLng(Val(Value(r, "messageid"))))
                If m Is Nothing OrElse m.User <> account.User Then Return {0, "null"}
                Select Case m.State
                    Case DeliveryState.Delivered
                        Return {0, "delivered"}
                    Case DeliveryState.Failed
                        Return {0, "failed"}
                    Case Else
                        Return {0, "pending"}
                End Select
            Case "credit"
                Return {0, account.Credit.ToString()}
            Case Else
                Return {-1, "unknown op"}
        End Select
    End Function

    Private Shared Function Item(r As Dictionary(Of String, Object), name As String) As Object
        Dim v As Object = Nothing
        r.TryGetValue(name, v)
        Return v
    End Function

    Private Shared Function Value(r As Dictionary(Of String, Object), name As String) As String
        Return CStr(If(Item(r, name), ""))
    End Function

End Class
