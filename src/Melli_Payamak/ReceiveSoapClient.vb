' Wraps the remote receive-side SOAP operations in a WCF client, so callers can count, read, flag
' and remove stored messages using ordinary arguments. Each operation appears twice. One overload
' takes and returns the whole request and response message objects and hands them to the channel
' that ClientBase manages. The other packs its plain arguments into a new request body, sends it
' through the first overload by way of the ReceiveSoap interface, and returns the single result
' field of the response body. Every call carries its own username and password, and the class
' holds no state of its own beyond what its base class keeps.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace Melli_Payamak
    
    ''' <summary>
    ''' Callers choose the endpoint through the constructor and then call the plain-argument
    ''' overloads. If a call fails with a communication error, the WCF channel can end up faulted,
    ''' and a faulted client must be aborted and replaced rather than reused. DebuggerStepThrough
    ''' makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ReceiveSoapClient
        Inherits System.ServiceModel.ClientBase(Of SMS_SERVICE.Melli_Payamak.ReceiveSoap)
        Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap
        
        ''' <summary>
        ''' Uses the client endpoint in the application configuration whose contract is ReceiveSoap.
        ''' Construction fails if there is none, or if more than one matches and no name is given.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration, so several endpoints for the same
        ''' contract can coexist and be chosen at run time.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named configuration endpoint, but replaces its
        ''' address with this URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but accepts an already built EndpointAddress, which can also
        ''' carry identity and address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all, because binding and address both come from code. This is
        ''' the form to use where no endpoint is configured.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-contract form that every GetInboxCount call ends in. EditorBrowsable Advanced
        ''' hides it from normal IntelliSense lists. Channel is created on first access and opened
        ''' by the first call if Open was not called, so that first call carries the connection
        ''' cost. Transport errors, timeouts and SOAP faults surface from here to the caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInboxCount(ByVal request As SMS_SERVICE.Melli_Payamak.GetInboxCountRequest) As SMS_SERVICE.Melli_Payamak.GetInboxCountResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetInboxCount
            Return MyBase.Channel.GetInboxCount(request)
        End Function
        
        ''' <summary>
        ''' Builds a fresh request and body on every call, so no request data is shared between
        ''' calls. The cast to ReceiveSoap sends the request through the interface member, which is
        ''' the overload above. retVal.Body is read without a Nothing check, so a response without a
        ''' body raises NullReferenceException instead of returning 0.
        ''' </summary>
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetInboxCountRequest = New SMS_SERVICE.Melli_Payamak.GetInboxCountRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetInboxCountRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.isRead = isRead
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetInboxCountResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetInboxCount(inValue)
            Return retVal.Body.GetInboxCountResult
        End Function
        
        ''' <summary>
        ''' Passes the outbox request to the channel unchanged, exactly as the inbox form does.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetOutBoxCount(ByVal request As SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequest) As SMS_SERVICE.Melli_Payamak.GetOutBoxCountResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetOutBoxCount
            Return MyBase.Channel.GetOutBoxCount(request)
        End Function
        
        ''' <summary>
        ''' Unlike the inbox count there is no read flag, so only the credentials are sent, and the
        ''' service's count is returned untouched.
        ''' </summary>
        Public Function GetOutBoxCount(ByVal username As String, ByVal password As String) As Integer
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequest = New SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetOutBoxCountResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetOutBoxCount(inValue)
            Return retVal.Body.GetOutBoxCountResult
        End Function
        
        ''' <summary>
        ''' Forwards a prebuilt GetMessages request. Use this when the caller needs the whole
        ''' response message rather than only the array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessages(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessages
            Return MyBase.Channel.GetMessages(request)
        End Function
        
        ''' <summary>
        ''' Location, sender filter, index and count are copied exactly as given and are not
        ''' range-checked. A zero or negative count therefore reaches the service unchanged, and its
        ''' reply decides the result. The MessagesBL array is returned as it arrives, including
        ''' Nothing if the reply carries no array.
        ''' </summary>
        Public Function GetMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As SMS_SERVICE.Melli_Payamak.MessagesBL()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessagesRequest = New SMS_SERVICE.Melli_Payamak.GetMessagesRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessagesRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessagesResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessages(inValue)
            Return retVal.Body.GetMessagesResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for the read-and-flag variant, with the same fault behaviour as the
        ''' other channel calls.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessagesWithChangeIsRead(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessagesWithChangeIsRead
            Return MyBase.Channel.GetMessagesWithChangeIsRead(request)
        End Function
        
        ''' <summary>
        ''' Sends the same six values as GetMessages plus two flags. isRead and changeIsRead are
        ''' copied independently, so each of the four flag combinations reaches the service as
        ''' given.
        ''' </summary>
        Public Function GetMessagesWithChangeIsRead(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal isRead As Boolean, ByVal changeIsRead As Boolean) As SMS_SERVICE.Melli_Payamak.MessagesBL()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequest = New SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            inValue.Body.isRead = isRead
            inValue.Body.changeIsRead = changeIsRead
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessagesWithChangeIsRead(inValue)
            Return retVal.Body.GetMessagesWithChangeIsReadResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for ChangeMessageIsRead. It returns the whole response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ChangeMessageIsRead(ByVal request As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequest) As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.ChangeMessageIsRead
            Return MyBase.Channel.ChangeMessageIsRead(request)
        End Function
        
        ''' <summary>
        ''' msgIds is one String, not an array. To act on several messages the caller must put their
        ''' identifiers into that single string, which is sent without parsing or checking.
        ''' </summary>
        Public Function ChangeMessageIsRead(ByVal username As String, ByVal password As String, ByVal msgIds As String) As Integer
            Dim inValue As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequest = New SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.msgIds = msgIds
            Dim retVal As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).ChangeMessageIsRead(inValue)
            Return retVal.Body.ChangeMessageIsReadResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for date-ranged reads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessagesByDate(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesByDateResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessagesByDate
            Return MyBase.Channel.GetMessagesByDate(request)
        End Function
        
        ''' <summary>
        ''' dateFrom and dateTo are sent as given, with no ordering check. A range whose dateFrom is
        ''' later than dateTo reaches the service unchanged.
        ''' </summary>
        Public Function GetMessagesByDate(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date) As SMS_SERVICE.Melli_Payamak.MessagesBL()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequest = New SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            inValue.Body.dateFrom = dateFrom
            inValue.Body.dateTo = dateTo
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessagesByDateResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessagesByDate(inValue)
            Return retVal.Body.GetMessagesByDateResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for the users variant of the date query.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUsersMessagesByDate(ByVal request As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequest) As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetUsersMessagesByDate
            Return MyBase.Channel.GetUsersMessagesByDate(request)
        End Function
        
        ''' <summary>
        ''' Takes the same parameters as GetMessagesByDate and fills a body of the same shape, but
        ''' invokes the separate GetUsersMessagesByDate operation. Switching between the two means
        ''' changing the method called, not just the arguments.
        ''' </summary>
        Public Function GetUsersMessagesByDate(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date) As SMS_SERVICE.Melli_Payamak.MessagesBL()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequest = New SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            inValue.Body.dateFrom = dateFrom
            inValue.Body.dateTo = dateTo
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetUsersMessagesByDate(inValue)
            Return retVal.Body.GetUsersMessagesByDateResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for the string-result read.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessageStr(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessageStrRequest) As SMS_SERVICE.Melli_Payamak.GetMessageStrResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessageStr
            Return MyBase.Channel.GetMessageStr(request)
        End Function
        
        ''' <summary>
        ''' Same inputs as GetMessages, but the result is one String rather than MessagesBL objects,
        ''' so any structure in it must be parsed by the caller.
        ''' </summary>
        Public Function GetMessageStr(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As String
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessageStrRequest = New SMS_SERVICE.Melli_Payamak.GetMessageStrRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessageStrRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessageStrResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessageStr(inValue)
            Return retVal.Body.GetMessageStrResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for RemoveMessages.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RemoveMessages(ByVal request As SMS_SERVICE.Melli_Payamak.RemoveMessagesRequest) As SMS_SERVICE.Melli_Payamak.RemoveMessagesResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.RemoveMessages
            Return MyBase.Channel.RemoveMessages(request)
        End Function
        
        ''' <summary>
        ''' Here location is typed as the MessageLocation enumeration, while the read operations
        ''' take a plain Integer. An Integer reused from those calls may need an explicit
        ''' conversion. msgIds is a single string, as in ChangeMessageIsRead.
        ''' </summary>
        Public Function RemoveMessages(ByVal username As String, ByVal password As String, ByVal location As SMS_SERVICE.Melli_Payamak.MessageLocation, ByVal msgIds As String) As Integer
            Dim inValue As SMS_SERVICE.Melli_Payamak.RemoveMessagesRequest = New SMS_SERVICE.Melli_Payamak.RemoveMessagesRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.RemoveMessagesRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.msgIds = msgIds
            Dim retVal As SMS_SERVICE.Melli_Payamak.RemoveMessagesResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).RemoveMessages(inValue)
            Return retVal.Body.RemoveMessagesResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for GetMessagesReceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessagesReceptions(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessagesReceptions
            Return MyBase.Channel.GetMessagesReceptions(request)
        End Function
        
        ''' <summary>
        ''' Addresses one message by msgId and pages with fromRows instead of index and count. The
        ''' result is an array of MsgReceptions rather than MessagesBL.
        ''' </summary>
        Public Function GetMessagesReceptions(ByVal username As String, ByVal password As String, ByVal msgId As Integer, ByVal fromRows As Integer) As SMS_SERVICE.Melli_Payamak.MsgReceptions()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequest = New SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.msgId = msgId
            inValue.Body.fromRows = fromRows
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessagesReceptions(inValue)
            Return retVal.Body.GetMessagesReceptionsResult
        End Function
        
        ''' <summary>
        ''' Forwarding form for GetMessagesAfterID.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessagesAfterID(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDResponse Implements SMS_SERVICE.Melli_Payamak.ReceiveSoap.GetMessagesAfterID
            Return MyBase.Channel.GetMessagesAfterID(request)
        End Function
        
        ''' <summary>
        ''' Has no index parameter. msgId is sent in its place alongside count, and location and the
        ''' sender filter are sent as in GetMessages.
        ''' </summary>
        Public Function GetMessagesAfterID(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer) As SMS_SERVICE.Melli_Payamak.MessagesBL()
            Dim inValue As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequest = New SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequest
            inValue.Body = New SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequestBody
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.count = count
            inValue.Body.msgId = msgId
            Dim retVal As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDResponse = CType(Me,SMS_SERVICE.Melli_Payamak.ReceiveSoap).GetMessagesAfterID(inValue)
            Return retVal.Body.GetMessagesAfterIDResult
        End Function
    End Class
End Namespace
