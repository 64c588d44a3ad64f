Option Strict Off
Option Explicit On


Namespace ir.tsms.www
    
    ''' <summary>
    ''' Delivery state of one phone in a voice send (GetDeliverySound).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://sms.tsms.ir/")>  _
    Public Class object1
        
        ''' <summary>
        ''' Backing store for id. A new object1 holds 0 here until the serializer or a caller sets
        ''' it, so a 0 cannot be told apart from a missing value.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Backing store for phone. It stays Nothing when nothing assigns it, so string members
        ''' must not be called on it unchecked.
        ''' </summary>
        Private phoneField As String
        
        ''' <summary>
        ''' Status is kept as the raw integer. Nothing in this class maps it to named states or
        ''' checks its range.
        ''' </summary>
        Private statusField As Integer
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                ' The getter and setter do no validation or conversion, so the XML serializer
                ' reads and writes the value exactly as the response carried it.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phone() As String
            Get
                ' The number is kept as a String rather than an integer, so leading zeros or a
                ' plus sign survive the round trip unchanged.
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As Integer
            Get
                ' Any integer is accepted, negative values included. Callers that switch on status
                ' need their own default branch for codes they do not know.
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Delivery state of one mobile in a group send (GetDeliverySmsGroup).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://sms.tsms.ir/")>  _
    Public Class object2
        
        ''' <summary>
        ''' object2 has the same id and status shape as object1, but names its number member mobile.
        ''' The property names differ, so an instance of one cannot be serialized or cast as the
        ''' other.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Stays Nothing until assigned, exactly like phone in object1.
        ''' </summary>
        Private mobileField As String
        
        ''' <summary>
        ''' Raw status integer with no translation. The same caution as in object1 applies to
        ''' unknown codes.
        ''' </summary>
        Private statusField As Integer
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mobile() As String
            Get
                ' Returned as the stored string reference with no trimming or normalising, so two
                ' spellings of one number compare as different strings.
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One received message (GetSmsReceived, GetSmsReceivedId): sms_number is the sender, msg the
    ''' text and date the time the service stamped on it, as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://sms.tsms.ir/")>  _
    Public Class object3
        
        ''' <summary>
        ''' The integer id of the received message, defaulting to 0 when unset.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Stored as text, so a number's formatting is preserved exactly as received.
        ''' </summary>
        Private sms_numberField As String
        
        ''' <summary>
        ''' Message text with no length limit, trimming or encoding step applied in this class.
        ''' </summary>
        Private msgField As String
        
        ''' <summary>
        ''' The timestamp is held as a String and never parsed into a Date here. Callers must parse
        ''' it themselves and decide what to do when the text does not parse.
        ''' </summary>
        Private dateField As String
        
        '''<remarks/>
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sms_number() As String
            Get
                Return Me.sms_numberField
            End Get
            Set
                Me.sms_numberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [date]() As String
            Get
                ' The member is written [date] because Date is a Visual Basic keyword. The
                ' brackets let it keep the plain name date, which is the name the serializer sees.
                Return Me.dateField
            End Get
            Set
                ' Any string, including Nothing, is stored as is, so later parsing code must cope
                ' with an empty or missing date.
                Me.dateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Account details returned by UserInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://sms.tsms.ir/")>  _
    Public Class objectInfo
        
        ''' <summary>
        ''' Backing store for username, Nothing until set.
        ''' </summary>
        Private usernameField As String
        
        ''' <summary>
        ''' Credit is held as a String, not a number. Any arithmetic needs a parse step by the
        ''' caller, and a non-numeric value passes through this class untouched.
        ''' </summary>
        Private creditField As String
        
        '''<remarks/>
        Public Property username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property credit() As String
            Get
                ' Returned as text, so comparing credits as strings orders them by characters: for
                ' example "9" sorts after "10".
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As sendSmsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the decoded return values of the call. Result reads only element 0, and the array
        ''' reference is stored as given, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly can create these arguments.
        ''' exception, cancelled and userState go to AsyncCompletedEventArgs, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' In Visual Basic the base constructor call must be the first statement of the
            ' constructor.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' an error was recorded, or an InvalidOperationException when Cancelled is True.
                ' Handlers should therefore check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' CType from Object: a Nothing element yields Nothing, and an element of another
                ' type throws InvalidCastException. If results is Nothing or empty, the indexing
                ' fails before the cast.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSmsExtCompletedEventHandler(ByVal sender As Object, ByVal e As sendSmsExtCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSmsExtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as sendSmsCompletedEventArgs. Result is the only reader of this array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed through untouched, so a handler can match this completion to the
        ''' call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Worked example: if Error holds an exception E, reading Result throws a
                ' TargetInvocationException whose InnerException is E, and results is never
                ' touched.
                Me.RaiseExceptionIfNecessary
                ' The Integer() array comes back by reference. If one handler changes an element,
                ' other handlers reading Result from the same arguments see the change.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSmsGroupCompletedEventHandler(ByVal sender As Object, ByVal e As sendSmsGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSmsGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled once by the constructor and never replaced, so Result reflects the values given
        ''' at construction.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Example: with Cancelled True and Error Nothing, reading Result throws
                ' InvalidOperationException, even if results holds data.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is used. Any further elements in results are ignored.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetDeliverySmsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliverySmsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliverySmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the decoded values, of which Result uses element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Result never returns partial data from a failed or cancelled call, because this
                ' check runs before the array is indexed.
                Me.RaiseExceptionIfNecessary
                ' The cast expects an Integer() array. Handlers must allow for Nothing or an empty
                ' array before indexing into the result.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub WsdlCheckSendCompletedEventHandler(ByVal sender As Object, ByVal e As WsdlCheckSendCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WsdlCheckSendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the results handed to the constructor, unchanged.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' The check happens on every read, so reading Result twice after a failure throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                ' A successful read returns the same array instance each time, not a fresh copy.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSoundOfTextCompletedEventHandler(ByVal sender As Object, ByVal e As sendSoundOfTextCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSoundOfTextCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for this call, read only through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' This runs before any cast, so errors surface as TargetInvocationException rather
                ' than as a cast failure.
                Me.RaiseExceptionIfNecessary
                ' An Integer() is expected in element 0. An empty array means the response held no
                ' values, and indexing it throws IndexOutOfRangeException.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSoundCompletedEventHandler(ByVal sender As Object, ByVal e As sendSoundCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSoundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The same single-slot use of results as the other argument classes in this namespace.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Cancellation is reported by throwing, not by returning Nothing, so a handler
                ' cannot tell cancellation apart by the result alone.
                Me.RaiseExceptionIfNecessary
                ' Returns whatever array sits in element 0, with no copy or validation.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub uploadCompletedEventHandler(ByVal sender As Object, ByVal e As uploadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class uploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored by reference from the constructor argument.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Read Error and Cancelled first if a handler must continue without an exception.
                Me.RaiseExceptionIfNecessary
                ' The element type must be exactly Integer(); an array of another element type
                ' stored there throws InvalidCastException.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetDeliverySoundCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliverySoundCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliverySoundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to hold an object1 array here rather than integers.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As object1()
            Get
                ' The same guard applies, so a failed call never yields an object1 array.
                Me.RaiseExceptionIfNecessary
                ' object1() and object2() are unrelated array types, so an object2 array in
                ' element 0 would throw InvalidCastException. Each object1 in the array comes back
                ' by reference.
                Return CType(Me.results(0),object1())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetDeliverySmsGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliverySmsGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliverySmsGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to hold an object2 array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As object2()
            Get
                ' The guard must pass before the object2 array is returned.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element casts to Nothing, so handlers should test the array before
                ' looping over mobile entries.
                Return CType(Me.results(0),object2())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSmsReceivedCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsReceivedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSmsReceivedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds an object3 array of received messages.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As object3()
            Get
                ' Errors surface here as exceptions, before any message is returned.
                Me.RaiseExceptionIfNecessary
                ' An empty object3 array is a valid result and simply means no items. A Nothing
                ' element casts to Nothing.
                Return CType(Me.results(0),object3())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSmsReceivedIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsReceivedIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSmsReceivedIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same object3 shape as GetSmsReceivedCompletedEventArgs. The two delegate types
        ''' are distinct, though, so a handler for one cannot be attached where the other is
        ''' required.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As object3()
            Get
                ' Same guard: an error or cancellation throws before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returned by reference. Edits to an object3 item are visible to every other
                ' reader of this result.
                Return CType(Me.results(0),object3())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub sendSoundOfPatternCompletedEventHandler(ByVal sender As Object, ByVal e As sendSoundOfPatternCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendSoundOfPatternCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to hold an Integer() array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' The exception type tells the cases apart: TargetInvocationException for an
                ' error, InvalidOperationException for a cancelled call.
                Me.RaiseExceptionIfNecessary
                ' The Integer() array is returned as stored, with no length check.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UserInfoCompletedEventHandler(ByVal sender As Object, ByVal e As UserInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to hold an objectInfo array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As objectInfo()
            Get
                ' Once this check passes, the call neither failed nor was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The result is an array of objectInfo rather than a single object. Callers must
                ' check for Nothing and for zero length before reading username or credit from
                ' index 0.
                Return CType(Me.results(0),objectInfo())
            End Get
        End Property
    End Class
    
End Namespace
