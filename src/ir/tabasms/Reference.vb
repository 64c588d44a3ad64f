' Defines the data and callback types for a SOAP-based SMS web service client. The first group
' holds plain record classes whose private fields sit behind public read/write properties;
' XmlSerializer reads and writes them through those properties, and SoapTypeAttribute places them
' in the urn:sms_webservice_wsdl namespace for SOAP-encoded messages. The second group holds
' completion argument classes. Each one stores the raw results array handed to its Friend
' constructor and exposes a typed Result that first checks for an error or cancellation and then
' casts the first element. Delegates pair with several of these classes, so handlers receive the
' typed outcome of a finished asynchronous call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.tabasms
    
    ''' <summary>
    ''' Record for one entry returned when listing numbers in a category, the element type of
    ''' sms_get_number_in_catCompletedEventArgs.Result. All six values are strings, including id and
    ''' date, so nothing here parses or validates them. Any element absent from the response leaves
    ''' its property at Nothing, and callers must convert text themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_number_in_cat
        
        ''' <summary>
        ''' Kept as text here, although array_user_packageid and array_tree carry their id as
        ''' Integer, so ids cannot be moved between those records without conversion.
        ''' </summary>
        Private idField As String
        
        Private fullnameField As String
        
        Private numberField As String
        
        Private dateField As String
        
        Private genderField As String
        
        Private fullname_enField As String
        
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property fullname() As String
            Get
                Return Me.fullnameField
            End Get
            Set
                Me.fullnameField = value
            End Set
        End Property
        
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The name is bracketed because Date is a Visual Basic keyword; the brackets only escape
        ''' it, so the property is still named date for serialization and for callers.
        ''' </summary>
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        Public Property fullname_en() As String
            Get
                Return Me.fullname_enField
            End Get
            Set
                Me.fullname_enField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record for a package entry, returned as an array by
    ''' admin_get_user_packageidCompletedEventArgs. Unlike most records here, four of its six values
    ''' are Integer, so the response must supply whole numbers in Int32 range for id, price, expire
    ''' and free_cash or deserialization fails. An element missing from the response leaves its
    ''' property at 0, which cannot be told apart from a real zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_user_packageid
        
        Private idField As Integer
        
        Private titleField As String
        
        Private serviceField As String
        
        ''' <summary>
        ''' The price is held as a plain Integer with no scale applied here, so any formatting or
        ''' unit handling is left to the caller.
        ''' </summary>
        Private priceField As Integer
        
        ''' <summary>
        ''' expire is numeric here, while return_array_user_info.date_expire is text; this code
        ''' never converts one into the other.
        ''' </summary>
        Private expireField As Integer
        
        Private free_cashField As Integer
        
        Public Property id() As Integer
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
        
        Public Property service() As String
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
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
        
        Public Property expire() As Integer
            Get
                Return Me.expireField
            End Get
            Set
                Me.expireField = value
            End Set
        End Property
        
        Public Property free_cash() As Integer
            Get
                Return Me.free_cashField
            End Get
            Set
                Me.free_cashField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The smallest record, pairing an Integer id with a name. It is the element type of the array
    ''' returned by sms_count_bank_genderCompletedEventArgs.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_tree
        
        Private idField As Integer
        
        Private nameField As String
        
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record for one received message, the element type of sms_receiveCompletedEventArgs.Result.
    ''' Everything except read is text. The class keeps whatever values the service sends and
    ''' interprets none of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_receive
        
        Private idField As String
        
        Private sender_numberField As String
        
        Private receiver_numberField As String
        
        Private dateField As String
        
        ''' <summary>
        ''' catid is a String, as is array_cat_list.id, so the two can be matched as strings without
        ''' conversion.
        ''' </summary>
        Private catidField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' read is numeric and passed through unchanged; a missing element leaves it at 0.
        ''' </summary>
        Private readField As Integer
        
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property sender_number() As String
            Get
                Return Me.sender_numberField
            End Get
            Set
                Me.sender_numberField = value
            End Set
        End Property
        
        Public Property receiver_number() As String
            Get
                Return Me.receiver_numberField
            End Get
            Set
                Me.receiver_numberField = value
            End Set
        End Property
        
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property catid() As String
            Get
                Return Me.catidField
            End Get
            Set
                Me.catidField = value
            End Set
        End Property
        
        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        Public Property read() As Integer
            Get
                Return Me.readField
            End Get
            Set
                Me.readField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record for one sent message, the element type of sms_sentCompletedEventArgs.Result. Compared
    ''' with array_receive, it names the other party as number rather than receiver_number, has no
    ''' catid, and carries an Integer deliver_state in place of read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_sent
        
        Private idField As String
        
        Private sender_numberField As String
        
        Private numberField As String
        
        Private dateField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' Integer state stored as received; this code gives no meaning to particular values, and a
        ''' missing element leaves it at 0.
        ''' </summary>
        Private deliver_stateField As Integer
        
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property sender_number() As String
            Get
                Return Me.sender_numberField
            End Get
            Set
                Me.sender_numberField = value
            End Set
        End Property
        
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        Public Property deliver_state() As Integer
            Get
                Return Me.deliver_stateField
            End Get
            Set
                Me.deliver_stateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Single user record returned, not as an array, by sms_user_infoCompletedEventArgs. All seven
    ''' values, including cash and both dates, are strings, so a caller needing a number must parse
    ''' it. By contrast, sms_creditCompletedEventArgs already yields an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class return_array_user_info
        
        Private idField As String
        
        Private fullnameField As String
        
        Private emailField As String
        
        Private mobileField As String
        
        ''' <summary>
        ''' cash is held exactly as sent; assigning a non-numeric string here raises no error.
        ''' </summary>
        Private cashField As String
        
        Private dateField As String
        
        Private date_expireField As String
        
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property fullname() As String
            Get
                Return Me.fullnameField
            End Get
            Set
                Me.fullnameField = value
            End Set
        End Property
        
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
        
        Public Property cash() As String
            Get
                Return Me.cashField
            End Get
            Set
                Me.cashField = value
            End Set
        End Property
        
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property date_expire() As String
            Get
                Return Me.date_expireField
            End Get
            Set
                Me.date_expireField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a number with a state, both as text. It is the element type for two different results,
    ''' is_number_in_blacklistCompletedEventArgs and admin_allow_number_newCompletedEventArgs, so
    ''' changing its members affects both operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_number_state
        
        Private numberField As String
        
        Private stateField As String
        
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record with number, order and kind, all strings, returned in arrays by
    ''' get_numberCompletedEventArgs. Because order is a String, sorting on it is textual: "10"
    ''' sorts before "9" unless the caller converts it to a number first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_number
        
        Private numberField As String
        
        Private orderField As String
        
        Private kindField As String
        
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property order() As String
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
        
        Public Property kind() As String
            Get
                Return Me.kindField
            End Get
            Set
                Me.kindField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Category list record, the element type of sms_get_cat_listCompletedEventArgs.Result. Its id
    ''' is a String while its number is an Integer, so an id mismatch with array_user_packageid's
    ''' Integer id needs conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9221.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:sms_webservice_wsdl")>  _
    Public Class array_cat_list
        
        Private idField As String
        
        Private titleField As String
        
        Private dateField As String
        
        ''' <summary>
        ''' This is the only member named number that is an Integer; every other record here keeps
        ''' number as a String, so values cannot be copied between them without conversion.
        ''' </summary>
        Private numberField As Integer
        
        Public Property id() As String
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
        
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property number() As Integer
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the number-in-category lookup. The base AsyncCompletedEventArgs keeps
    ''' the error, the cancellation flag and the caller's userState. This class adds only the raw
    ''' result array and a typed view of its first element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_get_number_in_catCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values of the finished call; only index 0 is ever read, and the array is stored as
        ''' given rather than copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can create these arguments. exception
        ''' and cancelled go to the base class, which Result consults before touching results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_number_in_cat()
            Get
                ' Throws before any cast when the call failed or was cancelled. A set Error comes
                ' back wrapped in TargetInvocationException, and a cancelled call raises
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 without copying. If the response carried three entries, this
                ' returns that three-element array, and the same instance comes back on every
                ' read, so edits made by one handler are seen by the next.
                Return CType(Me.results(0),array_number_in_cat())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for listing categories; Result yields array_cat_list records through the
    ''' same error check and cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_get_cat_listCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the caller's array reference; if that array is changed after construction,
            ' Result reflects the change.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_cat_list()
            Get
                ' The results array must hold at least one element; an empty array would make the
                ' index below throw even after this check passes.
                Me.RaiseExceptionIfNecessary
                ' Index 0 must be an array_cat_list array or Nothing; any other type raises
                ' InvalidCastException.
                Return CType(Me.results(0),array_cat_list())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of the send_sms completion; e.Result gives the String array produced
    ''' by that call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub send_smsCompletedEventHandler(ByVal sender As Object, ByVal e As send_smsCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for send_sms. Its Result is an array of strings rather than a single value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class send_smsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' The check runs on every read rather than in the constructor, so a handler can
                ' inspect Error and Cancelled first; only reading Result on a failed call throws.
                Me.RaiseExceptionIfNecessary
                ' The strings are returned exactly as received, with no parsing or trimming.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of the get_number completion, paired with
    ''' get_numberCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub get_numberCompletedEventHandler(ByVal sender As Object, ByVal e As get_numberCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for get_number, whose Result is an array of array_number records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_numberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_number()
            Get
                Me.RaiseExceptionIfNecessary
                ' If index 0 holds Nothing, Result returns Nothing rather than an empty array, so
                ' a For Each over it would throw NullReferenceException.
                Return CType(Me.results(0),array_number())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for a delivery query; Result is an array of Long values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_deliverCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast succeeds only if index 0 already is a Long array or Nothing; an Integer
                ' array there would raise InvalidCastException, because value-type arrays are not
                ' converted element by element.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape and result type as sms_deliverCompletedEventArgs. It is kept as a separate class
    ''' so this operation's completion has its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_deliver_onlineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Shares the Long-array rule above: only a Long array or Nothing at index 0 passes
                ' the cast.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of the blacklist check, paired with
    ''' is_number_in_blacklistCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub is_number_in_blacklistCompletedEventHandler(ByVal sender As Object, ByVal e As is_number_in_blacklistCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for the blacklist check; Result returns array_number_state records, each
    ''' pairing a number with a state string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class is_number_in_blacklistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_number_state()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array as stored; the states inside are text and are not checked
                ' here.
                Return CType(Me.results(0),array_number_state())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of add_user, paired with add_userCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub add_userCompletedEventHandler(ByVal sender As Object, ByVal e As add_userCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for add_user; Result is a single String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class add_userCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to String follows Visual Basic conversion rules rather than a plain
                ' reference cast. Nothing at index 0 yields Nothing, and a boxed number there
                ' comes back as its text form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the user-info query. Unlike the list operations, its Result is a single
    ''' return_array_user_info object, not an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_user_infoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As return_array_user_info
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing at index 0 passes the cast and is returned as Nothing, so callers
                ' should test before reading properties.
                Return CType(Me.results(0),return_array_user_info)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the credit query, the only class here whose Result is a value type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_creditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts to Integer: a boxed 250 at index 0 returns 250, while Nothing yields 0,
                ' so a missing value reads the same as a real zero.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for adding a number; Result is the String at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_add_numberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The same String conversion rules as add_userCompletedEventArgs apply here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the sent-messages list; Result returns array_sent records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_sentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_sent()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty response array and a Nothing result are different outcomes: the first
                ' returns a zero-length array, and the second returns Nothing.
                Return CType(Me.results(0),array_sent())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the received-messages list; Result returns array_receive records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_receiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_receive()
            Get
                Me.RaiseExceptionIfNecessary
                ' Only an array_receive array or Nothing at index 0 passes this cast.
                Return CType(Me.results(0),array_receive())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the operation named sms_receive_change_read; Result is a single String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_receive_change_readCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for sms_count_bulk_gender. Despite the word count in its name, Result is a
    ''' String, not a number, so callers must parse it before doing arithmetic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_count_bulk_genderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for sms_send_bulk_gender; Result is a String, read through the same error
    ''' check and index-0 cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_send_bulk_genderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Although its name resembles the two String-returning classes above, Result here is an
    ''' array_tree array, so handlers written for those classes cannot be reused.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sms_count_bank_genderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_tree()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 must be an array_tree array or Nothing, or InvalidCastException is
                ' raised.
                Return CType(Me.results(0),array_tree())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for user_add_cat; Result is a Long array, like
    ''' sms_deliverCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class user_add_catCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast passes only for a Long array or Nothing at index 0.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of the unixtime-to-jalali conversion, paired with the class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub convert_unixtime_to_jalaliCompletedEventHandler(ByVal sender As Object, ByVal e As convert_unixtime_to_jalaliCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for convert_unixtime_to_jalali. Result hands back index 0 as a String; no
    ''' date arithmetic happens in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class convert_unixtime_to_jalaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of number_query, paired with number_queryCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub number_queryCompletedEventHandler(ByVal sender As Object, ByVal e As number_queryCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for number_query; Result is a single String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class number_queryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of the jalali-to-timestamp conversion, paired with the class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub convert_jalali_to_unixtimestampCompletedEventHandler(ByVal sender As Object, ByVal e As convert_jalali_to_unixtimestampCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for convert_jalali_to_unixtimestamp. Result is a String rather than a Long,
    ''' so the timestamp text must be parsed, for instance with Long.Parse, before any arithmetic.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class convert_jalali_to_unixtimestampCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of admin_allow_number_new, paired with its argument class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub admin_allow_number_newCompletedEventHandler(ByVal sender As Object, ByVal e As admin_allow_number_newCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for admin_allow_number_new. It shares array_number_state with
    ''' is_number_in_blacklistCompletedEventArgs, so both results can be handled by the same code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class admin_allow_number_newCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_number_state()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),array_number_state())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers of admin_get_user_packageid, the last delegate and argument pair in
    ''' this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub admin_get_user_packageidCompletedEventHandler(ByVal sender As Object, ByVal e As admin_get_user_packageidCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for admin_get_user_packageid; Result returns array_user_packageid records,
    ''' whose Integer members default to 0 when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class admin_get_user_packageidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As array_user_packageid()
            Get
                Me.RaiseExceptionIfNecessary
                ' This is the same index-0 cast as every other argument class here; a Nothing
                ' there returns Nothing rather than an empty array.
                Return CType(Me.results(0),array_user_packageid())
            End Get
        End Property
    End Class
    
End Namespace
