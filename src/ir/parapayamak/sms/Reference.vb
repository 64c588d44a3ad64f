Option Strict Off
Option Explicit On


Namespace ir.parapayamak.sms
    
    ''' <summary>
    ''' Common head of the replies that report an outcome (ResultInbox, WhoisResult).
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(WhoisResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResultInbox)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResultBase
        
        ''' <summary>
        ''' ResultInbox and WhoisResult inherit ResultCode and ResultMessage, so every reply of
        ''' those types carries both. The XmlInclude attributes let a member declared as ResultBase
        ''' hold either derived class, marked with xsi:type in the XML.
        ''' </summary>
        Private resultCodeField As Integer
        
        ''' <summary>
        ''' Stays Nothing when the reply lacks the element. Likewise, a ResultCode of 0 cannot be
        ''' told apart from a missing code.
        ''' </summary>
        Private resultMessageField As String
        
        '''<remarks/>
        Public Property ResultCode() As Integer
            Get
                ' Values pass through unchanged. Nothing here maps ResultCode to ResultMessage or
                ' checks that the two agree.
                Return Me.resultCodeField
            End Get
            Set
                ' The property name is the XML element name. Renaming it would stop the value
                ' being filled from replies.
                Me.resultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Contact group of the account, as GetNumberGroupData lists them; NumberGroupID is the id the
    ''' SendNumberGroup operations take.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class NumberGroupItem
        
        ''' <summary>
        ''' A Long, so group ids above 2,147,483,647 fit without overflow.
        ''' </summary>
        Private numberGroupIDField As Long
        
        Private numberGroupNameField As String
        
        ''' <summary>
        ''' NumberCount is whatever the service reports. It is not computed from any list of numbers
        ''' here, and it stays 0 if the element is missing.
        ''' </summary>
        Private numberCountField As Integer
        
        '''<remarks/>
        Public Property NumberGroupID() As Long
            Get
                Return Me.numberGroupIDField
            End Get
            Set
                Me.numberGroupIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberGroupName() As String
            Get
                Return Me.numberGroupNameField
            End Get
            Set
                Me.numberGroupNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberCount() As Integer
            Get
                Return Me.numberCountField
            End Get
            Set
                Me.numberCountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One received message. InboxID is the service's id of the message, SenderNumber the mobile
    ''' it came from and SpecialNumber the line it reached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InboxItem
        
        ''' <summary>
        ''' A Long id, left at 0 when the reply omits it.
        ''' </summary>
        Private inboxIDField As Long
        
        ''' <summary>
        ''' SenderNumber and SpecialNumber are strings, so a leading zero or plus sign survives; a
        ''' numeric type would drop it.
        ''' </summary>
        Private senderNumberField As String
        
        Private specialNumberField As String
        
        ''' <summary>
        ''' The body is stored exactly as received. Nothing here decodes or trims it.
        ''' </summary>
        Private messageBodyField As String
        
        ''' <summary>
        ''' A value type, so an absent ReceiveDate leaves Date.MinValue rather than Nothing.
        ''' </summary>
        Private receiveDateField As Date
        
        ''' <summary>
        ''' IsReaded defaults to False, so a missing element reads as an unread message.
        ''' </summary>
        Private isReadedField As Boolean
        
        '''<remarks/>
        Public Property InboxID() As Long
            Get
                Return Me.inboxIDField
            End Get
            Set
                Me.inboxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SenderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SpecialNumber() As String
            Get
                Return Me.specialNumberField
            End Get
            Set
                Me.specialNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MessageBody() As String
            Get
                Return Me.messageBodyField
            End Get
            Set
                Me.messageBodyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceiveDate() As Date
            Get
                Return Me.receiveDateField
            End Get
            Set
                Me.receiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsReaded() As Boolean
            Get
                Return Me.isReadedField
            End Get
            Set
                ' Setting IsReaded changes only this local object. Nothing here reports the change
                ' back to the service.
                Me.isReadedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ProfileInfo
        
        ''' <summary>
        ''' ProfileInfo members are stored as received. No format check is made on Mobile or Email.
        ''' </summary>
        Private userNameField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private mobileField As String
        
        Private emailField As String
        
        Private creditField As Long
        
        '''<remarks/>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Credit() As Long
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResultInbox
        Inherits ResultBase
        
        ''' <summary>
        ''' Read from a wrapper element with one child per InboxItem. A missing wrapper leaves
        ''' Nothing, and an empty one gives a zero-length array, so check for Nothing before
        ''' looping.
        ''' </summary>
        Private inboxItemsField As InboxItem()
        
        '''<remarks/>
        Public Property InboxItems() As InboxItem()
            Get
                ' Returns the stored array itself, so a change a caller makes to its elements is
                ' seen by every later reader of InboxItems.
                Return Me.inboxItemsField
            End Get
            Set
                Me.inboxItemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class WhoisResult
        Inherits ResultBase
        
        ''' <summary>
        ''' WhoisResult keeps the lower-case names number, status and description as element names,
        ''' case included. XML names are case-sensitive, so capitalising a property would break the
        ''' match with the reply.
        ''' </summary>
        Private numberField As String
        
        ''' <summary>
        ''' status is separate from the inherited ResultCode. Both are read from the reply, and
        ''' nothing here relates them.
        ''' </summary>
        Private statusField As Integer
        
        Private descriptionField As String
        
        '''<remarks/>
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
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
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendArrayCompletedEventHandler(ByVal sender As Object, ByVal e As SendArrayCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendArrayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completed call's values by position; slot 0 is the only one read in this
        ''' class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so code outside this assembly can receive these arguments but cannot
        ''' create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and user state that
            ' RaiseExceptionIfNecessary consults later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                ' Throws TargetInvocationException wrapping Error on failure and
                ' InvalidOperationException on cancellation, so the conversion below runs only
                ' after success.
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Long(). CType of a Nothing slot yields Nothing, so a missing
                ' list is distinct from an empty one.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendArrayLikeToLikeCompletedEventHandler(ByVal sender As Object, ByVal e As SendArrayLikeToLikeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendArrayLikeToLikeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The same Long() conversion as in SendArray. Any mapping of array entries to
                ' recipients is up to the caller.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendItemCompletedEventHandler(ByVal sender As Object, ByVal e As SendItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' SendItem returns a single Long, not an array. A Nothing slot converts to 0,
                ' which cannot be told apart from a real 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendArrayScheduleCompletedEventHandler(ByVal sender As Object, ByVal e As SendArrayScheduleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendArrayScheduleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' The scheduled single send also returns one Long from slot 0.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetMessageIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessageIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Message ids come back as a Long array, converted the same way as in SendArray.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' ir.afe.www also declares a GetMessageStatusCompletedEventHandler. The two live in
        ''' different namespaces and are distinct types, so a handler written for one cannot be
        ''' attached where the other is expected.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Statuses arrive as Long values in slot 0 and are not mapped to names here.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendNumberGroupCompletedEventHandler(ByVal sender As Object, ByVal e As SendNumberGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendNumberGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A group send returns one Long, read from slot 0 after the guard.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub SendNumberGroupScheduleCompletedEventHandler(ByVal sender As Object, ByVal e As SendNumberGroupScheduleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendNumberGroupScheduleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Same single Long result as SendNumberGroup, for the scheduled form.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetNumberGroupDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetNumberGroupDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNumberGroupDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As NumberGroupItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to an array of NumberGroupItem. Each NumberGroupID in it is a
                ' Long, so storing one in an Integer can overflow.
                Return CType(Me.results(0),NumberGroupItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub InsertNumberInNumberGroupCompletedEventHandler(ByVal sender As Object, ByVal e As InsertNumberInNumberGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InsertNumberInNumberGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Inserting into a group returns a Long array. Its length is whatever the service
                ' sends and is not checked here.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetInboxMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InboxItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' Received messages arrive as an InboxItem array. A Nothing slot gives Nothing, so
                ' check before looping.
                Return CType(Me.results(0),InboxItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetInboxMessageWithNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxMessageWithNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxMessageWithNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InboxItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' The same InboxItem() conversion as in GetInboxMessage.
                Return CType(Me.results(0),InboxItem())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    '''<remarks/>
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
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Credit as a Long here, while the linepayamak client's
                ' GetCreditCompletedEventArgs reads a Double. Each type is tied to its own
                ' namespace.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetUserInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUserInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ProfileInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' A single ProfileInfo object, or Nothing when slot 0 is empty.
                Return CType(Me.results(0),ProfileInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub GetInboxMessageWithInboxIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxMessageWithInboxIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxMessageWithInboxIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResultInbox
            Get
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if slot 0 holds anything other than a
                ' ResultInbox. The returned object carries the inherited ResultCode and
                ' ResultMessage next to InboxItems, so check both.
                Return CType(Me.results(0),ResultInbox)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub registerNaturalPersonNumberCompletedEventHandler(ByVal sender As Object, ByVal e As registerNaturalPersonNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registerNaturalPersonNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WhoisResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns a WhoisResult, so the caller reads the inherited ResultCode as well as
                ' status and description.
                Return CType(Me.results(0),WhoisResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub registerLegalPersonNumberCompletedEventHandler(ByVal sender As Object, ByVal e As registerLegalPersonNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registerLegalPersonNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WhoisResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Same WhoisResult conversion as in registerNaturalPersonNumber.
                Return CType(Me.results(0),WhoisResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub getNumberInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getNumberInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getNumberInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WhoisResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Number lookups share the WhoisResult shape, so number, status and description
                ' are filled as the reply provides them.
                Return CType(Me.results(0),WhoisResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub otpCompletedEventHandler(ByVal sender As Object, ByVal e As otpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class otpCompletedEventArgs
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
                ' otp returns an Integer. As with every Integer result here, a Nothing slot reads
                ' as 0 under Option Strict Off.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
