Option Strict Off
Option Explicit On


Namespace ELVEBEX
    
    ''' <summary>
    ''' Client-side service contract: each function stands for one SOAP operation, chosen by the
    ''' Action string on its attribute, and the caller passes a request object and gets back the
    ''' matching response object declared further down. Only GetDelivery uses plain parameters; the
    ''' other operations go through the request/response message classes. ConfigurationName is the
    ''' string that an endpoint's contract setting in application configuration has to match, so
    ''' renaming the interface in code leaves configuration working, but editing the attribute value
    ''' breaks it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="ELVEBEX.SendSoap")>  _
    Public Interface SendSoap
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSimpleSMS", ReplyAction:="*")>  _
        Function SendSimpleSMS(ByVal request As SMS_SERVICE.ELVEBEX.SendSimpleSMSRequest) As SMS_SERVICE.ELVEBEX.SendSimpleSMSResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSimpleSMS2", ReplyAction:="*")>  _
        Function SendSimpleSMS2(ByVal request As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Request) As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Response
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSms", ReplyAction:="*")>  _
        Function SendSms(ByVal request As SMS_SERVICE.ELVEBEX.SendSmsRequest) As SMS_SERVICE.ELVEBEX.SendSmsResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendWithDomain", ReplyAction:="*")>  _
        Function SendWithDomain(ByVal request As SMS_SERVICE.ELVEBEX.SendWithDomainRequest) As SMS_SERVICE.ELVEBEX.SendWithDomainResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSmsPrice", ReplyAction:="*")>  _
        Function GetSmsPrice(ByVal request As SMS_SERVICE.ELVEBEX.GetSmsPriceRequest) As SMS_SERVICE.ELVEBEX.GetSmsPriceResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCredit", ReplyAction:="*")>  _
        Function GetCredit(ByVal request As SMS_SERVICE.ELVEBEX.GetCreditRequest) As SMS_SERVICE.ELVEBEX.GetCreditResponse
        
        ''' <summary>
        ''' GetDelivery is the one operation without a message contract, so WCF builds the message
        ''' itself and wraps recId in an element named after the operation. Here the id travels as a
        ''' Long, while GetDelivery2 and both multi-delivery requests carry recId as a String.
        ''' Changing the parameter name changes the element name the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDelivery", ReplyAction:="*")>  _
        Function GetDelivery(ByVal recId As Long) As Integer
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDelivery2", ReplyAction:="*")>  _
        Function GetDelivery2(ByVal request As SMS_SERVICE.ELVEBEX.GetDelivery2Request) As SMS_SERVICE.ELVEBEX.GetDelivery2Response
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMultiDelivery", ReplyAction:="*")>  _
        Function GetMultiDelivery(ByVal request As SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequest) As SMS_SERVICE.ELVEBEX.GetMultiDeliveryResponse
        
        'CODEGEN: Generating message contract since element name recId from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMultiDelivery2", ReplyAction:="*")>  _
        Function GetMultiDelivery2(ByVal request As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Request) As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Response
        
        'CODEGEN: Generating message contract since element name recIds from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDeliveries", ReplyAction:="*")>  _
        Function GetDeliveries(ByVal request As SMS_SERVICE.ELVEBEX.GetDeliveriesRequest) As SMS_SERVICE.ELVEBEX.GetDeliveriesResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetInboxCount", ReplyAction:="*")>  _
        Function GetInboxCount(ByVal request As SMS_SERVICE.ELVEBEX.GetInboxCountRequest) As SMS_SERVICE.ELVEBEX.GetInboxCountResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/getMessages", ReplyAction:="*")>  _
        Function getMessages(ByVal request As SMS_SERVICE.ELVEBEX.getMessagesRequest) As SMS_SERVICE.ELVEBEX.getMessagesResponse
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class SendSimpleSMSRequest
        
        ''' <summary>
        ''' Because the message contract is unwrapped, the Body field adds no XML element of its
        ''' own. Its contents are written directly as the SOAP body child named SendSimpleSMS in the
        ''' service namespace. Renaming the field is harmless, but changing Name or Namespace alters
        ''' the element the service sees.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSimpleSMSRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing; callers using this form assign Body afterwards, since every
        ''' SendSimpleSMS parameter lives in the body object.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Only stores the given body and adds nothing, so everything sent for SendSimpleSMS comes
        ''' from the SendSimpleSMSRequestBody passed in.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSimpleSMSRequestBody)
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
        ''' No Order is given, so this member keeps the default order, which the data contract
        ''' serializer places before all members with an explicit Order. The element sequence is
        ''' therefore username, then Order 1 to 5. With EmitDefaultValue false, a Nothing username
        ''' is left out of the XML instead of being sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        ''' <summary>
        ''' The Order values fix the element sequence expected by the service schema; swapping two
        ''' Order numbers reorders the XML even if the field declarations stay where they are.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' The bracketed name is needed because To is a reserved word in Visual Basic. The member
        ''' holds a list of recipients as ArrayOfString, whereas SendSimpleSMS2 and SendWithDomain
        ''' carry a single String recipient in the same position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As SMS_SERVICE.ELVEBEX.ArrayOfString
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        ''' <summary>
        ''' A value type with no EmitDefaultValue false, so it is always written, False included. A
        ''' body created with the parameterless constructor therefore still sends an isflash element
        ''' with the value false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' Leaves every String and list member Nothing and isflash False. Because the reference
        ''' members skip default values, a body sent in this state contains only the isflash
        ''' element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the wire order username, password, to, from, text, isflash, so
        ''' positional calls line up with the element sequence. No value is checked here: Nothing
        ''' members are simply omitted on the wire, and empty strings or empty lists go out as they
        ''' are.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.ELVEBEX.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            MyBase.New
            Me.username = username
            Me.password = password
            ' Me.to needs no brackets because a name after the member-access dot is never read as
            ' a keyword, while the bare parameter name does need them.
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
        ''' The reply's body element has to be named SendSimpleSMSResponse in the service namespace
        ''' for WCF to bind it to this field. With any other name, Body is not filled from the
        ''' reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMSResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSimpleSMSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Mostly useful for building a reply by hand, for example in tests, since the proxy itself
        ''' creates the response from the incoming message.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSimpleSMSResponseBody)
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
        ''' The list returned by SendSimpleSMS. The member is not marked required, so a reply
        ''' without this element still deserializes, leaving the field Nothing. Callers should test
        ''' for Nothing before reading items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public SendSimpleSMSResult As SMS_SERVICE.ELVEBEX.ArrayOfString
        
        ''' <summary>
        ''' Leaves SendSimpleSMSResult Nothing, which is also the state after deserializing a reply
        ''' that omits the element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendSimpleSMSResult As SMS_SERVICE.ELVEBEX.ArrayOfString)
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
        ''' Same unwrapped layout as SendSimpleSMSRequest; only the body element name SendSimpleSMS2
        ''' and the body type differ, so the service tells the two operations apart by that name and
        ''' the action.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSimpleSMS2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSimpleSMS2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSimpleSMS2RequestBody
        
        ''' <summary>
        ''' Same member order and default rules as SendSimpleSMSRequestBody: username with no
        ''' explicit Order first, then password through isflash.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' A single recipient as a String rather than the ArrayOfString used by SendSimpleSMS. The
        ''' position in the sequence is the same, so switching between the two operations only
        ''' changes this member's type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        ''' <summary>
        ''' Always serialized, like every Boolean member here, because it lacks EmitDefaultValue
        ''' false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores all six values unchanged; a Nothing recipient is omitted on the wire rather than
        ''' rejected here.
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
        ''' The reply element must be named SendSimpleSMS2Response for the body to bind.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSimpleSMS2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSimpleSMS2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSimpleSMS2ResponseBody)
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
        ''' A single String result instead of the list returned by SendSimpleSMS. It is Nothing when
        ''' the reply omits the element, so Nothing and an empty string are different outcomes.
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
        ''' Body element SendSms in the service namespace, written straight into the SOAP body
        ''' because the contract is unwrapped.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSms", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSmsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSmsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendSmsRequestBody
        
        ''' <summary>
        ''' SendSmsRequestBody extends the SendSimpleSMS layout with three more members after
        ''' isflash: udh, recId and status, in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public [to] As SMS_SERVICE.ELVEBEX.ArrayOfString
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public text As String
        
        ''' <summary>
        ''' The Boolean sits between the string members and udh, so it is sent in the middle of the
        ''' sequence even when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' udh is a plain String, Order 6, and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public udh As String
        
        ''' <summary>
        ''' A list of Long ids with Order 7. A field of the same name and type appears in
        ''' SendSmsResponseBody, so the service's ids come back in the response object and are not
        ''' written back into this request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public recId As SMS_SERVICE.ELVEBEX.ArrayOfLong
        
        ''' <summary>
        ''' A Byte array, which the data contract serializer writes as a single base64 text element
        ''' rather than one element per byte; a Nothing array is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public status() As Byte
        
        ''' <summary>
        ''' Leaves udh, recId and status Nothing, so a default body sends none of the three extra
        ''' members.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nine parameters in wire order. The recId list and status array are assigned as given,
        ''' with no copying or checks in this constructor.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.ELVEBEX.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId As SMS_SERVICE.ELVEBEX.ArrayOfLong, ByVal status() As Byte)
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
        ''' The reply element must be named SendSmsResponse for WCF to bind it here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendSmsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendSmsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendSmsResponseBody)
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
        ''' An Integer always present in the serialized form. When reading a reply that lacks the
        ''' element, the field keeps 0, so a result of 0 cannot be told apart from a missing one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public SendSmsResult As Integer
        
        ''' <summary>
        ''' recId and status come back alongside the integer result. After SendSms, callers read
        ''' them from this body, not from the request they built.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public recId As SMS_SERVICE.ELVEBEX.ArrayOfLong
        
        ''' <summary>
        ''' The status bytes are decoded from base64 into a new array; the field is Nothing when the
        ''' reply has no status element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public status() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the result first, then recId and status, matching Order 0 to 2.
        ''' </summary>
        Public Sub New(ByVal SendSmsResult As Integer, ByVal recId As SMS_SERVICE.ELVEBEX.ArrayOfLong, ByVal status() As Byte)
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
        ''' Body element SendWithDomain; unwrapped like the other request messages.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendWithDomain", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendWithDomainRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendWithDomainRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SendWithDomainRequestBody
        
        ''' <summary>
        ''' Shares the first six members and their order with SendSimpleSMS2RequestBody.
        ''' </summary>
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
        
        ''' <summary>
        ''' Always written, including when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public isflash As Boolean
        
        ''' <summary>
        ''' domainName is the only member that sets this body apart from SendSimpleSMS2RequestBody.
        ''' It is serialized last, with Order 6, and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public domainName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven parameters in wire order, ending with domainName.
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
        
        ''' <summary>
        ''' The reply element must be named SendWithDomainResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendWithDomainResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.SendWithDomainResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.SendWithDomainResponseBody)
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
        ''' A String result that is Nothing when the reply omits it.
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
        ''' Body element GetSmsPrice; a request that sends counts and message data rather than
        ''' recipients.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSmsPrice", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetSmsPriceRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetSmsPriceRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetSmsPriceRequestBody
        
        ''' <summary>
        ''' username with the default order, first in the sequence, followed by password with Order
        ''' 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' irancellCount and mtnCount are Integers with no EmitDefaultValue false, so both are
        ''' always sent, 0 included. For example, New("u", "p", 3, 0, Nothing, "hi") writes
        ''' irancellCount 3 and mtnCount 0, omits from, and writes text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public irancellCount As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public mtnCount As Integer
        
        ''' <summary>
        ''' Here from and text follow the two counts, at Order 4 and 5, which is a different
        ''' position than in the send bodies, where they follow the recipient.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public text As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six parameters in wire order; the counts are passed through unchanged, so negative
        ''' values are not caught here.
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
        
        ''' <summary>
        ''' The reply element must be named GetSmsPriceResponse for the body to bind.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSmsPriceResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetSmsPriceResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetSmsPriceResponseBody)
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
        ''' A Double that is always serialized. A reply lacking it leaves 0.0, the same as a real
        ''' zero price.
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
        
        ''' <summary>
        ''' Body element GetCredit in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCredit", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetCreditRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetCreditRequestBody)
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
        ''' Only the credentials are sent, username first and then password; either one is omitted
        ''' if Nothing.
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
        
        ''' <summary>
        ''' The reply element must be named GetCreditResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCreditResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetCreditResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetCreditResponseBody)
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
        ''' The credit comes back as a Double and is 0.0 when absent from the reply.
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
        
        ''' <summary>
        ''' Body element GetDelivery2; unlike GetDelivery, this operation goes through a message
        ''' contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDelivery2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetDelivery2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetDelivery2RequestBody)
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
        ''' The id is sent as a String, so a Long id has to be converted to text first; for example,
        ''' CStr(12345L) gives "12345". A Nothing recId is left out of the request entirely.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the text id unchanged, with no check that it is numeric or non-empty.
        ''' </summary>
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
        
        ''' <summary>
        ''' The reply element must be named GetDelivery2Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDelivery2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetDelivery2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetDelivery2ResponseBody)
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
        ''' The delivery result as an Integer. It is 0 both when the service sends 0 and when the
        ''' element is missing.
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
        
        ''' <summary>
        ''' Body element GetMultiDelivery in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequestBody)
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
        ''' Despite the operation's name, the request carries a single String recId, the same shape
        ''' as GetDelivery2RequestBody and GetMultiDelivery2RequestBody.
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
        
        ''' <summary>
        ''' The reply element must be named GetMultiDeliveryResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDeliveryResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetMultiDeliveryResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetMultiDeliveryResponseBody)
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
        ''' A Byte array decoded from one base64 element. It is Nothing when the reply omits it, so
        ''' callers should check before indexing.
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
        
        ''' <summary>
        ''' Body element GetMultiDelivery2. The request shape matches GetMultiDelivery; only the
        ''' result type differs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetMultiDelivery2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetMultiDelivery2RequestBody)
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
        ''' A single String id, omitted when Nothing.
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
        
        ''' <summary>
        ''' The reply element must be named GetMultiDelivery2Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMultiDelivery2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetMultiDelivery2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetMultiDelivery2ResponseBody)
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
        ''' The result comes back as a list of strings rather than the byte array returned by
        ''' GetMultiDelivery. It is Nothing if the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMultiDelivery2Result As SMS_SERVICE.ELVEBEX.ArrayOfString
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMultiDelivery2Result As SMS_SERVICE.ELVEBEX.ArrayOfString)
            MyBase.New
            Me.GetMultiDelivery2Result = GetMultiDelivery2Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDeliveriesRequest
        
        ''' <summary>
        ''' Body element GetDeliveries; the only request here that sends a list of ids.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDeliveries", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetDeliveriesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetDeliveriesRequestBody)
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
        ''' recIds has no explicit Order, so it is written first, and the credentials follow at
        ''' Order 1 and 2. This reverses the credentials-first layout of the other bodies, so moving
        ''' the ids after the credentials would change the element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public recIds As SMS_SERVICE.ELVEBEX.ArrayOfLong
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow that same order, ids before credentials, which differs from every
        ''' other constructor in this namespace.
        ''' </summary>
        Public Sub New(ByVal recIds As SMS_SERVICE.ELVEBEX.ArrayOfLong, ByVal username As String, ByVal password As String)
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
        
        ''' <summary>
        ''' The reply element must be named GetDeliveriesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDeliveriesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetDeliveriesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetDeliveriesResponseBody)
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
        ''' An Integer list, Nothing when the reply omits it. How its items line up with the
        ''' requested recIds is up to the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetDeliveriesResult As SMS_SERVICE.ELVEBEX.ArrayOfInt
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDeliveriesResult As SMS_SERVICE.ELVEBEX.ArrayOfInt)
            MyBase.New
            Me.GetDeliveriesResult = GetDeliveriesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetInboxCountRequest
        
        ''' <summary>
        ''' Body element GetInboxCount in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCount", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetInboxCountRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetInboxCountRequestBody)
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
        ''' isRead is always sent, so the default body asks with isRead False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public isRead As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the credentials, then the Boolean, matching Order 0 to 2.
        ''' </summary>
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
        
        ''' <summary>
        ''' The reply element must be named GetInboxCountResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCountResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.GetInboxCountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.GetInboxCountResponseBody)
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
        ''' The count as an Integer, left at 0 when the element is missing.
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
        
        ''' <summary>
        ''' The element name getMessages starts in lower case to match the operation name; XML names
        ''' are case-sensitive, so changing it to GetMessages would produce an element the service
        ''' does not match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMessages", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.getMessagesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.getMessagesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class getMessagesRequestBody
        
        ''' <summary>
        ''' Credentials first, as in most bodies; after them come location, from, index and count.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' location, index and count are Integers that are always written. For example, New("u",
        ''' "p", 1, Nothing, 0, 10) sends location 1, index 0 and count 10, but no from element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        ''' <summary>
        ''' from is the only optional member after the credentials; when Nothing it is left out,
        ''' while the Integer members around it are still sent.
        ''' </summary>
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
        ''' Six parameters in wire order. No range checks on location, index or count happen here.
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
        
        ''' <summary>
        ''' The reply element must be named getMessagesResponse, also in lower case.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMessagesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.ELVEBEX.getMessagesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.ELVEBEX.getMessagesResponseBody)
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
        ''' An array of MessagesBL items, Nothing when the reply omits the element, so callers check
        ''' for Nothing before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public getMessagesResult() As SMS_SERVICE.ELVEBEX.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal getMessagesResult() As SMS_SERVICE.ELVEBEX.MessagesBL)
            MyBase.New
            Me.getMessagesResult = getMessagesResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Combines the operation contract with IClientChannel, so one object both makes the calls and
    ''' can be opened, closed, aborted and disposed. A ChannelFactory of this type produces such
    ''' proxies from the endpoint whose contract matches the configured name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface SendSoapChannel
        Inherits SMS_SERVICE.ELVEBEX.SendSoap, System.ServiceModel.IClientChannel
    End Interface
End Namespace
