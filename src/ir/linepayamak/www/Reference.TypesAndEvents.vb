Option Strict Off
Option Explicit On


Namespace ir.linepayamak.www
    
    ''' <summary>
    ''' One message of a box (inbox, outbox ...), as getMessages lists them. Sender and Body are
    ''' what the callers read; the remaining members come along with every item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MessagesBL
        Inherits BaseBL
        
        ''' <summary>
        ''' Each private field stores the public property with the matching name. XmlSerializer
        ''' reads and writes only the public properties. The Serializable attribute makes binary
        ''' formatters copy these fields directly, so renaming a field changes the binary form but
        ''' not the XML. MsgID is a Long, so ids above 2,147,483,647 still fit.
        ''' </summary>
        Private msgIDField As Long
        
        ''' <summary>
        ''' Deserialization sets only the members whose elements appear in the reply. UserID
        ''' therefore stays 0 when its element is missing, and an absent id cannot be told apart
        ''' from an id of 0.
        ''' </summary>
        Private userIDField As Integer
        
        Private linkIDField As Integer
        
        ''' <summary>
        ''' NumberID, like LinkID above, is an Integer limited to -2,147,483,648..2,147,483,647. A
        ''' larger number in the reply makes deserialization fail rather than wrap around.
        ''' </summary>
        Private numberIDField As Integer
        
        ''' <summary>
        ''' Tariff is a Double, as is Credit below. A decimal amount such as 0.1 is held as the
        ''' nearest binary double, so adding tariffs can show rounding noise: 0.1 + 0.2 gives
        ''' 0.30000000000000004.
        ''' </summary>
        Private tariffField As Double
        
        ''' <summary>
        ''' As a Byte, MsgType holds only 0..255. A number outside that range in the reply stops
        ''' deserialization with an error instead of being truncated.
        ''' </summary>
        Private msgTypeField As Byte
        
        ''' <summary>
        ''' String members stay Nothing, not an empty string, when their element is missing. Code
        ''' that reads Body, Udh, Sender or Receiver must allow for Nothing.
        ''' </summary>
        Private bodyField As String
        
        Private udhField As String
        
        ''' <summary>
        ''' Date is a value type, so a reply without SendDate leaves Date.MinValue (midnight, 1
        ''' January of year 1) here rather than Nothing.
        ''' </summary>
        Private sendDateField As Date
        
        Private senderField As String
        
        Private receiverField As String
        
        Private firstLocationField As Integer
        
        Private currentLocationField As Integer
        
        ''' <summary>
        ''' Parts, RecCount, RecFailed and RecSuccess are independent integers. Nothing in this
        ''' class ties them together, so any relation between the counts depends entirely on what
        ''' the service sends.
        ''' </summary>
        Private partsField As Integer
        
        ''' <summary>
        ''' Boolean members default to False, so an absent IsFlash, IsRead or IsUnicode element
        ''' reads the same as an explicit false.
        ''' </summary>
        Private isFlashField As Boolean
        
        Private isReadField As Boolean
        
        Private isUnicodeField As Boolean
        
        ''' <summary>
        ''' Credit has the same Double type as Tariff. The Credit of ir.parapayamak.sms.ProfileInfo
        ''' is a Long, and no conversion happens between the two unrelated classes.
        ''' </summary>
        Private creditField As Double
        
        ''' <summary>
        ''' Stores the property that must be written [Module], because Module is a reserved word in
        ''' VB.
        ''' </summary>
        Private moduleField As Integer
        
        Private recCountField As Integer
        
        Private recFailedField As Integer
        
        Private recSuccessField As Integer
        
        ''' <summary>
        ''' IsMoneyBack, MoneyBackCount and MoneyBackLevel are stored separately. No rule here keeps
        ''' the counts at 0 when the flag is False.
        ''' </summary>
        Private isMoneyBackField As Boolean
        
        Private userStepedMasterField As Integer
        
        Private userMasterField As Integer
        
        Private moneyBackCountField As Integer
        
        Private moneyBackLevelField As Integer
        
        '''<remarks/>
        Public Property MsgID() As Long
            Get
                ' Each getter and setter only passes its field through. No check, conversion or
                ' change notification happens, so any value the service sends or a caller assigns
                ' is kept exactly as it is.
                Return Me.msgIDField
            End Get
            Set
                ' The property name, not the field name, becomes the XML element name, because no
                ' XmlElement attribute overrides it. Renaming MsgID would stop it matching the
                ' service's element, and it would stay 0.
                Me.msgIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LinkID() As Integer
            Get
                Return Me.linkIDField
            End Get
            Set
                Me.linkIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberID() As Integer
            Get
                Return Me.numberIDField
            End Get
            Set
                Me.numberIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tariff() As Double
            Get
                Return Me.tariffField
            End Get
            Set
                Me.tariffField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MsgType() As Byte
            Get
                ' MsgType widens to Integer implicitly in a caller's arithmetic. Option Strict Off
                ' also lets an Integer be assigned back through the setter without a cast, but a
                ' value such as 300 then throws OverflowException at run time.
                Return Me.msgTypeField
            End Get
            Set
                Me.msgTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                ' The setter stores the text unchanged. It makes no length check and does no
                ' splitting, so Parts and IsUnicode are not updated when Body changes.
                Me.bodyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Udh() As String
            Get
                Return Me.udhField
            End Get
            Set
                Me.udhField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SendDate() As Date
            Get
                Return Me.sendDateField
            End Get
            Set
                ' The assigned Date keeps its Kind. XmlSerializer writes a Local date with an
                ' offset, a Utc date with a Z suffix and an Unspecified one with neither, so the
                ' Kind set here decides the form sent.
                Me.sendDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Receiver() As String
            Get
                Return Me.receiverField
            End Get
            Set
                Me.receiverField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstLocation() As Integer
            Get
                Return Me.firstLocationField
            End Get
            Set
                Me.firstLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CurrentLocation() As Integer
            Get
                Return Me.currentLocationField
            End Get
            Set
                Me.currentLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Parts() As Integer
            Get
                ' Returns only the stored number. It is never derived from the length of Body in
                ' this class.
                Return Me.partsField
            End Get
            Set
                Me.partsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsFlash() As Boolean
            Get
                Return Me.isFlashField
            End Get
            Set
                Me.isFlashField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsRead() As Boolean
            Get
                Return Me.isReadField
            End Get
            Set
                Me.isReadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsUnicode() As Boolean
            Get
                Return Me.isUnicodeField
            End Get
            Set
                Me.isUnicodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Credit() As Double
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Module]() As Integer
            Get
                ' The brackets only escape the keyword in VB source. The XML element name, and the
                ' member name other .NET languages see, are plain Module.
                Return Me.moduleField
            End Get
            Set
                Me.moduleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecCount() As Integer
            Get
                Return Me.recCountField
            End Get
            Set
                Me.recCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecFailed() As Integer
            Get
                Return Me.recFailedField
            End Get
            Set
                Me.recFailedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecSuccess() As Integer
            Get
                Return Me.recSuccessField
            End Get
            Set
                Me.recSuccessField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsMoneyBack() As Boolean
            Get
                Return Me.isMoneyBackField
            End Get
            Set
                Me.isMoneyBackField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserStepedMaster() As Integer
            Get
                Return Me.userStepedMasterField
            End Get
            Set
                Me.userStepedMasterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserMaster() As Integer
            Get
                Return Me.userMasterField
            End Get
            Set
                Me.userMasterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MoneyBackCount() As Integer
            Get
                Return Me.moneyBackCountField
            End Get
            Set
                Me.moneyBackCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MoneyBackLevel() As Integer
            Get
                Return Me.moneyBackLevelField
            End Get
            Set
                Me.moneyBackLevelField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base of MessagesBL. The XmlInclude lets a MessagesBL stand wherever a BaseBL is declared.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(MessagesBL)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BaseBL
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values the completed call produced, by position. Each read-only property below
        ''' reads one slot and converts it to its declared type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can build these arguments, when an
        ''' asynchronous call finishes and its completed event is raised.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, the cancel flag and the caller's state to AsyncCompletedEventArgs,
            ' which exposes them as Error, Cancelled and UserState. Handlers should check Error
            ' and Cancelled before reading Result.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, so the properties read whatever the array holds
            ' at the moment they are called.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Result
                ' therefore never yields a value from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 carries the main result. With Option Strict Off, CType converts the boxed
                ' value at run time: a Nothing slot reads as 0, and a non-numeric object throws
                ' InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property recId() As String()
            Get
                ' The same guard as in Result. Every property of this class checks for failure or
                ' cancellation before it touches the array.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 holds the recId array. These properties depend on fixed positions, so the
                ' slot order must match the order in which the results array is filled. A Nothing
                ' slot returns Nothing, not an empty array.
                Return CType(Me.results(1),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status() As SByte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 is converted to SByte(), so each element lies in -128..127 and negative
                ' codes stay negative.
                Return CType(Me.results(2),SByte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Double, the same type as the credit in MessagesBL. The
                ' GetCreditCompletedEventArgs of ir.parapayamak.sms is a separate type in another
                ' namespace, and its Result is a Long.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSimpleSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Has the same constructor shape as every completed-event argument class in this file: the
        ''' error, cancel flag and user state go to the base class, and the results array stays
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the raw text from slot 0; CType turns a Nothing slot into Nothing. Any
                ' codes embedded in the text are left for the caller to parse.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' As with SendSimpleSMS, the text comes back unparsed. No conversion to a number
                ' or a status happens in this class.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkVoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The voice sending call also reports a plain string. Reading Result after a
                ' cancelled call throws InvalidOperationException rather than returning Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkTextToVoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSendVoiceStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A status lookup that yields text, not a numeric code. The caller must interpret
                ' the string itself.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSendTextToVoiceStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Delivery information arrives as one String. Splitting it into separate fields is
                ' left to the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeliveryBulkSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The same string conversion as in GetDelivery. A cast failure is impossible for
                ' any non-array object, because VB converts it with its ToString form under Option
                ' Strict Off.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to an array of MessagesBL, each element built from its own XML
                ' element. A reply with no list gives Nothing, so check for Nothing before
                ' looping.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' GetInboxCount returns its count as an Integer, while GetInboxCount2 below
                ' returns a String. Neither is converted into the other here.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCount2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The inbox count in String form. Turning it into a number, for example with
                ' Integer.Parse, is left to the caller and fails on non-numeric text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetExpireDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The expiry comes back as a String, not a Date, and no date parsing happens here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AuthenticationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Authentication yields a String array from slot 0. Its length and the meaning of
                ' each entry are set by the service and are not checked here.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllShortNumbersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The same String() conversion as in Authentication. An empty array and Nothing
                ' remain distinct results.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CorrespondSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reply text from slot 0, returned as is after the failure and cancellation check.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPacketCountNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the other classes, Result reads slot 0 only after RaiseExceptionIfNecessary
                ' has confirmed the call neither failed nor was cancelled.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
