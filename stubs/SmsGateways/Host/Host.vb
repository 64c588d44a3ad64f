' Stand-in for the web server (IIS) that serves the SMS providers' web services. Debian's xsp4 is broken on
' this Mono, so this program hosts the ASP.NET site in-process: it makes the site's app domain and, in it, an
' HttpListener on 127.0.0.1 hands each request to HttpRuntime.ProcessRequest.
' Usage: mono Host.exe [port, default 18080] [site folder, default the folder above this exe's bin]
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

Module Program

    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 18080)
        Dim own = GetType(Program).Assembly.Location
        Dim site = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(Path.GetDirectoryName(own), "..")))
        ' The site's app domain loads this assembly from the site's bin.
        Dim bin = Path.Combine(site, "bin")
        If Not String.Equals(Path.GetFullPath(Path.GetDirectoryName(own)), Path.GetFullPath(bin)) Then
            Directory.CreateDirectory(bin)
            File.Copy(own, Path.Combine(bin, Path.GetFileName(own)), True)
        End If
        Dim server = CType(ApplicationHost.CreateApplicationHost(GetType(SiteServer), "/", site), SiteServer)
        server.Start(port)
        Console.WriteLine("Listening on http://127.0.0.1:" & port & "/ for " & site)
        ' ASP.NET unloads the site's domain (and so the listener) when a file of the site changes.
        Do
            Thread.Sleep(1000)
            Try
                server.Ping()
            Catch ex As Exception
                Console.WriteLine("The site was unloaded (" & ex.GetType().Name & "); stopping.")
                Environment.Exit(1)
            End Try
        Loop
    End Sub

End Module

' Lives in the site's app domain.
Public Class SiteServer
    Inherits MarshalByRefObject

    Private listener As HttpListener

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Sub Ping()
    End Sub

    Public Sub Start(port As Integer)
        listener = New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim t As New Thread(AddressOf Listen) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Listen()
        Do
            Dim context = listener.GetContext()
            ThreadPool.QueueUserWorkItem(Sub()
                                             Try
                                                 HttpRuntime.ProcessRequest(New ListenerWorkerRequest(context))
                                             Catch ex As Exception
                                                 Console.Error.WriteLine(ex.Message)
                                             End Try
                                         End Sub)
        Loop
    End Sub

End Class

' One request: verb, path, query, headers and body from the listener; status, headers and body back to it.
Friend Class ListenerWorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly context As HttpListenerContext
    Private ReadOnly filePath, pathInfo As String
    Private ReadOnly body As Byte()
    Private ReadOnly output As New MemoryStream()

    ' The page is the path up to a handler file (/x/Send.asmx/Op: path info /Op), else the whole path (/v2/send).
    Public Sub New(context As HttpListenerContext)
        Me.New(context, Regex.Match(Uri.UnescapeDataString(context.Request.Url.AbsolutePath), "^/*(.*?\.(?:asmx|ashx|aspx|svc)(?=/))?(.*)$", RegexOptions.IgnoreCase))
    End Sub
    Private Sub New(context As HttpListenerContext, path As Match)
        MyBase.New(Page(path), context.Request.Url.Query.TrimStart("?"c), TextWriter.Null)
        filePath = "/" & Page(path)
        pathInfo = If(path.Groups(1).Success, path.Groups(2).Value, "")
        Me.context = context
        Dim input As New MemoryStream()
        context.Request.InputStream.CopyTo(input)
        body = input.ToArray()
    End Sub
    Private Shared Function Page(path As Match) As String
        Return If(path.Groups(1).Success, path.Groups(1).Value, path.Groups(2).Value)
    End Function
    Public Overrides Function GetHttpVerbName() As String
        Return context.Request.HttpMethod
    End Function
    Public Overrides Function GetFilePath() As String
        Return filePath
    End Function
    Public Overrides Function GetPathInfo() As String
        Return pathInfo
    End Function
    Public Overrides Function GetUriPath() As String
        Return GetFilePath() & pathInfo
    End Function
    Public Overrides Function GetRawUrl() As String
        Return context.Request.RawUrl
    End Function
    Public Overrides Function GetKnownRequestHeader(index As Integer) As String
        Return context.Request.Headers(GetKnownRequestHeaderName(index))
    End Function
    Public Overrides Function GetUnknownRequestHeader(name As String) As String
        Return context.Request.Headers(name)
    End Function
    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Dim h = context.Request.Headers
        Return h.AllKeys.Where(Function(k) GetKnownRequestHeaderIndex(k) < 0).Select(Function(k) New String() {k, h(k)}).ToArray()
    End Function
    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function
    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function
    Public Overrides Function GetLocalPort() As Integer
        Return context.Request.LocalEndPoint.Port
    End Function
    Public Overrides Sub SendStatus(statusCode As Integer, statusDescription As String)
        context.Response.StatusCode = statusCode
        context.Response.StatusDescription = statusDescription
    End Sub
    Public Overrides Sub SendKnownResponseHeader(index As Integer, value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub
    Public Overrides Sub SendUnknownResponseHeader(name As String, value As String)
        Select Case name.ToLowerInvariant()
            Case "content-length", "transfer-encoding", "connection", "keep-alive", "server", "date"
            Case "content-type"
                context.Response.ContentType = value
            Case Else
                context.Response.AppendHeader(name, value)
        End Select
    End Sub
    Public Overrides Sub SendResponseFromMemory(data As Byte(), length As Integer)
        output.Write(data, 0, length)
    End Sub
    Public Overrides Sub EndOfRequest()
        context.Response.ContentLength64 = output.Length
        output.WriteTo(context.Response.OutputStream)
        context.Response.Close()
    End Sub

End Class
