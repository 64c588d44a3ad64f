Option Strict Off
Option Explicit On


Namespace Payamak_aria
    
    ''' <summary>
    ''' Client contract for the SOAP service. Every operation except GetDelivery takes one request
    ''' message object and returns one response object, and each operation appears three times: as a
    ''' blocking call and as a Begin/End pair sharing its Action. ConfigurationName is the name an
    ''' endpoint entry in the application configuration must use to bind to this contract, so
    ''' renaming it breaks that lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="Payamak_aria.SendSoap")>  _
    Public Interface SendSoap
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSimpleSMS", ReplyAction:="*")>  _
        Function SendSimpleSMS(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest) As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse
        
        ''' <summary>
        ''' AsyncPattern marks this Begin method and EndSendSimpleSMS as the asynchronous form of
        ''' SendSimpleSMS, matched through the shared Action. The callback runs when the call
        ''' completes, and asyncState comes back unchanged in the IAsyncResult.AsyncState property.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/SendSimpleSMS", ReplyAction:="*")>  _
        Function BeginSendSimpleSMS(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginSendSimpleSMS on the same channel and waits if
        ''' the reply has not yet arrived. It rethrows any fault or communication error from the
        ''' call, and each Begin needs exactly one matching End.
        ''' </summary>
        Function EndSendSimpleSMS(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSimpleSMS2", ReplyAction:="*")>  _
        Function SendSimpleSMS2(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request) As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response
        
        ''' <summary>
        ''' This Begin call returns at once; an error in sending or in the reply only surfaces when
        ''' EndSendSimpleSMS2 is called. The request differs from SendSimpleSMS only in its single
        ''' String recipient.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/SendSimpleSMS2", ReplyAction:="*")>  _
        Function BeginSendSimpleSMS2(ByVal request As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The response yields one String result rather than an ArrayOfString. Passing an
        ''' IAsyncResult from a different Begin method is not valid, because each End unpacks only
        ''' its own response type.
        ''' </summary>
        Function EndSendSimpleSMS2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSimpleSMS2Response
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSms", ReplyAction:="*")>  _
        Function SendSms(ByVal request As SMS_SERVICE.Payamak_aria.SendSmsRequest) As SMS_SERVICE.Payamak_aria.SendSmsResponse
        
        ''' <summary>
        ''' ReplyAction is a wildcard on every operation in this contract, so the client accepts a
        ''' reply whatever action header it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/SendSms", ReplyAction:="*")>  _
        Function BeginSendSms(ByVal request As SMS_SERVICE.Payamak_aria.SendSmsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The returned SendSmsResponse carries the Integer result together with recId and status,
        ''' the two members that also travel in the request body.
        ''' </summary>
        Function EndSendSms(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendSmsResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendWithDomain", ReplyAction:="*")>  _
        Function SendWithDomain(ByVal request As SMS_SERVICE.Payamak_aria.SendWithDomainRequest) As SMS_SERVICE.Payamak_aria.SendWithDomainResponse
        
        ''' <summary>
        ''' Control returns to the caller immediately, and the outcome, any fault included, is only
        ''' seen when EndSendWithDomain runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/SendWithDomain", ReplyAction:="*")>  _
        Function BeginSendWithDomain(ByVal request As SMS_SERVICE.Payamak_aria.SendWithDomainRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The response carries a single String, the same shape as SendSimpleSMS2's result.
        ''' </summary>
        Function EndSendWithDomain(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.SendWithDomainResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSmsPrice", ReplyAction:="*")>  _
        Function GetSmsPrice(ByVal request As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest) As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse
        
        ''' <summary>
        ''' The price arrives as a Double in GetSmsPriceResponse.Body once EndGetSmsPrice runs. It
        ''' is 0 if the reply leaves the element out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetSmsPrice", ReplyAction:="*")>  _
        Function BeginGetSmsPrice(ByVal request As SMS_SERVICE.Payamak_aria.GetSmsPriceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Like every End method here, this blocks until the reply is in if the asynchronous call
        ''' has not finished.
        ''' </summary>
        Function EndGetSmsPrice(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetSmsPriceResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCredit", ReplyAction:="*")>  _
        Function GetCredit(ByVal request As SMS_SERVICE.Payamak_aria.GetCreditRequest) As SMS_SERVICE.Payamak_aria.GetCreditResponse
        
        ''' <summary>
        ''' GetCredit sends only username and password. Its Begin/End pair follows the same rule as
        ''' the others: one End call per Begin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetCredit", ReplyAction:="*")>  _
        Function BeginGetCredit(ByVal request As SMS_SERVICE.Payamak_aria.GetCreditRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Read Body.GetCreditResult for the Double value; it is 0 if the reply leaves it out.
        ''' </summary>
        Function EndGetCredit(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetCreditResponse
        
        ''' <summary>
        ''' Unlike every other operation, GetDelivery passes a bare Long and returns a bare Integer,
        ''' with no request or response class. The operation element is built from the method and
        ''' its recId parameter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDelivery", ReplyAction:="*")>  _
        Function GetDelivery(ByVal recId As Long) As Integer
        
        ''' <summary>
        ''' The Long recId comes first, before callback and asyncState, matching the synchronous
        ''' signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetDelivery", ReplyAction:="*")>  _
        Function BeginGetDelivery(ByVal recId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the Integer directly, so there is no Body to unwrap, unlike EndGetDelivery2.
        ''' </summary>
        Function EndGetDelivery(ByVal result As System.IAsyncResult) As Integer
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDelivery2", ReplyAction:="*")>  _
        Function GetDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetDelivery2Request) As SMS_SERVICE.Payamak_aria.GetDelivery2Response
        
        ''' <summary>
        ''' GetDelivery2 sends its recId as a String inside GetDelivery2RequestBody, not as the Long
        ''' that GetDelivery takes, so a numeric identifier has to be turned into text first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetDelivery2", ReplyAction:="*")>  _
        Function BeginGetDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetDelivery2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The result is an Integer inside GetDelivery2Response.Body.
        ''' </summary>
        Function EndGetDelivery2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetDelivery2Response
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMultiDelivery", ReplyAction:="*")>  _
        Function GetMultiDelivery(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest) As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse
        
        ''' <summary>
        ''' GetMultiDelivery also sends one String recId, but its reply is a Byte array rather than
        ''' a single Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetMultiDelivery", ReplyAction:="*")>  _
        Function BeginGetMultiDelivery(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The Byte array is found in Body.GetMultiDeliveryResult and is Nothing if the reply omits
        ''' it.
        ''' </summary>
        Function EndGetMultiDelivery(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponse
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMultiDelivery2", ReplyAction:="*")>  _
        Function GetMultiDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request) As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response
        
        ''' <summary>
        ''' GetMultiDelivery2 takes the same String input as GetMultiDelivery but returns an
        ''' ArrayOfString instead of a Byte array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetMultiDelivery2", ReplyAction:="*")>  _
        Function BeginGetMultiDelivery2(ByVal request As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Unwrap Body.GetMultiDelivery2Result after this call; the list is Nothing when the
        ''' element is absent.
        ''' </summary>
        Function EndGetMultiDelivery2(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetMultiDelivery2Response
        
        'CODEGEN: Generating message contract since element name recIds from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDeliveries", ReplyAction:="*")>  _
        Function GetDeliveries(ByVal request As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest) As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse
        
        ''' <summary>
        ''' GetDeliveries is the only operation whose body places the identifiers, an ArrayOfLong,
        ''' ahead of username and password.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetDeliveries", ReplyAction:="*")>  _
        Function BeginGetDeliveries(ByVal request As SMS_SERVICE.Payamak_aria.GetDeliveriesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The response carries an ArrayOfInt, which is Nothing if the reply leaves the element
        ''' out.
        ''' </summary>
        Function EndGetDeliveries(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetDeliveriesResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetInboxCount", ReplyAction:="*")>  _
        Function GetInboxCount(ByVal request As SMS_SERVICE.Payamak_aria.GetInboxCountRequest) As SMS_SERVICE.Payamak_aria.GetInboxCountResponse
        
        ''' <summary>
        ''' GetInboxCount sends username, password and an isRead Boolean, and gets one Integer back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetInboxCount", ReplyAction:="*")>  _
        Function BeginGetInboxCount(ByVal request As SMS_SERVICE.Payamak_aria.GetInboxCountRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The count is in Body.GetInboxCountResult and is 0 when missing.
        ''' </summary>
        Function EndGetInboxCount(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.GetInboxCountResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/getMessages", ReplyAction:="*")>  _
        Function getMessages(ByVal request As SMS_SERVICE.Payamak_aria.getMessagesRequest) As SMS_SERVICE.Payamak_aria.getMessagesResponse
        
        ''' <summary>
        ''' The reply is an array of MessagesBL, each element filled through the BaseBL and
        ''' MessagesBL data contracts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/getMessages", ReplyAction:="*")>  _
        Function BegingetMessages(ByVal request As SMS_SERVICE.Payamak_aria.getMessagesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' A reply element that lacks any required MessagesBL member makes reading fail, and that
        ''' failure is raised from this End call.
        ''' </summary>
        Function EndgetMessages(ByVal result As System.IAsyncResult) As SMS_SERVICE.Payamak_aria.getMessagesResponse
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSimpleSMSRequest
        
        ''' <summary>
        ''' With IsWrapped false, the message body holds Body directly under the element name
        ''' SendSimpleSMS, so that element stands in for the operation wrapper. Name and Namespace
        ''' here have to match what the service reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequestBody
        
        ''' <summary>
        ''' The parameterless constructor leaves Body as Nothing, so the caller assigns Body before
        ''' passing the request to SendSimpleSMS.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference, not a copy, so later changes to that body object appear
        ''' in this request.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSimpleSMSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSimpleSMSRequestBody
        
        ''' <summary>
        ''' username has no Order, so it is written before every member that has one.
        ''' EmitDefaultValue false means a Nothing username is left out of the XML rather than sent
        ''' as an empty or nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        ''' <summary>
        ''' password comes second, at Order 1. Like username, it is dropped from the message
        ''' entirely when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' to is bracketed because To is a VB keyword, but the element name is still to.
        ''' ArrayOfString writes each recipient as a child element named string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As SMS_SERVICE.Payamak_aria.ArrayOfString
        
        ''' <summary>
        ''' from sits after the recipients at Order 3, as it does in every send body here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        ''' <summary>
        ''' text is dropped from the message when Nothing, not sent as an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        ''' <summary>
        ''' isflash is a value type without EmitDefaultValue false, so it is always written, False
        ''' included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' The class is partial, so members can be added in another file of the same class without
        ''' touching this one. The debugger steps over its code because of the class attributes.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the element order, username through isflash, and are stored without
        ''' checks. Passing Nothing for any string, or for to, simply drops that element.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.to = [to]
            Me.from = from
            Me.text = text
            Me.isflash = isflash
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSimpleSMSResponse
        
        ''' <summary>
        ''' The reply body element is SendSimpleSMSResponse. With IsWrapped false, it is read
        ''' straight into SendSimpleSMSResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponseBody
        
        ''' <summary>
        ''' Leaves Body as Nothing until the reply is read into it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSimpleSMSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSimpleSMSResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits the element, so callers check it before iterating.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSimpleSMSResult As SMS_SERVICE.Payamak_aria.ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the list reference as given.
        ''' </summary>
        Public Sub New(ByVal SendSimpleSMSResult As SMS_SERVICE.Payamak_aria.ArrayOfString)
            MyBase.New
            Me.SendSimpleSMSResult = SendSimpleSMSResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSimpleSMS2Request
        
        ''' <summary>
        ''' The element name SendSimpleSMS2 pairs this request with the SendSimpleSMS2 Action.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSimpleSMS2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSimpleSMS2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSimpleSMS2RequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' A single String recipient here, where SendSimpleSMS and SendSms take an ArrayOfString.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        ''' <summary>
        ''' Always emitted, as with every Boolean member in these bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same six parameters as SendSimpleSMSRequestBody, except that to is a String.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.to = [to]
            Me.from = from
            Me.text = text
            Me.isflash = isflash
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSimpleSMS2Response
        
        ''' <summary>
        ''' Read into SendSimpleSMS2ResponseBody from the element SendSimpleSMS2Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSimpleSMS2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSimpleSMS2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSimpleSMS2ResponseBody
        
        ''' <summary>
        ''' One String, or Nothing if the reply leaves it out; nothing here parses it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSimpleSMS2Result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendSimpleSMS2Result As String)
            MyBase.New
            Me.SendSimpleSMS2Result = SendSimpleSMS2Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsRequest
        
        ''' <summary>
        ''' Body element SendSms. SendSmsRequestBody carries nine members, more than any other
        ''' request body in this contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSms", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSmsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSmsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' ArrayOfString recipients, as in SendSimpleSMS.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As SMS_SERVICE.Payamak_aria.ArrayOfString
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' The Udh string is left out of the XML when Nothing, like the other reference members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public udh As String
        
        ''' <summary>
        ''' recId is part of the request as well as the response. It is an ArrayOfLong written as
        ''' child elements named long, and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public recId As SMS_SERVICE.Payamak_aria.ArrayOfLong
        
        ''' <summary>
        ''' The DataContractSerializer writes a Byte array as one base64 text element, not as a list
        ''' of numbers; the member is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public status() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nine parameters in element order. recId and status may be Nothing, which just leaves
        ''' them out of the request.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.Payamak_aria.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal status() As Byte)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.to = [to]
            Me.from = from
            Me.text = text
            Me.isflash = isflash
            Me.udh = udh
            Me.recId = recId
            Me.status = status
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSmsResponse
        
        ''' <summary>
        ''' The reply element SendSmsResponse maps to SendSmsResponseBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendSmsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendSmsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsResponseBody
        
        ''' <summary>
        ''' SendSmsResult sits at Order 0, ahead of recId and status. As an Integer it is written
        ''' whenever the body is serialized, and it stays 0 when an incoming reply lacks it, since
        ''' it is not required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public SendSmsResult As Integer
        
        ''' <summary>
        ''' recId in the reply; Nothing when the service omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public recId As SMS_SERVICE.Payamak_aria.ArrayOfLong
        
        ''' <summary>
        ''' status is returned as bytes decoded from base64, or Nothing when omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public status() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are ordered result, recId, status, matching the elements. This differs from
        ''' the order in which SendSmsCompletedEventArgs reads its results array.
        ''' </summary>
        Public Sub New(ByVal SendSmsResult As Integer, ByVal recId As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal status() As Byte)
            MyBase.New
            Me.SendSmsResult = SendSmsResult
            Me.recId = recId
            Me.status = status
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendWithDomainRequest
        
        ''' <summary>
        ''' The element SendWithDomain pairs this request with the SendWithDomain Action.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendWithDomain", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendWithDomainRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendWithDomainRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendWithDomainRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' domainName is the one member SendWithDomain adds to the SendSimpleSMS2 shape of String
        ''' recipient, from, text and isflash.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public domainName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven parameters in element order, with domainName last.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.to = [to]
            Me.from = from
            Me.text = text
            Me.isflash = isflash
            Me.domainName = domainName
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendWithDomainResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendWithDomainResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.SendWithDomainResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.SendWithDomainResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendWithDomainResponseBody
        
        ''' <summary>
        ''' A String result, or Nothing when omitted from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendWithDomainResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendWithDomainResult As String)
            MyBase.New
            Me.SendWithDomainResult = SendWithDomainResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetSmsPriceRequest
        
        ''' <summary>
        ''' The element GetSmsPrice pairs this request with the GetSmsPrice Action.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSmsPrice", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetSmsPriceRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetSmsPriceRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetSmsPriceRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' irancellCount and mtnCount are plain Integers, always written even when 0. Nothing in
        ''' this code checks them against each other or against any recipient list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public irancellCount As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public mtnCount As Integer
        
        ''' <summary>
        ''' from and text follow the two counts in this body, unlike the send bodies, where they
        ''' follow the recipients.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public text As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six parameters in element order, stored without checks.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.irancellCount = irancellCount
            Me.mtnCount = mtnCount
            Me.from = from
            Me.text = text
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetSmsPriceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSmsPriceResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetSmsPriceResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetSmsPriceResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetSmsPriceResponseBody
        
        ''' <summary>
        ''' A Double price, 0 when the reply omits the element, since the member is not required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetSmsPriceResult As Double
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetSmsPriceResult As Double)
            MyBase.New
            Me.GetSmsPriceResult = GetSmsPriceResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCreditRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCredit", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetCreditRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetCreditRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCreditRequestBody
        
        ''' <summary>
        ''' GetCreditRequestBody carries only the two credential strings, and either one is left out
        ''' of the XML when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal username As String, ByVal password As String)
            MyBase.New
            Me.username = username
            Me.password = password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCreditResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCreditResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetCreditResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetCreditResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCreditResponseBody
        
        ''' <summary>
        ''' A Double credit value at Order 0, or 0 if it is missing from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetCreditResult As Double
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetCreditResult As Double)
            MyBase.New
            Me.GetCreditResult = GetCreditResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDelivery2Request
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDelivery2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetDelivery2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetDelivery2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDelivery2RequestBody
        
        ''' <summary>
        ''' recId is a String here, unlike the Long taken by GetDelivery and the ArrayOfLong used in
        ''' SendSms and GetDeliveries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal recId As String)
            MyBase.New
            Me.recId = recId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDelivery2Response
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDelivery2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetDelivery2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetDelivery2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDelivery2ResponseBody
        
        ''' <summary>
        ''' An Integer result. If the reply lacked it, the body object still has the field, at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetDelivery2Result As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDelivery2Result As Integer)
            MyBase.New
            Me.GetDelivery2Result = GetDelivery2Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMultiDeliveryRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetMultiDeliveryRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMultiDeliveryRequestBody
        
        ''' <summary>
        ''' The same single String recId as GetDelivery2, but the reply is a Byte array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal recId As String)
            MyBase.New
            Me.recId = recId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMultiDeliveryResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDeliveryResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetMultiDeliveryResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMultiDeliveryResponseBody
        
        ''' <summary>
        ''' A Byte array read from a base64 element, or Nothing when omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMultiDeliveryResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMultiDeliveryResult() As Byte)
            MyBase.New
            Me.GetMultiDeliveryResult = GetMultiDeliveryResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMultiDelivery2Request
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetMultiDelivery2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetMultiDelivery2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMultiDelivery2RequestBody
        
        ''' <summary>
        ''' String recId again; GetMultiDelivery2 differs from GetMultiDelivery only in its reply
        ''' type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal recId As String)
            MyBase.New
            Me.recId = recId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMultiDelivery2Response
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetMultiDelivery2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetMultiDelivery2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMultiDelivery2ResponseBody
        
        ''' <summary>
        ''' An ArrayOfString read from child elements named string, or Nothing when omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMultiDelivery2Result As SMS_SERVICE.Payamak_aria.ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMultiDelivery2Result As SMS_SERVICE.Payamak_aria.ArrayOfString)
            MyBase.New
            Me.GetMultiDelivery2Result = GetMultiDelivery2Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDeliveriesRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDeliveries", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetDeliveriesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetDeliveriesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDeliveriesRequestBody
        
        ''' <summary>
        ''' recIds has no Order, so it is written first, before username and password at Orders 1
        ''' and 2. EmitDefaultValue false drops it when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The constructor takes recIds first to match that element order.
        ''' </summary>
        Public Sub New(ByVal recIds As SMS_SERVICE.Payamak_aria.ArrayOfLong, ByVal username As String, ByVal password As String)
            MyBase.New
            Me.recIds = recIds
            Me.username = username
            Me.password = password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDeliveriesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDeliveriesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetDeliveriesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetDeliveriesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDeliveriesResponseBody
        
        ''' <summary>
        ''' An ArrayOfInt read from child elements named int.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetDeliveriesResult As SMS_SERVICE.Payamak_aria.ArrayOfInt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDeliveriesResult As SMS_SERVICE.Payamak_aria.ArrayOfInt)
            MyBase.New
            Me.GetDeliveriesResult = GetDeliveriesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetInboxCountRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCount", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetInboxCountRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetInboxCountRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetInboxCountRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' isRead is always sent, so False is an explicit value on the wire, not an absent one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public isRead As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.isRead = isRead
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetInboxCountResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCountResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.GetInboxCountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.GetInboxCountResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetInboxCountResponseBody
        
        ''' <summary>
        ''' The Integer count at Order 0, 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetInboxCountResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetInboxCountResult As Integer)
            MyBase.New
            Me.GetInboxCountResult = GetInboxCountResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getMessagesRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMessages", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.getMessagesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.getMessagesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class getMessagesRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' location, index and count are Integers and always written, 0 included. from sits between
        ''' them and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public index As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public count As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six parameters in element order, stored unchecked; negative values for index or count
        ''' are passed through as given.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.from = from
            Me.index = index
            Me.count = count
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class getMessagesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMessagesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Payamak_aria.getMessagesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Payamak_aria.getMessagesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class getMessagesResponseBody
        
        ''' <summary>
        ''' An array of MessagesBL. Each element is read through the MessagesBL contract, whose
        ''' required members must all be present or reading the reply throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public getMessagesResult() As SMS_SERVICE.Payamak_aria.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getMessagesResult() As SMS_SERVICE.Payamak_aria.MessagesBL)
            MyBase.New
            Me.getMessagesResult = getMessagesResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Joins the service contract with IClientChannel, so one object created by a ChannelFactory
    ''' can both call the operations and be opened, closed or aborted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface SendSoapChannel
        Inherits SMS_SERVICE.Payamak_aria.SendSoap, System.ServiceModel.IClientChannel
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class SendSimpleSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output values in the positions that the Result properties read. The code that builds
        ''' these args decides that order.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the error, cancel flag and user state to AsyncCompletedEventArgs, and keeps the
        ''' results array as given, without copying it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SMS_SERVICE.Payamak_aria.ArrayOfString
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                MyBase.RaiseExceptionIfNecessary
                ' Reads position 0 only. The results array must hold at least one element, and
                ' that element must be an ArrayOfString or Nothing for the cast to succeed.
                Return CType(Me.results(0),SMS_SERVICE.Payamak_aria.ArrayOfString)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class SendSimpleSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                MyBase.RaiseExceptionIfNecessary
                ' A String result read from position 0; an element holding Nothing gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' SendSms completes with three outputs: recId at index 0, status at 1 and the Integer
        ''' result at 2. The result comes last here but first in SendSmsResponseBody.
        ''' </summary>
        Public ReadOnly Property recId() As SMS_SERVICE.Payamak_aria.ArrayOfLong
            Get
                MyBase.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SMS_SERVICE.Payamak_aria.ArrayOfLong)
            End Get
        End Property
        
        ''' <summary>
        ''' status comes from position 1. Each of the three properties checks for an error or
        ''' cancellation on its own.
        ''' </summary>
        Public ReadOnly Property status() As Byte()
            Get
                MyBase.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Byte())
            End Get
        End Property
        
        Public ReadOnly Property Result() As Integer
            Get
                MyBase.RaiseExceptionIfNecessary
                ' Result is read from position 2. For example, a results array of ids, bytes and 3
                ' gives recId = ids, status = bytes and Result = 3.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class SendWithDomainCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                MyBase.RaiseExceptionIfNecessary
                ' A String from position 0, as in SendSimpleSMS2CompletedEventArgs.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetSmsPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Double
            Get
                MyBase.RaiseExceptionIfNecessary
                ' A Double price from position 0. With Option Strict Off, CType converts a boxed
                ' number of another type rather than requiring an exact Double.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Double
            Get
                MyBase.RaiseExceptionIfNecessary
                ' A Double credit value from position 0, converted the same way as the price.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                MyBase.RaiseExceptionIfNecessary
                ' GetDelivery's Integer, read from position 0, the same position
                ' GetDelivery2CompletedEventArgs uses.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetDelivery2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                MyBase.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetMultiDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                MyBase.RaiseExceptionIfNecessary
                ' The Byte array at position 0 is not copied, so changes made to the returned
                ' array show up in later reads.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetMultiDelivery2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SMS_SERVICE.Payamak_aria.ArrayOfString
            Get
                MyBase.RaiseExceptionIfNecessary
                ' An ArrayOfString from position 0; every read returns the same list object.
                Return CType(Me.results(0),SMS_SERVICE.Payamak_aria.ArrayOfString)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetDeliveriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SMS_SERVICE.Payamak_aria.ArrayOfInt
            Get
                MyBase.RaiseExceptionIfNecessary
                ' An ArrayOfInt from position 0, cast the same way.
                Return CType(Me.results(0),SMS_SERVICE.Payamak_aria.ArrayOfInt)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetInboxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                MyBase.RaiseExceptionIfNecessary
                ' An Integer count from position 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SMS_SERVICE.Payamak_aria.MessagesBL()
            Get
                MyBase.RaiseExceptionIfNecessary
                ' The MessagesBL array at position 0. Every read returns the same array, so the
                ' elements and their PropertyChanged events are shared by all callers.
                Return CType(Me.results(0),SMS_SERVICE.Payamak_aria.MessagesBL())
            End Get
        End Property
    End Class
End Namespace
