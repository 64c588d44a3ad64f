' Declares the handler signatures for completion notifications of asynchronous calls to a web
' service, with one delegate per remote operation. Each delegate takes the object that raised the
' event and an event-argument object whose type is named after the same operation. A handler's
' parameter type therefore tells it which operation's outcome it is reading. Because the delegates
' carry only signatures, subscribers must still check the argument object for an error or
' cancellation before using its result.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.linepayamak.www
    
    ''' <summary>
    ''' Handler for a finished send operation; sender is the raising object and e carries the
    ''' outcome of that one call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendSimpleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Bulk sending has its own delegate, separate from simple sending, so a handler written for
    ''' one cannot be bound to the other's event under these exact signatures.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendBulkVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkVoiceCompletedEventArgs)
    
    ''' <summary>
    ''' The text-to-voice operation gets a delegate distinct from the voice one above, matching its
    ''' own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendBulkTextToVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkTextToVoiceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSendVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendVoiceStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSendTextToVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendTextToVoiceStatusCompletedEventArgs)
    
    ''' <summary>
    ''' Delivery lookups for single and bulk sends use two separate delegates, each tied to its own
    ''' argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub DeliveryBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As DeliveryBulkSMSCompletedEventArgs)
    
    ''' <summary>
    ''' The lower-case name is used as it stands; renaming it would break every reference to the
    ''' delegate by this name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    ''' <summary>
    ''' A second inbox-count delegate with its own argument type, kept apart from
    ''' GetInboxCountCompletedEventHandler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetInboxCount2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCount2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetExpireDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpireDateCompletedEventArgs)
    
    ''' <summary>
    ''' Authentication completes through the same sender-plus-arguments pattern as the messaging
    ''' operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As AuthenticationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetAllShortNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllShortNumbersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CorrespondSMSCompletedEventHandler(ByVal sender As Object, ByVal e As CorrespondSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Last delegate in the namespace; it follows the same two-parameter shape as all the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPacketCountNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetPacketCountNumberCompletedEventArgs)
    
End Namespace
