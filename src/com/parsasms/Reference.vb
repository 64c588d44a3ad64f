' These types are the data contracts and async completion plumbing for a SOAP client of an SMS web
' service. Plain classes hold received messages, bulk request details with delivery counts, and
' news items, and XmlSerializer fills them through their public properties. Each asynchronous
' operation gets a handler delegate plus an AsyncCompletedEventArgs subclass. When the call
' completes, that subclass stores the raw results array, and its Result property unwraps element 0
' only after the base class has checked for an error or a cancellation. No type here holds shared
' state or calls another; the event args and the Result types are the only links between them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.parsasms
    
    ''' <summary>
    ''' One received SMS, the item type behind GetReceiveMessagesCompletedEventArgs.Result.
    ''' XmlSerializer maps each public read/write property to a child element of the same name in
    ''' the tempuri.org namespace and writes them in declaration order. Renaming a property
    ''' therefore changes which element is read or written. The Serializable attribute also lets
    ''' runtime formatters copy an instance through its private backing fields.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Messages
        
        ''' <summary>
        ''' A Long left at 0 when its element is absent from the response; the String fields below
        ''' stay Nothing in that case.
        ''' </summary>
        Private messageIDField As Long
        
        Private recipientNumberField As String
        
        Private senderNumberField As String
        
        Private bodyField As String
        
        ''' <summary>
        ''' Kept as text, so nothing here parses or checks the date; whatever format the service
        ''' sends passes through unchanged.
        ''' </summary>
        Private receiveDateField As String
        
        ''' <summary>
        ''' Each accessor only reads or writes its backing field, with no validation or trimming, so
        ''' callers see exactly what was deserialized.
        ''' </summary>
        Public Property MessageID() As Long
            Get
                Return Me.messageIDField
            End Get
            Set
                Me.messageIDField = value
            End Set
        End Property
        
        Public Property RecipientNumber() As String
            Get
                Return Me.recipientNumberField
            End Get
            Set
                Me.recipientNumberField = value
            End Set
        End Property
        
        Public Property SenderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        Public Property ReceiveDate() As String
            Get
                Return Me.receiveDateField
            End Get
            Set
                Me.receiveDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of RequestInfo.deliveryReport, pairing a statusId with a statusCount. The
    ''' lowercase property names are the exact element names expected on the wire.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RequestDelivery
        
        ''' <summary>
        ''' Both Long fields default to 0, so an element that is missing cannot be told apart from
        ''' one that holds 0.
        ''' </summary>
        Private statusIdField As Long
        
        Private statusCountField As Long
        
        Public Property statusId() As Long
            Get
                Return Me.statusIdField
            End Get
            Set
                Me.statusIdField = value
            End Set
        End Property
        
        Public Property statusCount() As Long
            Get
                Return Me.statusCountField
            End Get
            Set
                Me.statusCountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The single object returned by GetBulkRequestInfo. It gathers sender, message text, send
    ''' time, SMS total, price, a numeric status with its description, and the per-status delivery
    ''' entries for one request.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RequestInfo
        
        Private idField As Long
        
        Private senderNumberField As String
        
        Private messageField As String
        
        ''' <summary>
        ''' Typed as Date, so XmlSerializer parses it as xs:dateTime. A malformed value makes
        ''' deserialization throw, and an absent element leaves Date's default value.
        ''' </summary>
        Private sendDateField As Date
        
        Private totalSmsField As Integer
        
        ''' <summary>
        ''' A whole number here, while GetCreditCompletedEventArgs.Result is a Double; keep that in
        ''' mind when comparing price with credit.
        ''' </summary>
        Private priceField As Integer
        
        Private statusField As Integer
        
        Private statusDescriptionField As String
        
        ''' <summary>
        ''' Serialized as a wrapper element named deliveryReport that holds one RequestDelivery
        ''' element per entry. It stays Nothing when the wrapper is absent, so check it before
        ''' looping.
        ''' </summary>
        Private deliveryReportField() As RequestDelivery
        
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property senderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property sendDate() As Date
            Get
                Return Me.sendDateField
            End Get
            Set
                Me.sendDateField = value
            End Set
        End Property
        
        Public Property totalSms() As Integer
            Get
                Return Me.totalSmsField
            End Get
            Set
                Me.totalSmsField = value
            End Set
        End Property
        
        Public Property price() As Integer
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property statusDescription() As String
            Get
                Return Me.statusDescriptionField
            End Get
            Set
                Me.statusDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands out the stored array itself, so changing its elements changes this
        ''' object's data.
        ''' </summary>
        Public Property deliveryReport() As RequestDelivery()
            Get
                Return Me.deliveryReportField
            End Get
            Set
                Me.deliveryReportField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item type of GetReceiveMessages2. It carries the same five values as Messages plus
    ''' ReceiveDateOriginal, giving the caller both the service's text date and a typed Date. The
    ''' two classes are unrelated types, so converting between them means copying the fields by
    ''' hand.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReciveMessageViewModel
        
        Private messageIDField As Long
        
        Private recipientNumberField As String
        
        Private senderNumberField As String
        
        Private bodyField As String
        
        ''' <summary>
        ''' Text form of the receive time, stored independently of ReceiveDateOriginal; nothing here
        ''' keeps the two consistent.
        ''' </summary>
        Private receiveDateField As String
        
        ''' <summary>
        ''' Parsed as xs:dateTime on read, unlike ReceiveDate. It holds Date's default value if the
        ''' element is missing.
        ''' </summary>
        Private receiveDateOriginalField As Date
        
        Public Property MessageID() As Long
            Get
                Return Me.messageIDField
            End Get
            Set
                Me.messageIDField = value
            End Set
        End Property
        
        Public Property RecipientNumber() As String
            Get
                Return Me.recipientNumberField
            End Get
            Set
                Me.recipientNumberField = value
            End Set
        End Property
        
        Public Property SenderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        Public Property ReceiveDate() As String
            Get
                Return Me.receiveDateField
            End Get
            Set
                Me.receiveDateField = value
            End Set
        End Property
        
        Public Property ReceiveDateOriginal() As Date
            Get
                Return Me.receiveDateOriginalField
            End Get
            Set
                Me.receiveDateOriginalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' How SendBulkSmsToPostalCode picks its recipients. The member names are assumed from that
    ''' operation's startIndex and count parameters: at random, or in order from startIndex.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendType
        
        ''' <summary>
        ''' XmlSerializer writes an enum as its member name, so the text Random or Sequential is
        ''' what travels. Renaming a member breaks the exchange, while reordering changes only the
        ''' numeric values seen in code.
        ''' </summary>
        Random
        
        Sequential
    End Enum
    
    ''' <summary>
    ''' Result item of GetNewsList. Nothing in the program reads it, and it names no elements;
    ''' these four are assumed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class News
        
        ''' <summary>
        ''' The lowercase property names below are the element names; id defaults to 0 and the
        ''' strings to Nothing when absent.
        ''' </summary>
        Private idField As Long
        
        Private titleField As String
        
        Private bodyField As String
        
        ''' <summary>
        ''' Text like ReceiveDate; no date parsing takes place.
        ''' </summary>
        Private newsDateField As String
        
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        Public Property newsDate() As String
            Get
                Return Me.newsDateField
            End Get
            Set
                Me.newsDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for the SendSMS completion event. Read e.Error or e.Cancelled before e.Result,
    ''' because Result throws in both cases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Every completed-event args class in this file has the same shape. The base class stores the
    ''' exception, the cancel flag and the caller's user state, and this class adds the results
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The operation's return values, boxed as Object. Only index 0 is read, so an empty array
        ''' makes Result throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly can create instances; outside code only receives them
        ''' through the matching event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception and cancelled to the base is what lets RaiseExceptionIfNecessary
            ' refuse Result later.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as given, not copied.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                ' If Error is set this throws a TargetInvocationException wrapping it; otherwise,
                ' if Cancelled is true, it throws InvalidOperationException. A failed or cancelled
                ' call therefore never yields a value.
                Me.RaiseExceptionIfNecessary
                ' For an array type CType is a reference cast: a Nothing element gives Nothing,
                ' and an element of any other type throws InvalidCastException.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same return type and unwrapping as SendSMSCompletedEventArgs.Result; the two classes are
        ''' separate types, and neither handler accepts the other's args.
        ''' </summary>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' An Integer array, read with the same reference cast, so a Nothing element comes back as
        ''' Nothing rather than an empty array.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting an Object to Double goes through Visual Basic's runtime conversion,
                ' not a plain cast. A Nothing element yields 0, and a boxed Integer or a numeric
                ' string is converted instead of failing.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CheckMessageIDsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMessageIDsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckMessageIDsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Long array by reference cast; a missing result is Nothing, so guard before
                ' indexing.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetReceiveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReceiveMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Messages()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Messages array produced by deserialization, not a copy.
                Return CType(Me.results(0),Messages())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetReceiveMessages2CompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessages2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReceiveMessages2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReciveMessageViewModel()
            Get
                Me.RaiseExceptionIfNecessary
                ' Unwraps to ReciveMessageViewModel items, the richer form that also carries the
                ' typed receive date.
                Return CType(Me.results(0),ReciveMessageViewModel())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetCountForPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountForPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCountForPostalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer conversion follows the same runtime rules as GetCredit. For example, a
                ' Nothing element reads as 0, and a boxed Long outside Integer's range throws
                ' OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendBulkSmsToPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSmsToPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkSmsToPostalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A single Long, not an array as the SendSMS results are. A Nothing element
                ' becomes 0 instead of raising an error.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetBulkRequestInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkRequestInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBulkRequestInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RequestInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' A reference cast to one RequestInfo object; Nothing passes through unchanged.
                Return CType(Me.results(0),RequestInfo)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetNewsListCompletedEventHandler(ByVal sender As Object, ByVal e As GetNewsListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNewsListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As News()
            Get
                Me.RaiseExceptionIfNecessary
                ' A News array; each element's properties default as described on News when their
                ' elements are absent.
                Return CType(Me.results(0),News())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CancelCompletedEventHandler(ByVal sender As Object, ByVal e As CancelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer array, read the same way as GetMessageStatus's result.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetPaymentUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentUrlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String conversion of Nothing gives Nothing, and any other boxed value is
                ' converted to its text rather than failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetSMSPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSMSPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSMSPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' An Integer read through Visual Basic conversion, so a missing value becomes 0
                ' rather than throwing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
