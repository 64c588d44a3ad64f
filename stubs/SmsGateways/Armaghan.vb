' Stand-in for the Armaghan SMS web service (SenderType 26), the JSON API that clsSMS.Armaghan.vb calls:
' POST <ArmaghanUrl>/send, /receive and /state, UTF-8 JSON in and out (the shapes are in clsSMS.Armaghan.vb's
' header; replies deserialize into the program's ARMAGHAN_result). The work is done by GatewayStore
' (provider "armaghan"): a wrong user or password is refused with errorCode -101, no credit with -104.
Imports System.IO
Imports System.Web
Imports System.Web.Script.Serialization

Public Class Armaghan
    Implements IHttpHandler

    Private Const Provider As String = "armaghan"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim json As New JavaScriptSerializer()
        Dim reply As Dictionary(Of String, Object)
        Dim body As Dictionary(Of String, Object) = Nothing
        Try
            Using reader As New StreamReader(context.Request.InputStream, Text.Encoding.UTF8)
                body = TryCast(json.DeserializeObject(reader.ReadToEnd()), Dictionary(Of String, Object))
            End Using
        Catch ex As ArgumentException
        End Try

        Dim operation As String = context.Request.FilePath.TrimEnd("/"c)
        operation = operation.Substring(operation.LastIndexOf("/"c) + 1).ToLowerInvariant()
        If body Is Nothing OrElse Not body.ContainsKey("username") OrElse Not body.ContainsKey("password") Then
            reply = Refusal(-105, "malformed request")
        Else
            Dim account = GatewayStore.Login(Provider, CStr(body("username")), CStr(body("password")))
            If account Is Nothing Then
                reply = Refusal(-101, "authentication failed")
            Else
                Select Case operation
                    Case "send" : reply = Send(account, body)
                    Case "receive" : reply = Receive(body)
                    Case "state" : reply = State(account, body)
                    Case Else : reply = Refusal(-105, "unknown operation " & operation)
                End Select
            End If
        End If

        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.Write(json.Serialize(reply))
    End Sub

    ' {"originator", "destinations":[...], "content"} -> {"references":[id, ...]}, one message per destination.
    Private Function Send(account As GatewayAccount, body As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        Dim originator As String = If(body.ContainsKey("originator"), CStr(body("originator")), "")
        Dim destinations = If(body.ContainsKey("destinations"), TryCast(body("destinations"), IEnumerable), Nothing)
        Dim content As String = If(body.ContainsKey("content"), CStr(body("content")), Nothing)
        If destinations Is Nothing OrElse content Is Nothing Then Return Refusal(-105, "destinations and content are needed")
        If String.IsNullOrWhiteSpace(originator) OrElse Not IsNumber(originator) Then Return Refusal(-103, "wrong originator")

        Dim numbers = destinations.Cast(Of Object)().Select(Function(d) CStr(d).Trim()).ToList()
        If numbers.Count = 0 OrElse numbers.Any(Function(n) Not IsNumber(n) OrElse n.Length < 10) Then Return Refusal(-107, "wrong destination")
        If account.Credit < numbers.Count Then Return Refusal(-104, "insufficient credit")

        Dim references As New List(Of Long)
        For Each number In numbers
            Dim m = GatewayStore.Send(Provider, account, originator.Trim(), number, content)
            If m Is Nothing Then Return Refusal(-104, "insufficient credit")
            references.Add(m.Id)
        Next
        Return New Dictionary(Of String, Object) From {{"references", references}}
    End Function

    ' {"line", "fromId"} -> {"result":{"recordsTotal", "recordsFiltered", "data":[...]}}: the line's inbound
    ' messages with an id above fromId, oldest first; each is handed out once.
    Private Function Receive(body As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        If Not body.ContainsKey("line") OrElse String.IsNullOrWhiteSpace(CStr(body("line"))) Then Return Refusal(-105, "line is needed")
        Dim fromId As Long = If(body.ContainsKey("fromId"), CLng(Val(body("fromId"))), 0)
        Dim data = GatewayStore.Receive(Provider, CStr(body("line"))).Where(Function(m) m.Id > fromId).Select(
            Function(m) New Dictionary(Of String, Object) From {
                {"id", m.Id}, {"content", m.Text}, {"destination", AsNumber(m.Line)}, {"originator", AsNumber(m.Number)},
                {"insertDate", CLng((m.Time.ToUniversalTime() - New DateTime(1970, 1, 1)).TotalMilliseconds)}}).ToList()
        Return New Dictionary(Of String, Object) From {
            {"result", New Dictionary(Of String, Object) From {{"recordsTotal", data.Count}, {"recordsFiltered", data.Count}, {"data", data}}}}
    End Function

    ' {"id"} -> {"states":{"id", "state"}}: 1 sent (pending), 2 delivered, 3 not delivered, 4 unknown id.
    Private Function State(account As GatewayAccount, body As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        If Not body.ContainsKey("id") Then Return Refusal(-105, "id is needed")
        Dim id As Long = CLng(Val(body("id")))
        Dim m = GatewayStore.Find(Provider, id)
        Dim code As Integer = 4
        If m IsNot Nothing AndAlso String.Equals(m.User, account.User, StringComparison.OrdinalIgnoreCase) Then
            Select Case m.State
                Case DeliveryState.Pending : code = 1
                Case DeliveryState.Delivered : code = 2
                Case DeliveryState.Failed : code = 3
            End Select
        End If
        Return New Dictionary(Of String, Object) From {{"states", New Dictionary(Of String, Object) From {{"id", id}, {"state", code}}}}
    End Function

    Private Shared Function Refusal(code As Integer, message As String) As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {
            {"errorModel", New Dictionary(Of String, Object) From {
                {"errorCode", code}, {"message", message}, {"timestamp", CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalMilliseconds)}}}}
    End Function

    Private Shared Function IsNumber(text As String) As Boolean
        Return text.Trim().Length > 0 AndAlso text.Trim().All(Function(c) Char.IsDigit(c))
    End Function

    ' A number as the provider gives it: digits only, a mobile in international form (0912... -> 98912...).
    Private Shared Function AsNumber(text As String) As Long
        Dim digits As String = New String(If(text, "").Where(Function(c) Char.IsDigit(c)).ToArray())
        If digits.StartsWith("0") Then digits = "98" & digits.Substring(1)
        Return If(digits.Length = 0, 0, CLng(digits))
    End Function

End Class
