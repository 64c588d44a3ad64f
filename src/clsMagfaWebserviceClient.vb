''' <summary>
''' Wraps a SOAP SMS web service. Each method builds a new service client, optionally routes it
''' through an authenticated web proxy, sets the account credentials, and forwards the call, usually
''' with the account domain as its first argument. The constructor chosen decides for the object's
''' whole life whether the proxy is used. Fields are only read after construction, so the methods
''' can be called in any order. Service error codes can be turned into readable text with
''' getDescriptionForErrorCode.
''' </summary>
Public Class clsMagfaWebserviceClient

    ''' <summary>
    ''' The username and password are attached as network credentials on every call, while domain
    ''' travels as an ordinary argument to most service operations.
    ''' </summary>
    Private username As String
    Private password As String
    Private domain As String
    Private proxy_host As String
    Private proxy_username As String
    Private proxy_password As String
    ''' <summary>
    ''' Only the six-argument constructor sets this to True; while it is False, the proxy fields are
    ''' never read.
    ''' </summary>
    Private use_proxy As Boolean = False

    Public Const MAX_VALUE As Integer = 1000

    'errorCodes:
    Public Function getDescriptionForErrorCode(ByVal errorCode As String)
        ' The code is matched as an exact string, so a numeric code must be converted first, for
        ' example -1 to "-1". A value such as "014" or " 14" does not match "14" and falls through
        ' to the default.
        Select Case (errorCode)
            Case "-1"
                Return "The target of report is not available(e.g. no message is associated with entered IDs)"
            Case "1"
                Return "the Strings You presented as recipient numbers are not valid phone numbers, please check'em again"
            Case "2"
                Return "the Strings You presented as sender numbers(3000-blah blah blahs) are not valid numbers, please check'em again"
            Case "3"
                Return "are You sure You've entered the right encoding for this message? You can try other encodings to bypass this error code"
            Case "4"
                Return "entered MessageClass is not valid. for a normal MClass, leave this entry empty"
            Case "6"
                Return "entered UDH is invalid. in order to send a simple message, leave this entry empty"
            Case "12"
                Return "you're trying to use a service from another account??? check your UN/Password/NumberRange again"
            Case "13"
                Return "check the text of your message. it seems to be null."
            Case "14"
                Return "Your credit's not enough to send this message. you might want to buy some credit.call "
            Case "15"
                Return "something bad happened on server side, you might want to call MAGFA Support about this:"
            Case "16"
                Return "Your account is not active right now, call -- to activate it"
            Case "17"
                Return "looks like Your account's reached its expiration time, call -- for more information"
            Case "18"
                Return "the combination of entered Username/Password/Domain is not valid. check'em again"
            Case "19"
                Return "You're not entering the correct combination of Username/Password"
            Case "20"
                Return "check the service type you're requesting. we don't get what service you want to use. your sender number might be wrong, too."
            Case "22"
                Return "your current number range doesn't have the permission to use Webservices"
            Case "23"
                Return "Sorry, Server's under heavy traffic pressure, try testing another time please"
            Case "24"
                Return "entered message-id seems to be invalid, are you sure You entered the right thing?"
            Case "106"
                Return "array of recipient numbers must have at least one member"
            Case "107"
                Return "the maximum number of recipients per message is 90"
            Case "108"
                Return "array of sender numbers must have at least one member"
            ' Codes in the 10x range describe size mismatches between the arrays passed to
            ' enqueue. For example, code 101 means that sending three texts requires three
            ' recipient numbers.
            Case "103"
                Return "This error happens when you have more than one sender-number for message. when you have more than one sender number, for each sender-number you must define a recipient number..."
            Case "101"
                Return "when you have N > 1 texts to send, you have to define N recipient-numbers..."
            Case "104"
                Return "this happens when you try to define UDHs for your messages. in this case you must define one recipient number for each udh"
            Case "102"
                Return "this happens when you try to define MClasses for your messages. in this case you must define one recipient number for each MClass"
            Case "109"
                Return "this happens when you try to define encodings for your messages. in this case you must define one recipient number for each Encoding"
            Case "110"
                Return "this happens when you try to define checking-message-ids for your messages. in this case you must define one recipient number for each checking-message-id"
            ' Any code not listed, such as "0" or "5", returns "Is Done.", so this text alone does
            ' not separate an unlisted code from one that is not an error at all.
            Case Else
                Return "Is Done."

        End Select

    End Function


    'constructors:
    Sub New(ByVal username As String, ByVal password As String, ByVal domain As String)
        ' In the direct-connection constructor, the proxy fields stay Nothing and use_proxy is
        ' cleared explicitly.
        Me.username = username
        Me.password = password
        Me.domain = domain
        use_proxy = False
    End Sub
    ''' <summary>
    ''' In the proxy constructor, proxy_host is later handed to WebProxy as an address string. The
    ''' proxy credentials are kept separate from the account credentials.
    ''' </summary>
    Sub New(ByVal username As String, ByVal password As String, ByVal domain As String, ByVal proxy_host As String, ByVal proxy_username As String, ByVal proxy_password As String)
        Me.username = username
        Me.password = password
        Me.domain = domain
        use_proxy = True

        Me.proxy_host = proxy_host
        Me.proxy_username = proxy_username
        Me.proxy_password = proxy_password
    End Sub


    ''' <summary>
    ''' Every service method repeats the same setup and creates a fresh client per call, so no proxy
    ''' or credential state carries over between calls. A change to the proxy or credential logic
    ''' has to be made in each method alike.
    ''' </summary>
    Function getCredit() As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            ' The True argument makes requests to local addresses skip the proxy.
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' The service reply is returned as Object, so callers must cast it to the type they
        ' expect.
        Return myService.getCredit(domain)
    End Function
    Function getMessageId(ByVal CheckingMessageId As Long) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' CheckingMessageId is the same kind of value that is sent in chkMsgIds when enqueueing.
        Return myService.getMessageId(domain, CheckingMessageId)
    End Function

    Function getMessageStatuses(ByVal messageIds() As Long) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' Only the id array is sent here; the domain is not passed.
        Return myService.getMessageStatuses(messageIds)
    End Function


    Function getRealMessageStatuses(ByVal messageIds() As Long) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' As with getMessageStatuses, only the id array is passed to the service.
        Return myService.getRealMessageStatuses(messageIds)
    End Function
    Function getAllMessages(ByVal numberOfMessages As Integer) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' numberOfMessages is forwarded unchanged; this method checks no range, so any limit is
        ' applied by the service.
        Return myService.getAllMessages(domain, numberOfMessages)
    End Function


    Function getAllMessagesWithNumber(ByVal numberOfMessages As Integer, ByVal phoneNumber As String) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' The call is the same as in getAllMessages, with phoneNumber added after the count.
        Return myService.getAllMessagesWithNumber(domain, numberOfMessages, phoneNumber)
    End Function

    'enqueue
    Function enqueue(ByVal messageBodies() As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal encodings() As Integer, ByVal mclasses() As Integer, ByVal udhs() As String, ByVal chkMsgIds As Long(), ByVal priorities As Integer()) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' The service's argument order differs from this method's parameter order: recipients come
        ' before senders, and udhs before mclasses, followed by priorities and then chkMsgIds. The
        ' arrays are passed as given, so their lengths must satisfy the rules behind error codes
        ' 101 to 110; for example, three bodies need three recipients.
        Return myService.enqueue(domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, mclasses, priorities, chkMsgIds)
    End Function
    Function enqueue(ByVal messageBody As String, ByVal senderNumber As String, ByVal recipientNumber As String, ByVal encoding As Integer, ByVal mclass As Integer, ByVal udh As String, ByVal chkMsgId As Long, ByVal priority As Integer) As Long()
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' Each single value is wrapped in a one-element array, and the same service operation is
        ' called, so exactly one message is queued. For example, chkMsgId 7 becomes New Long()
        ' {7}. Unlike the array overload, the result is returned as Long().
        Return myService.enqueue(domain, New String() {messageBody}, New String() {recipientNumber}, New String() {senderNumber}, New Integer() {encoding}, New String() {udh}, New Integer() {mclass}, New Integer() {priority}, New Long() {chkMsgId})
    End Function


    Function enqueueWithGateway(ByVal messageBodies() As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal encodings() As Integer, ByVal mclasses() As Integer, ByVal udhs() As String, ByVal chkMsgIds As Long(), ByVal priorities As Integer(), ByVal gateway As String) As Object
        Dim myService As New com.magfa.sms.SoapSmsQueuableImplementationService()
        If (use_proxy) Then
            Dim myProxy As New System.Net.WebProxy(proxy_host, True)
            myProxy.Credentials = New System.Net.NetworkCredential(proxy_username, proxy_password)
            myService.Proxy = myProxy
        End If
        myService.Credentials = New System.Net.NetworkCredential(username, password)
        ' The arguments are reordered exactly as in the array version of enqueue, with gateway
        ' added as the last argument.
        Return myService.enqueueWithGateway(domain, messageBodies, recipientNumbers, senderNumbers, encodings, udhs, mclasses, priorities, chkMsgIds, gateway)
    End Function

End Class
