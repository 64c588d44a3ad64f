Option Strict Off
Option Explicit On


Namespace ir.rahyabbulk
    
    ''' <summary>
    ''' One message of doSendServiceArray, with the fields doSendService takes one by one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class DataServiceSendIn
        
        ''' <summary>
        ''' Backing store for uNumber. XmlSerializer reads and writes the public property, not this
        ''' field, so renaming the field leaves the XML unchanged while renaming the property
        ''' changes the element name. The class is marked DebuggerStepThrough, so the debugger steps
        ''' over these accessors.
        ''' </summary>
        Private uNumberField As String
        
        ''' <summary>
        ''' Stays Nothing until set. By default XmlSerializer leaves a Nothing string out of the
        ''' output, so an unset cellphone is absent from the request rather than sent as an empty
        ''' element.
        ''' </summary>
        Private uCellphoneField As String
        
        ''' <summary>
        ''' Holds the message text exactly as assigned. Nothing in this class checks its length,
        ''' splits it or changes its encoding.
        ''' </summary>
        Private uMessageField As String
        
        ''' <summary>
        ''' Kept as a plain string with no format check here, so the caller's value is written
        ''' verbatim.
        ''' </summary>
        Private uUDHField As String
        
        ''' <summary>
        ''' A Long defaults to 0. Being a value type it is always serialized, so a request built
        ''' without setting uServiceID still sends 0 for it.
        ''' </summary>
        Private uServiceIDField As Long
        
        ''' <summary>
        ''' Written independently of uServiceIDField. Nothing here keeps the numeric id and this
        ''' string consistent with each other.
        ''' </summary>
        Private uServiceCodeField As String
        
        '''<remarks/>
        Public Property uNumber() As String
            Get
                ' Returns the stored value as is: Nothing if it was never assigned.
                Return Me.uNumberField
            End Get
            Set
                ' Setters in these message classes store the value with no validation or trimming.
                ' Any check on numbers or text must be done by the caller before the object is
                ' serialized.
                Me.uNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uCellphone() As String
            Get
                Return Me.uCellphoneField
            End Get
            Set
                Me.uCellphoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uMessage() As String
            Get
                Return Me.uMessageField
            End Get
            Set
                Me.uMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uUDH() As String
            Get
                Return Me.uUDHField
            End Get
            Set
                Me.uUDHField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uServiceID() As Long
            Get
                Return Me.uServiceIDField
            End Get
            Set
                Me.uServiceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uServiceCode() As String
            Get
                Return Me.uServiceCodeField
            End Get
            Set
                Me.uServiceCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One message of doSendSMSArrayC, with the fields doSendArraySMS takes as parallel arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class DataSendIn
        
        ''' <summary>
        ''' Same role as DataServiceSendIn.uNumber, but declared separately. The two classes share
        ''' no base type, so a change to one is not carried over to the other.
        ''' </summary>
        Private uNumberField As String
        
        Private uCellphoneField As String
        
        Private uMessageField As String
        
        ''' <summary>
        ''' Boolean fields default to False and are always serialized. Leaving uFarsi, uTopic or
        ''' uFlash unset therefore sends false, not an absent element.
        ''' </summary>
        Private uFarsiField As Boolean
        
        ''' <summary>
        ''' Independent of the other two flags; nothing in this class stops all three from being
        ''' True together.
        ''' </summary>
        Private uTopicField As Boolean
        
        Private uFlashField As Boolean
        
        ''' <summary>
        ''' Nothing by default, and then left out of the XML like the other unset strings in this
        ''' class.
        ''' </summary>
        Private uUDHField As String
        
        '''<remarks/>
        Public Property uNumber() As String
            Get
                Return Me.uNumberField
            End Get
            Set
                ' Stores the value without checks, the same as every setter in these data classes.
                Me.uNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uCellphone() As String
            Get
                Return Me.uCellphoneField
            End Get
            Set
                Me.uCellphoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uMessage() As String
            Get
                Return Me.uMessageField
            End Get
            Set
                Me.uMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uFarsi() As Boolean
            Get
                Return Me.uFarsiField
            End Get
            Set
                Me.uFarsiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uTopic() As Boolean
            Get
                Return Me.uTopicField
            End Get
            Set
                Me.uTopicField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uFlash() As Boolean
            Get
                Return Me.uFlashField
            End Get
            Set
                Me.uFlashField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uUDH() As String
            Get
                Return Me.uUDHField
            End Get
            Set
                Me.uUDHField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome for one recipient of an array send. ReturnID is the id doGetDelivery takes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class DataSendOut
        
        ''' <summary>
        ''' Filled in when the service reply is deserialized, so it holds whatever text the reply
        ''' carried for this entry.
        ''' </summary>
        Private cellphoneField As String
        
        ''' <summary>
        ''' Defaults to 0 when the reply has no such element, so this class cannot tell a zero id
        ''' from a missing one.
        ''' </summary>
        Private returnIDField As Long
        
        ''' <summary>
        ''' Kept as a raw Integer; this class gives its values no meaning and does no range check.
        ''' </summary>
        Private statusField As Integer
        
        '''<remarks/>
        Public Property Cellphone() As String
            Get
                ' Returns Nothing if the reply entry had no cellphone element.
                Return Me.cellphoneField
            End Get
            Set
                Me.cellphoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReturnID() As Long
            Get
                Return Me.returnIDField
            End Get
            Set
                Me.returnIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One received message of doReceiveSMSArray, with the elements of an sms item in the
    ''' smsBatch text doReceiveSMS returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://srv-pardis.sms1000.ir/")>  _
    Public Class MessageReceive
        
        ''' <summary>
        ''' Long row id; 0 if the element was missing from the reply.
        ''' </summary>
        Private rowIDField As Long
        
        Private origAddrField As String
        
        Private destAddrField As String
        
        ''' <summary>
        ''' Stored as text rather than as a date. No parsing or time-zone handling happens here, so
        ''' any conversion is left to the caller.
        ''' </summary>
        Private timeField As String
        
        ''' <summary>
        ''' Message body as received; it is not decoded or trimmed here.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property rowID() As Long
            Get
                ' Returns the deserialized value unchanged.
                Return Me.rowIDField
            End Get
            Set
                Me.rowIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property origAddr() As String
            Get
                Return Me.origAddrField
            End Get
            Set
                Me.origAddrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property destAddr() As String
            Get
                Return Me.destAddrField
            End Get
            Set
                Me.destAddrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property time() As String
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values decoded from the SOAP reply, in order. Element 0 is the web method's return
        ''' value, and it is the only element Result reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can build these arguments. It passes the
        ''' decoded results together with any error, the cancel flag and the caller's state object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and user state and exposes them as
            ' Error, Cancelled and UserState, which RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as passed, with no null or length check. Those cases only
            ' surface when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Runs before results is indexed. On a failed call the reader gets a
                ' TargetInvocationException wrapping Error, and on a cancelled call an
                ' InvalidOperationException, instead of an index or cast error.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String gives Nothing for a Nothing element and throws
                ' InvalidCastException if element 0 holds another type. A Nothing results array
                ' throws NullReferenceException, and an empty one throws IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doGetInfoCompletedEventHandler(ByVal sender As Object, ByVal e As doGetInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doGetInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as every completed-arguments class here: the reply values in order, with
        ''' only element 0 used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Arguments arrive in the order results, exception, cancelled, userState. The last three
        ''' go straight to the base constructor on the next line.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept only for Result; nothing else in the class reads it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that must not throw should test Error and Cancelled first, because
                ' this call throws whenever Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' Returns the doGetInfo reply string unconverted and unparsed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As doSendSMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the doSendSMS return value as an Object until Result casts it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception and cancel flag come from the completed call and are not inspected here;
        ''' the base class handles them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given and is never changed by this class.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This check runs on every read, so reading Result twice after a failure throws
                ' twice, and the stored results are never touched in that case.
                Me.RaiseExceptionIfNecessary
                ' Yields the doSendSMS reply as one string; any structure inside it is left for
                ' the caller to interpret.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendServiceCompletedEventHandler(ByVal sender As Object, ByVal e As doSendServiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the doSendService reply values; element 0 is the string that Result returns.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only after the call completes, so results is already filled or the exception is
        ''' set.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the cast when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives Nothing rather than an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendServiceArrayCompletedEventHandler(ByVal sender As Object, ByVal e As doSendServiceArrayCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendServiceArrayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' For this call, element 0 holds an array of DataSendOut, one per entry in the reply,
        ''' rather than a string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as the other classes here; only the type that Result casts to
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSendOut()
            Get
                ' The error check comes first, so a failed array send never reaches the cast
                ' below.
                Me.RaiseExceptionIfNecessary
                ' Casts to the DataSendOut array type. A Nothing element gives Nothing, not an
                ' empty array, so callers that loop over Result should test for Nothing first.
                Return CType(Me.results(0),DataSendOut())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendArraySMSCompletedEventHandler(ByVal sender As Object, ByVal e As doSendArraySMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendArraySMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a single String for doSendArraySMS, even though the request takes arrays.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the decoded values; error and cancel state go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled; otherwise it falls through to the
                ' cast.
                Me.RaiseExceptionIfNecessary
                ' Unlike doSendSMSArrayC and doSendServiceArray, this call returns one String and
                ' not a DataSendOut array, so no per-item objects come from it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doSendSMSArrayCCompletedEventHandler(ByVal sender As Object, ByVal e As doSendSMSArrayCCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendSMSArrayCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the DataSendOut array from the doSendSMSArrayC reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same parameter order as the other constructors: results, exception, cancelled,
        ''' userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSendOut()
            Get
                ' The check comes before the cast, so a failed call gives the base class's
                ' exception rather than an InvalidCastException.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to DataSendOut(). Each item carries Cellphone, ReturnID and
                ' Status as deserialized.
                Return CType(Me.results(0),DataSendOut())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doCheckClientIDCompletedEventHandler(ByVal sender As Object, ByVal e As doCheckClientIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doCheckClientIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the doCheckClientID reply; element 0 is a string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can call this constructor, because it is Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before results is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply text as is; interpreting it is left to the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doGetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As doGetDeliveryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doGetDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is the doGetDelivery reply string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The results array is kept as given for Result to read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed delivery query surfaces here, as a TargetInvocationException with the
                ' original error inside.
                Me.RaiseExceptionIfNecessary
                ' Returns the delivery reply as one string; nothing here splits it per message.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doGetDelivery3CompletedEventHandler(ByVal sender As Object, ByVal e As doGetDelivery3CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doGetDelivery3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-string layout as doGetDelivery; element 0 holds the reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The error and cancel flag go to the base class; results is stored for later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same order as the other classes: the error check first, then the index.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when element 0 is Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doGetDeliveryOlderCompletedEventHandler(ByVal sender As Object, ByVal e As doGetDeliveryOlderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doGetDeliveryOlderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the doGetDeliveryOlder reply as an Object until it is cast.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the arguments once the call has ended, with either results or an exception.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String with no parsing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doGetDeliveryOlder2CompletedEventHandler(ByVal sender As Object, ByVal e As doGetDeliveryOlder2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doGetDeliveryOlder2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the doGetDeliveryOlder2 reply; element 0 is a string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Results, exception, cancelled and userState are passed in that fixed order.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The error check runs on every read of Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply string unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As doReceiveSMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is the doReceiveSMS reply as one string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the decoded values; the base class keeps the error and cancel state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before results is indexed when the call failed.
                Me.RaiseExceptionIfNecessary
                ' Returns one String. Nothing in this class parses it into MessageReceive objects;
                ' only doReceiveSMSArray yields those.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doReceiveSMSArrayCompletedEventHandler(ByVal sender As Object, ByVal e As doReceiveSMSArrayCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSArrayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' For this call, element 0 holds a MessageReceive array rather than a string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as the others; only Result's target type differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MessageReceive()
            Get
                ' The check comes first, so a failed receive never reaches the array cast.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives Nothing, so callers should test the result before
                ' looping over it.
                Return CType(Me.results(0),MessageReceive())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub doReceiveSMSByFlagCompletedEventHandler(ByVal sender As Object, ByVal e As doReceiveSMSByFlagCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSByFlagCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the doReceiveSMSByFlag reply; element 0 is a string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results as passed, with no check on null or length.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply text unparsed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub getInfoXMLCompletedEventHandler(ByVal sender As Object, ByVal e As getInfoXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getInfoXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is the getInfoXML reply string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the decoded values; the base constructor keeps the error, cancel flag and user
        ''' state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The error check runs before the index, as in every completed-arguments class in
                ' this file.
                Me.RaiseExceptionIfNecessary
                ' The reply comes back as a plain String. Nothing here loads or validates it as
                ' XML; any XML parsing is left to the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
