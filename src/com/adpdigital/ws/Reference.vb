' Defines the XML shapes of messages and replies exchanged with a SOAP messaging service, plus one
' event-argument class per asynchronous operation that hands back that operation's outcome.
' Message records travel inside replies. A reply is a Result subclass that inherits a single
' status code and adds an array of OutgoingMessage, IncomingMessage or StatusReport records, an
' array of ids, or a balance. Every data type is placed in one shared XML namespace, so
' XmlSerializer only matches elements that carry that namespace. Each completed-event class stores
' the raw results array given to its constructor. Reading its Result first rethrows any error or
' cancellation, then casts element zero to the type that operation returns.
Namespace com.adpdigital.ws

    ''' <summary>
    ''' Carries one content string with two separate arrays, phone numbers and client ids, and
    ''' nothing here checks that their lengths match. Serializable also allows runtime serialization
    ''' of the fields. DebuggerStepThrough makes the debugger step over these plain accessors rather
    ''' than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class MultiAddressMessageObject

        Private contentField As String

        ''' <summary>
        ''' A raw Short code with no defined values or checks in this class. Because it is a value
        ''' type, an unset field is still written to the XML as 0.
        ''' </summary>
        Private encodingField As Short

        Private phoneNumbersField() As String

        Private clientIdsField() As String

        Private dueTimeField As Date

        ''' <summary>
        ''' IsNullable true means a Nothing content is written as an empty element marked xsi:nil
        ''' instead of being left out. Reading such an element sets the property back to Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property content() As String
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property

        Public Property encoding() As Short
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing array is written as a nil phoneNumbers wrapper. Otherwise each entry becomes a
        ''' child named item, so two numbers give a phoneNumbers element holding two item elements.
        ''' Because items are not nullable, a Nothing entry inside the array is skipped rather than
        ''' sent as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
        Public Property phoneNumbers() As String()
            Get
                Return Me.phoneNumbersField
            End Get
            Set
                Me.phoneNumbersField = value
            End Set
        End Property

        ''' <summary>
        ''' Written in the same item-per-entry layout as phoneNumbers. An empty array gives an empty
        ''' wrapper, which reads back as an empty array rather than Nothing, so callers should
        ''' handle both cases.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
        Public Property clientIds() As String()
            Get
                Return Me.clientIdsField
            End Get
            Set
                Me.clientIdsField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain Date, not Nullable, so it is always written. If it was never set it goes out as
        ''' Date.MinValue; unlike MessageObject.time, it has no way to be omitted or sent as nil.
        ''' </summary>
        Public Property dueTime() As Date
            Get
                Return Me.dueTimeField
            End Get
            Set
                Me.dueTimeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The element type of ReportResult.messages: one message record with an id, status and time,
    ''' plus recipient and content. All properties are plain storage with no validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class OutgoingMessage

        Private idField As Long

        Private clientIdField As String

        Private statusField As Short

        Private toField As String

        Private timeField As Date

        Private contentField As String

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable on the wire, so a Nothing clientId is sent as xsi:nil, while the Long id and
        ''' Short status are always present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property clientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property

        Public Property status() As Short
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets let the VB keyword To serve as a property name, and the XML element is
        ''' still named to. With no IsNullable setting, a Nothing value is left out of the XML
        ''' entirely, whereas clientId and content are written as nil.
        ''' </summary>
        Public Property [to]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property

        ''' <summary>
        ''' A non-nullable Date, so if the element is absent on read the property keeps
        ''' Date.MinValue rather than becoming Nothing.
        ''' </summary>
        Public Property time() As Date
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property content() As String
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The element type of StatusReportResult.report. It pairs a numeric id and Short status with a
    ''' client id, all stored without checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class StatusReport

        Private idField As Long

        Private statusField As Short

        Private clientIdField As String

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property status() As Short
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Has no IsNullable setting, so unlike OutgoingMessage.clientId a Nothing value is omitted
        ''' from the XML rather than written as nil.
        ''' </summary>
        Public Property clientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a single phoneNumber alongside the same content and encoding fields as
    ''' MultiAddressMessageObject, plus id, status and chunk numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class MessageObject

        ''' <summary>
        ''' Stored as given; nothing in this class relates chunk to the length of content or to any
        ''' other field.
        ''' </summary>
        Private chunkField As Integer

        Private clientIdField As String

        Private contentField As String

        Private encodingField As Short

        Private idField As Long

        Private phoneNumberField As String

        Private statusField As Short

        ''' <summary>
        ''' Nullable so that an absent time can be told apart from Date.MinValue. See the time
        ''' property for how Nothing is serialized.
        ''' </summary>
        Private timeField As System.Nullable(Of Date)

        Public Property chunk() As Integer
            Get
                Return Me.chunkField
            End Get
            Set
                Me.chunkField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property clientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property content() As String
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property

        Public Property encoding() As Short
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
            End Set
        End Property

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property phoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property

        Public Property status() As Short
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' With a Nullable Date and IsNullable true, Nothing is written as an element marked
        ''' xsi:nil and read back as Nothing. A set value is written as an ordinary date-time
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property time() As System.Nullable(Of Date)
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The element type of ReceiveResult.messages. It carries from and to addresses, Short type,
    ''' status and encoding codes, an optional time and an untyped request payload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class IncomingMessage

        Private contentField As String

        Private encodingField As Short

        Private fromField As String

        Private idField As Long

        ''' <summary>
        ''' Typed as Object, so the runtime type produced on read depends on the xsi:type in the
        ''' incoming XML. Callers must check the type before casting.
        ''' </summary>
        Private requestField As Object

        Private statusField As Short

        Private timeField As System.Nullable(Of Date)

        Private toField As String

        Private typeField As Short

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property content() As String
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property

        Public Property encoding() As Short
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike OutgoingMessage.to, both from and to here are nil-able, so a Nothing address
        ''' survives a round trip as an explicit nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property from() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property

        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property request() As Object
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
            End Set
        End Property

        Public Property status() As Short
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property time() As System.Nullable(Of Date)
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property [to]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property

        ''' <summary>
        ''' Another raw Short code, like status and encoding, whose meaning this class does not
        ''' enforce.
        ''' </summary>
        Public Property type() As Short
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' MustInherit base for every reply body, holding the status code all replies share. The
    ''' XmlInclude list tells XmlSerializer about the five derived types, so XML tagged with
    ''' xsi:type for one of them is read as that subclass. A new subclass missing from this list
    ''' would not be recognized when handled through the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReportResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StatusReportResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReceiveResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BalanceResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SendResult))>  _
    Public MustInherit Class Result

        Private statusField As Short

        Public Property status() As Short
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A reply that adds a list of OutgoingMessage records to the inherited status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class ReportResult
        Inherits Result

        Private messagesField() As OutgoingMessage

        ''' <summary>
        ''' The wrapper and its items share the name messages, so two records appear as a messages
        ''' element containing two messages elements. A Nothing array is written as a nil wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("messages", IsNullable:=false)>  _
        Public Property messages() As OutgoingMessage()
            Get
                Return Me.messagesField
            End Get
            Set
                Me.messagesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class StatusReportResult
        Inherits Result

        Private reportField() As StatusReport

        ''' <summary>
        ''' Each StatusReport is written as a report child of a report wrapper. A nil wrapper reads
        ''' back as Nothing, so test for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("report", IsNullable:=false)>  _
        Public Property report() As StatusReport()
            Get
                Return Me.reportField
            End Get
            Set
                Me.reportField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class ReceiveResult
        Inherits Result

        Private messagesField() As IncomingMessage

        ''' <summary>
        ''' Uses the same nested messages-in-messages layout as ReportResult, but each item is an
        ''' IncomingMessage.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("messages", IsNullable:=false)>  _
        Public Property messages() As IncomingMessage()
            Get
                Return Me.messagesField
            End Get
            Set
                Me.messagesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class BalanceResult
        Inherits Result

        ''' <summary>
        ''' Held as a Long with no unit or range check in this class; the inherited status travels
        ''' alongside it.
        ''' </summary>
        Private balanceField As Long

        Public Property balance() As Long
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.adpdigital.com/services/messaging")>  _
    Public Class SendResult
        Inherits Result

        Private idField() As Long

        ''' <summary>
        ''' Ids come back as an id wrapper with one id child per value, so ids 5 and 6 give an id
        ''' element containing id 5 and id 6. Long is a value type, so every slot holds a number and
        ''' never Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute("id", IsNullable:=false)>  _
        Public Property id() As Long()
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the sendMultiple completion event. Its e argument exposes either the
    ''' SendResult or the failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub sendMultipleCompletedEventHandler(ByVal sender As Object, ByVal e As sendMultipleCompletedEventArgs)

    ''' <summary>
    ''' Wraps the results array of one finished sendMultiple call, together with the exception,
    ''' cancel flag and user state that go to the AsyncCompletedEventArgs base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendMultipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Kept exactly as passed in. Result reads only element zero, so on success the array must
        ''' have at least one element or reading Result throws IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments. The exception and
        ''' cancelled values given here decide whether reading Result later throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SendResult
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Either way
                ' results(0) is only touched for a completed call.
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if element zero is some other type, and passes
                ' Nothing through unchanged as a Nothing SendResult.
                Return CType(Me.results(0),SendResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub getBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As getBalanceCompletedEventArgs)

    ''' <summary>
    ''' Follows the same pattern as sendMultipleCompletedEventArgs, except that element zero is cast
    ''' to BalanceResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As BalanceResult
            Get
                Me.RaiseExceptionIfNecessary
                ' A BalanceResult arrives already deserialized, so its balance and status are read
                ' directly from the returned object.
                Return CType(Me.results(0),BalanceResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub changePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As changePasswordCompletedEventArgs)

    ''' <summary>
    ''' Here the reply is a bare Short rather than a Result subclass, so there is no nested status
    ''' to inspect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class changePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Short
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the reference-type casts in the other classes, this unboxes element zero
                ' to Short. If that element is Nothing, the VB conversion yields 0 instead of
                ' throwing.
                Return CType(Me.results(0),Short)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub getStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getStatusCompletedEventArgs)

    ''' <summary>
    ''' Also returns a bare Short, read the same way as in changePasswordCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Short
            Get
                Me.RaiseExceptionIfNecessary
                ' Converted the same way as changePassword's result, so a Nothing element also
                ' reads as 0.
                Return CType(Me.results(0),Short)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub receiveCompletedEventHandler(ByVal sender As Object, ByVal e As receiveCompletedEventArgs)

    ''' <summary>
    ''' Casts element zero to ReceiveResult. receive2CompletedEventArgs below returns the same type,
    ''' so handlers for both events can share code that walks ReceiveResult.messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class receiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ReceiveResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReceiveResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub receive2CompletedEventHandler(ByVal sender As Object, ByVal e As receive2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class receive2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ReceiveResult
            Get
                ' Checks for an error or cancellation before the cast, exactly as
                ' receiveCompletedEventArgs does.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReceiveResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub sendCompletedEventHandler(ByVal sender As Object, ByVal e As sendCompletedEventArgs)

    ''' <summary>
    ''' Returns the same SendResult type as sendMultipleCompletedEventArgs, so id-array handling can
    ''' be shared between the two events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SendResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SendResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub reportCompletedEventHandler(ByVal sender As Object, ByVal e As reportCompletedEventArgs)

    ''' <summary>
    ''' Delivers a ReportResult whose messages array may be Nothing, empty or filled, so handlers
    ''' should allow for all three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class reportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ReportResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReportResult)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub statusReportCompletedEventHandler(ByVal sender As Object, ByVal e As statusReportCompletedEventArgs)

    ''' <summary>
    ''' Delivers a StatusReportResult holding the report array described above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class statusReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatusReportResult
            Get
                ' Every read of Result repeats the error check and then returns the same stored
                ' object, so reading it twice does not start a new call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),StatusReportResult)
            End Get
        End Property
    End Class

End Namespace
