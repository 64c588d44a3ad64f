Option Strict Off
Option Explicit On


Namespace Melli_Payamak
    
    ''' <summary>
    ''' Contract for the receive side of the service: eleven operations, each taking one request
    ''' wrapper and returning one response wrapper that holds a single Body object.
    ''' ConfigurationName is the name a client endpoint's contract attribute in the config file must
    ''' use for a proxy built from configuration to be matched to it. ReplyAction '*' lets the
    ''' client accept a reply whatever its action header says.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="Melli_Payamak.ReceiveSoap")>  _
    Public Interface ReceiveSoap
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetInboxCount", ReplyAction:="*")>  _
        Function GetInboxCount(ByVal request As SMS_SERVICE.Melli_Payamak.GetInboxCountRequest) As SMS_SERVICE.Melli_Payamak.GetInboxCountResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetOutBoxCount", ReplyAction:="*")>  _
        Function GetOutBoxCount(ByVal request As SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequest) As SMS_SERVICE.Melli_Payamak.GetOutBoxCountResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessages", ReplyAction:="*")>  _
        Function GetMessages(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessagesWithChangeIsRead", ReplyAction:="*")>  _
        Function GetMessagesWithChangeIsRead(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ChangeMessageIsRead", ReplyAction:="*")>  _
        Function ChangeMessageIsRead(ByVal request As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequest) As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessagesByDate", ReplyAction:="*")>  _
        Function GetMessagesByDate(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesByDateResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUsersMessagesByDate", ReplyAction:="*")>  _
        Function GetUsersMessagesByDate(ByVal request As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequest) As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessageStr", ReplyAction:="*")>  _
        Function GetMessageStr(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessageStrRequest) As SMS_SERVICE.Melli_Payamak.GetMessageStrResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RemoveMessages", ReplyAction:="*")>  _
        Function RemoveMessages(ByVal request As SMS_SERVICE.Melli_Payamak.RemoveMessagesRequest) As SMS_SERVICE.Melli_Payamak.RemoveMessagesResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessagesReceptions", ReplyAction:="*")>  _
        Function GetMessagesReceptions(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsResponse
        
        'CODEGEN: Generating message contract since element name username from namespace http://tempuri.org/ is not marked nillable
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMessagesAfterID", ReplyAction:="*")>  _
        Function GetMessagesAfterID(ByVal request As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequest) As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDResponse
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetInboxCountRequest
        
        ''' <summary>
        ''' With IsWrapped false the message contract adds no element of its own, so this member
        ''' becomes the only child of the SOAP body: an element named GetInboxCount in the service
        ''' namespace, with the members of GetInboxCountRequestBody written inside it. Renaming it
        ''' changes the XML that reaches the service. The class is Partial, so members can be added
        ''' in a separate file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCount", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetInboxCountRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing for the caller to assign before the request is passed to
        ''' GetInboxCount.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the given body object, so changes made to it before the call goes
        ''' out are included.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetInboxCountRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetInboxCountRequestBody
        
        ''' <summary>
        ''' username has no Order, so the serializer emits it before the numbered members, and the
        ''' body reads username, password, isRead. With EmitDefaultValue false, a Nothing username
        ''' is left out of the XML instead of being sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        ''' <summary>
        ''' Order 1 places password after username. Like username it disappears when Nothing, while
        ''' an empty string still goes out as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' The Boolean has no EmitDefaultValue setting, so False is written out explicitly rather
        ''' than dropped.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public isRead As Boolean
        
        ''' <summary>
        ''' Used when fields are set one by one; until then both strings are Nothing and isRead is
        ''' False.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the three arguments in without checks; the service decides what Nothing or empty
        ''' credentials mean.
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
        ''' The reply's body element, named GetInboxCountResponse, is read into this member; the
        ''' count is taken from Body.GetInboxCountResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInboxCountResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetInboxCountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a response be built by hand, for instance in a test double of ReceiveSoap. The body
        ''' object is stored by reference.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetInboxCountResponseBody)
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
        ''' IsRequired is not set, so a reply missing this element leaves the field at 0. That is
        ''' the same value a genuine count of zero gives. Order 0 keeps it first in the body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetInboxCountResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets only the count; nothing checks that it is non-negative.
        ''' </summary>
        Public Sub New(ByVal GetInboxCountResult As Integer)
            MyBase.New
            Me.GetInboxCountResult = GetInboxCountResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOutBoxCountRequest
        
        ''' <summary>
        ''' Written as the GetOutBoxCount element directly under the SOAP body. Unlike the inbox
        ''' request, its body carries credentials only, with no isRead flag.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOutBoxCount", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body by reference, as every request wrapper in this file does.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetOutBoxCountRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOutBoxCountRequestBody
        
        ''' <summary>
        ''' With two members the body is username then password. The unnumbered username still comes
        ''' first, because members without an Order precede numbered ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        ''' <summary>
        ''' Nothing omits this element, so the service then receives a username alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' No validation; both values go out as given.
        ''' </summary>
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
    Partial Public Class GetOutBoxCountResponse
        
        ''' <summary>
        ''' The reply's GetOutBoxCountResponse element is read into this member; the number sits in
        ''' Body.GetOutBoxCountResult.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOutBoxCountResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetOutBoxCountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetOutBoxCountResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOutBoxCountResponseBody
        
        ''' <summary>
        ''' An Integer with neither EmitDefaultValue false nor IsRequired: it reads as 0 when
        ''' missing, so a missing value and an empty outbox look alike.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public GetOutBoxCountResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the value as given; only useful when building a response by hand.
        ''' </summary>
        Public Sub New(ByVal GetOutBoxCountResult As Integer)
            MyBase.New
            Me.GetOutBoxCountResult = GetOutBoxCountResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesRequest
        
        ''' <summary>
        ''' Written as the GetMessages element under the SOAP body; the six body members below fill
        ''' it in Order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessages", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The body is kept by reference; reusing one body object for several requests sends its
        ''' current field values each time.
        ''' </summary>
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesRequestBody
        
        ''' <summary>
        ''' The full element order is username, password, location, from, index, count. Changing any
        ''' Order value or adding a member reorders the XML the service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' location is a plain Integer here, while RemoveMessages types its location as
        ''' MessageLocation. The number is sent unchanged, 0 included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        ''' <summary>
        ''' from is the only optional member past the credentials. Nothing leaves the element out,
        ''' while an empty string sends an empty element, so the two are not interchangeable on the
        ''' wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        ''' <summary>
        ''' index and count are always written. With the parameterless constructor both are 0 unless
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public index As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public count As Integer
        
        ''' <summary>
        ''' All strings start as Nothing and all Integers as 0 until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order follows element order, so positional calls line up with the XML. Swapping
        ''' index and count, both Integer, compiles without complaint but sends the values reversed.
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
    Partial Public Class GetMessagesResponse
        
        ''' <summary>
        ''' The reply's GetMessagesResponse element is unpacked straight into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesResponseBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, an absent array element leaves this field Nothing rather
        ''' than an empty array. A For Each over Nothing throws NullReferenceException, so check for
        ''' Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessagesResult() As SMS_SERVICE.Melli_Payamak.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference as passed; no copy is made.
        ''' </summary>
        Public Sub New(ByVal GetMessagesResult() As SMS_SERVICE.Melli_Payamak.MessagesBL)
            MyBase.New
            Me.GetMessagesResult = GetMessagesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesWithChangeIsReadRequest
        
        ''' <summary>
        ''' Written as GetMessagesWithChangeIsRead under the SOAP body. Its body repeats the
        ''' GetMessages members and adds two Booleans.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesWithChangeIsRead", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesWithChangeIsReadRequestBody
        
        ''' <summary>
        ''' Elements go out as username, password, location, from, index, count, isRead,
        ''' changeIsRead, with the last two at Order 6 and 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        ''' <summary>
        ''' from is omitted when Nothing, exactly as in GetMessagesRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public index As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public count As Integer
        
        ''' <summary>
        ''' isRead and changeIsRead are both always written, so a caller who never sets changeIsRead
        ''' still sends False for it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public isRead As Boolean
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public changeIsRead As Boolean
        
        ''' <summary>
        ''' Both Booleans start False and both Integers 0 until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eight positional arguments, with three Integers and then two Booleans side by side.
        ''' Swapping isRead and changeIsRead compiles and sends the flags reversed.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal isRead As Boolean, ByVal changeIsRead As Boolean)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.from = from
            Me.index = index
            Me.count = count
            Me.isRead = isRead
            Me.changeIsRead = changeIsRead
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesWithChangeIsReadResponse
        
        ''' <summary>
        ''' The reply's GetMessagesWithChangeIsReadResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesWithChangeIsReadResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesWithChangeIsReadResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesWithChangeIsReadResponseBody
        
        ''' <summary>
        ''' Nothing when the reply leaves the array out, as with the other message arrays here; test
        ''' it before indexing or iterating.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessagesWithChangeIsReadResult() As SMS_SERVICE.Melli_Payamak.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMessagesWithChangeIsReadResult() As SMS_SERVICE.Melli_Payamak.MessagesBL)
            MyBase.New
            Me.GetMessagesWithChangeIsReadResult = GetMessagesWithChangeIsReadResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ChangeMessageIsReadRequest
        
        ''' <summary>
        ''' Written as ChangeMessageIsRead under the SOAP body, with credentials and the message
        ''' identifiers as its content.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ChangeMessageIsRead", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ChangeMessageIsReadRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' msgIds is a single String, so the caller formats its contents. Nothing omits the
        ''' element, while an empty string sends an empty one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public msgIds As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order username, password, msgIds matches the XML.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal msgIds As String)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.msgIds = msgIds
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ChangeMessageIsReadResponse
        
        ''' <summary>
        ''' The reply's ChangeMessageIsReadResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ChangeMessageIsReadResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.ChangeMessageIsReadResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ChangeMessageIsReadResponseBody
        
        ''' <summary>
        ''' The Integer the service returns. It reads as 0 when absent, so 0 alone does not show the
        ''' element came back.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public ChangeMessageIsReadResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ChangeMessageIsReadResult As Integer)
            MyBase.New
            Me.ChangeMessageIsReadResult = ChangeMessageIsReadResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesByDateRequest
        
        ''' <summary>
        ''' Written as GetMessagesByDate; its body adds a date range to the GetMessages members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesByDate", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesByDateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesByDateRequestBody
        
        ''' <summary>
        ''' Element order: username, password, location, from, index, count, dateFrom, dateTo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public index As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public count As Integer
        
        ''' <summary>
        ''' Date members are never omitted, so an unassigned dateFrom or dateTo goes out as Date's
        ''' default value. The serializer also writes the value's Kind: an offset for Local, a Z for
        ''' Utc, nothing for Unspecified. The same clock time can therefore reach the service as
        ''' different instants.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public dateFrom As Date
        
        ''' <summary>
        ''' dateTo follows dateFrom at Order 7; nothing here checks that dateFrom is not later than
        ''' dateTo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public dateTo As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order mirrors the XML, with the two Dates last, after index and count.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.from = from
            Me.index = index
            Me.count = count
            Me.dateFrom = dateFrom
            Me.dateTo = dateTo
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesByDateResponse
        
        ''' <summary>
        ''' The reply's GetMessagesByDateResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesByDateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesByDateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesByDateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesByDateResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits the array, the same rule as GetMessagesResult.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessagesByDateResult() As SMS_SERVICE.Melli_Payamak.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMessagesByDateResult() As SMS_SERVICE.Melli_Payamak.MessagesBL)
            MyBase.New
            Me.GetMessagesByDateResult = GetMessagesByDateResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetUsersMessagesByDateRequest
        
        ''' <summary>
        ''' Written as GetUsersMessagesByDate. The body layout matches GetMessagesByDate, so only
        ''' this element name and the action tell the two requests apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUsersMessagesByDate", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetUsersMessagesByDateRequestBody
        
        ''' <summary>
        ''' Eight members in the same order and types as GetMessagesByDateRequestBody. The two
        ''' classes are still distinct and cannot be passed in place of each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        ''' <summary>
        ''' from is omitted when Nothing; every other member past the credentials is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public index As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public count As Integer
        
        ''' <summary>
        ''' Dates are written even when unassigned, with the same Kind handling as in
        ''' GetMessagesByDate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public dateFrom As Date
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public dateTo As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional order matches the XML; dateFrom and dateTo are adjacent and of one type, so a
        ''' swap compiles silently.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.from = from
            Me.index = index
            Me.count = count
            Me.dateFrom = dateFrom
            Me.dateTo = dateTo
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetUsersMessagesByDateResponse
        
        ''' <summary>
        ''' The reply's GetUsersMessagesByDateResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUsersMessagesByDateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetUsersMessagesByDateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetUsersMessagesByDateResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits it; an empty array means the element was present with no
        ''' items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetUsersMessagesByDateResult() As SMS_SERVICE.Melli_Payamak.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetUsersMessagesByDateResult() As SMS_SERVICE.Melli_Payamak.MessagesBL)
            MyBase.New
            Me.GetUsersMessagesByDateResult = GetUsersMessagesByDateResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessageStrRequest
        
        ''' <summary>
        ''' Written as GetMessageStr. The request matches GetMessages member for member, but the
        ''' reply is one string instead of an array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessageStr", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessageStrRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessageStrRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessageStrRequestBody
        
        ''' <summary>
        ''' Element order: username, password, location, from, index, count, the same as
        ''' GetMessagesRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        ''' <summary>
        ''' from is omitted when Nothing, as in GetMessages.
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
        ''' Copies the six arguments with no checks; index and count are sent even when 0.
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
    Partial Public Class GetMessageStrResponse
        
        ''' <summary>
        ''' The reply's GetMessageStrResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessageStrResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessageStrResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessageStrResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessageStrResponseBody
        
        ''' <summary>
        ''' With EmitDefaultValue false the reply may leave this element out, and the field is then
        ''' Nothing. An empty string means the element was present but empty. Nothing here parses
        ''' its contents.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessageStrResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMessageStrResult As String)
            MyBase.New
            Me.GetMessageStrResult = GetMessageStrResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RemoveMessagesRequest
        
        ''' <summary>
        ''' Written as RemoveMessages under the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RemoveMessages", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.RemoveMessagesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.RemoveMessagesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RemoveMessagesRequestBody
        
        ''' <summary>
        ''' Element order: username, password, location, msgIds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' Typed MessageLocation, so it is written by that type's own contract instead of as a bare
        ''' Integer like the location of the other requests.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As SMS_SERVICE.Melli_Payamak.MessageLocation
        
        ''' <summary>
        ''' msgIds follows at Order 3; a Nothing value omits it, and this class does not decide what
        ''' the service does with a request naming no messages.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public msgIds As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order username, password, location, msgIds matches the XML.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As SMS_SERVICE.Melli_Payamak.MessageLocation, ByVal msgIds As String)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.msgIds = msgIds
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RemoveMessagesResponse
        
        ''' <summary>
        ''' The reply's RemoveMessagesResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RemoveMessagesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.RemoveMessagesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.RemoveMessagesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RemoveMessagesResponseBody
        
        ''' <summary>
        ''' Integer reply, read as 0 when missing from the response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public RemoveMessagesResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RemoveMessagesResult As Integer)
            MyBase.New
            Me.RemoveMessagesResult = RemoveMessagesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesReceptionsRequest
        
        ''' <summary>
        ''' Written as GetMessagesReceptions under the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesReceptions", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesReceptionsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' msgId is an Integer and always sent, 0 included. Unlike the Long ID of Message in the
        ''' incoming client, it cannot hold a value above 2147483647.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public msgId As Integer
        
        ''' <summary>
        ''' fromRows at Order 3 completes the body: username, password, msgId, fromRows.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public fromRows As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Two adjacent Integer parameters, msgId then fromRows; a swap compiles and sends them
        ''' reversed.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal msgId As Integer, ByVal fromRows As Integer)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.msgId = msgId
            Me.fromRows = fromRows
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesReceptionsResponse
        
        ''' <summary>
        ''' The reply's GetMessagesReceptionsResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesReceptionsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesReceptionsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesReceptionsResponseBody
        
        ''' <summary>
        ''' An array of MsgReceptions, left Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessagesReceptionsResult() As SMS_SERVICE.Melli_Payamak.MsgReceptions
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMessagesReceptionsResult() As SMS_SERVICE.Melli_Payamak.MsgReceptions)
            MyBase.New
            Me.GetMessagesReceptionsResult = GetMessagesReceptionsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesAfterIDRequest
        
        ''' <summary>
        ''' Written as GetMessagesAfterID under the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesAfterID", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesAfterIDRequestBody
        
        ''' <summary>
        ''' Element order: username, password, location, from, count, msgId. There is no index
        ''' member, unlike GetMessages.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public username As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public location As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public from As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public count As Integer
        
        ''' <summary>
        ''' msgId is the last element, at Order 5; as an Integer it is sent even when 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public msgId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' count precedes msgId both here and in the XML; as two adjacent Integers, a swap compiles
        ''' silently.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer)
            MyBase.New
            Me.username = username
            Me.password = password
            Me.location = location
            Me.from = from
            Me.count = count
            Me.msgId = msgId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetMessagesAfterIDResponse
        
        ''' <summary>
        ''' The reply's GetMessagesAfterIDResponse element is read into this member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMessagesAfterIDResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SMS_SERVICE.Melli_Payamak.GetMessagesAfterIDResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetMessagesAfterIDResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits it; check before reading items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public GetMessagesAfterIDResult() As SMS_SERVICE.Melli_Payamak.MessagesBL
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMessagesAfterIDResult() As SMS_SERVICE.Melli_Payamak.MessagesBL)
            MyBase.New
            Me.GetMessagesAfterIDResult = GetMessagesAfterIDResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds IClientChannel to the contract, so a ChannelFactory of this type gives a proxy that can
    ''' be called through ReceiveSoap and also opened, closed, aborted and disposed directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface ReceiveSoapChannel
        Inherits SMS_SERVICE.Melli_Payamak.ReceiveSoap, System.ServiceModel.IClientChannel
    End Interface
End Namespace
