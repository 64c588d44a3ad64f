' Provides a blocking and an event-based client for a remote SOAP RPC service. Each remote
' operation gets three public members: a blocking function that passes its arguments to
' SoapHttpClientProtocol.Invoke and casts the first result, and two asynchronous overloads that
' call InvokeAsync. When an asynchronous call finishes, a private callback turns the outcome into
' the matching Completed event. The constructor reads the endpoint from application settings. A
' private flag records whether UseDefaultCredentials was chosen by the caller, so the shadowed Url
' setter can switch off the default credentials that the constructor turned on for a local
' endpoint once the URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.tabasms
    
    ''' <summary>
    ''' SoapInclude makes each listed array element type known to the SOAP-encoded serializer up
    ''' front, so it can read those elements inside the arrays the operations return. The binding
    ''' attribute gives every SoapRpcMethod below the same named binding and namespace.
    ''' DebuggerStepThrough makes the debugger step over this class's members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SmsPanelWebserviceBinding", [Namespace]:="urn:sms_webservice_wsdl"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_user_packageid)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_tree)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_receive)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_sent)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_number_state)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_number)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_cat_list)),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(array_number_in_cat))>  _
    Public Class SmsPanelWebservice
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate passed to InvokeAsync for sms_get_number_in_cat. It stays Nothing
        ''' until the first asynchronous call, which stores it, and every later call reuses that
        ''' delegate. The other OperationCompleted fields below follow the same rule for their own
        ''' operation.
        ''' </summary>
        Private sms_get_number_in_catOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_get_cat_list, created on the first asynchronous call.
        ''' </summary>
        Private sms_get_cat_listOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for send_sms, created by the first send_smsAsync call.
        ''' </summary>
        Private send_smsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for get_number, created on demand.
        ''' </summary>
        Private get_numberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_deliver, created on demand.
        ''' </summary>
        Private sms_deliverOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_deliver_online, kept apart from sms_deliver's so each
        ''' completion raises its own event.
        ''' </summary>
        Private sms_deliver_onlineOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for is_number_in_blacklist, created on demand.
        ''' </summary>
        Private is_number_in_blacklistOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for add_user, created on demand.
        ''' </summary>
        Private add_userOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_user_info, created on demand.
        ''' </summary>
        Private sms_user_infoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_credit, created on demand.
        ''' </summary>
        Private sms_creditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_add_number, created on demand.
        ''' </summary>
        Private sms_add_numberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_sent, created on demand.
        ''' </summary>
        Private sms_sentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_receive, created on demand.
        ''' </summary>
        Private sms_receiveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_receive_change_read, created on demand.
        ''' </summary>
        Private sms_receive_change_readOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_count_bulk_gender, created on demand.
        ''' </summary>
        Private sms_count_bulk_genderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_send_bulk_gender, created on demand.
        ''' </summary>
        Private sms_send_bulk_genderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for sms_count_bank_gender, created on demand.
        ''' </summary>
        Private sms_count_bank_genderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for user_add_cat, created on demand.
        ''' </summary>
        Private user_add_catOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for convert_unixtime_to_jalali, created on demand.
        ''' </summary>
        Private convert_unixtime_to_jalaliOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for number_query, created on demand.
        ''' </summary>
        Private number_queryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for convert_jalali_to_unixtimestamp, created on demand.
        ''' </summary>
        Private convert_jalali_to_unixtimestampOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for admin_allow_number_new, created on demand.
        ''' </summary>
        Private admin_allow_number_newOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback delegate for admin_get_user_packageid, created on demand.
        ''' </summary>
        Private admin_get_user_packageidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials holds the value the constructor chose for a local
        ''' endpoint. It is true once a caller sets the property, and also true from the start for a
        ''' non-local endpoint. The Url setter resets credentials only while this is false.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from settings, then turns on default credentials only when that
        ''' endpoint counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. MyBase.Url is still Nothing at
            ' this point, so the setter's first check is False and it simply stores the settings
            ' value.
            Me.Url = My.MySettings.Default.SMS_SERVICE_ir_tabasms_SmsPanelWebservice
            ' This parses the stored URL, so a settings value that is not an absolute URI throws
            ' here. Example: a settings URL whose host is localhost on port 8080 takes the first
            ' branch. The same host on port 80 takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, whose setter also sets the explicit
                ' flag to True.
                Me.UseDefaultCredentials = true
                ' This line must follow the assignment above, which has just set the flag to True.
                ' Putting it back to False marks the credentials as the constructor's own choice,
                ' so the Url setter may later turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credentials are left at the base default. Setting
                ' the flag means no later Url change will alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so every assignment made through this class, including the
        ''' constructor's, runs the credential check. Shadows is not an override, so code that holds
        ''' the object typed as the base class reaches MyBase.Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing to the base value.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the credentials were
                ' not set by a caller, and the new URL is not local. Example: the constructor
                ' loaded localhost on port 8080, so credentials are True and the flag is False.
                ' Setting Url to another host then clears the credentials. Had a caller set
                ' UseDefaultCredentials first, the flag would be True and the credentials would
                ' stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. The
                    ' shadowed setter would set the flag to True, which would block later resets.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored after the check because the check has to read the old URL from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wraps the base property so that every caller assignment is recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value without any change.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is applied to the base first.
                MyBase.UseDefaultCredentials = value
                ' Marking the choice as explicit stops the Url setter from overriding it later,
                ' whatever value was set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by Onsms_get_number_in_catOperationCompleted after a call started by
        ''' sms_get_number_in_catAsync finishes, whether it succeeded, failed or was cancelled. The
        ''' base class posts that callback to the synchronization context captured when the call
        ''' started.
        ''' </summary>
        Public Event sms_get_number_in_catCompleted As sms_get_number_in_catCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_get_cat_listAsync finishes.
        ''' </summary>
        Public Event sms_get_cat_listCompleted As sms_get_cat_listCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by send_smsAsync finishes.
        ''' </summary>
        Public Event send_smsCompleted As send_smsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by get_numberAsync finishes.
        ''' </summary>
        Public Event get_numberCompleted As get_numberCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_deliverAsync finishes.
        ''' </summary>
        Public Event sms_deliverCompleted As sms_deliverCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_deliver_onlineAsync finishes.
        ''' </summary>
        Public Event sms_deliver_onlineCompleted As sms_deliver_onlineCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by is_number_in_blacklistAsync finishes.
        ''' </summary>
        Public Event is_number_in_blacklistCompleted As is_number_in_blacklistCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by add_userAsync finishes.
        ''' </summary>
        Public Event add_userCompleted As add_userCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_user_infoAsync finishes.
        ''' </summary>
        Public Event sms_user_infoCompleted As sms_user_infoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_creditAsync finishes.
        ''' </summary>
        Public Event sms_creditCompleted As sms_creditCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_add_numberAsync finishes.
        ''' </summary>
        Public Event sms_add_numberCompleted As sms_add_numberCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_sentAsync finishes.
        ''' </summary>
        Public Event sms_sentCompleted As sms_sentCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_receiveAsync finishes.
        ''' </summary>
        Public Event sms_receiveCompleted As sms_receiveCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_receive_change_readAsync finishes.
        ''' </summary>
        Public Event sms_receive_change_readCompleted As sms_receive_change_readCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_count_bulk_genderAsync finishes.
        ''' </summary>
        Public Event sms_count_bulk_genderCompleted As sms_count_bulk_genderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_send_bulk_genderAsync finishes.
        ''' </summary>
        Public Event sms_send_bulk_genderCompleted As sms_send_bulk_genderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by sms_count_bank_genderAsync finishes.
        ''' </summary>
        Public Event sms_count_bank_genderCompleted As sms_count_bank_genderCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by user_add_catAsync finishes.
        ''' </summary>
        Public Event user_add_catCompleted As user_add_catCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by convert_unixtime_to_jalaliAsync finishes.
        ''' </summary>
        Public Event convert_unixtime_to_jalaliCompleted As convert_unixtime_to_jalaliCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by number_queryAsync finishes.
        ''' </summary>
        Public Event number_queryCompleted As number_queryCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by convert_jalali_to_unixtimestampAsync finishes.
        ''' </summary>
        Public Event convert_jalali_to_unixtimestampCompleted As convert_jalali_to_unixtimestampCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by admin_allow_number_newAsync finishes.
        ''' </summary>
        Public Event admin_allow_number_newCompleted As admin_allow_number_newCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a call started by admin_get_user_packageidAsync finishes.
        ''' </summary>
        Public Event admin_get_user_packageidCompleted As admin_get_user_packageidCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call to sms_get_number_in_cat. start and perpage are passed through unchanged
        ''' for the server to page with, and order goes as a plain string. The declared return type
        ''' tells the serializer to read the return element, named return, as an array of
        ''' array_number_in_cat.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_get_number_in_cat", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_get_number_in_cat(ByVal username As String, ByVal password As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_number_in_cat()
            ' Invoke builds the message from the parameters of the method whose name is passed
            ' here and matches values to them by position, so the array must follow the
            ' signature's order. A SOAP fault reaches the caller as a SoapException and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("sms_get_number_in_cat", New Object() {username, password, catid, start, perpage, order})
            ' Element 0 holds the deserialized return value. CType only converts the Object
            ' reference to the declared array type and does no copying or validation.
            Return CType(results(0),array_number_in_cat())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState, so the Completed event reports
        ''' a UserState of Nothing for calls started this way.
        ''' </summary>
        Public Overloads Sub sms_get_number_in_catAsync(ByVal username As String, ByVal password As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String)
            ' Passes the arguments on in the same order.
            Me.sms_get_number_in_catAsync(username, password, catid, start, perpage, order, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The result arrives later through
        ''' sms_get_number_in_catCompleted, with userState handed back unchanged so a caller can
        ''' match each response to its request.
        ''' </summary>
        Public Overloads Sub sms_get_number_in_catAsync(ByVal username As String, ByVal password As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String, ByVal userState As Object)
            ' The callback is created only once per instance.
            If (Me.sms_get_number_in_catOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler to this instance, so completions always come
                ' back to the proxy that started the call.
                Me.sms_get_number_in_catOperationCompleted = AddressOf Me.Onsms_get_number_in_catOperationCompleted
            End If
            ' The argument array matches the blocking version's. The base class later calls the
            ' callback with an InvokeCompletedEventArgs that carries the results, the error, the
            ' cancellation flag and the user state.
            Me.InvokeAsync("sms_get_number_in_cat", New Object() {username, password, catid, start, perpage, order}, Me.sms_get_number_in_catOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback called by the base class. It turns the generic completion arguments
        ''' into the operation's own event arguments.
        ''' </summary>
        Private Sub Onsms_get_number_in_catOperationCompleted(ByVal arg As Object)
            ' Tests VB's implicit backing field for the event. When there are no subscribers, the
            ' completion, including any result or error, is dropped unseen.
            If (Not (Me.sms_get_number_in_catCompletedEvent) Is Nothing) Then
                ' Casting the Object argument gives access to Results, Error, Cancelled and
                ' UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel beside Results, so a failed call reaches handlers as
                ' a value in the event arguments instead of an exception thrown here.
                RaiseEvent sms_get_number_in_catCompleted(Me, New sms_get_number_in_catCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the credential pair and reads the reply as an array of array_cat_list, one of
        ''' the types listed in the class's SoapInclude set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_get_cat_list", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_get_cat_list(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_cat_list()
            ' The two arguments go in signature order: username, then password.
            Dim results() As Object = Me.Invoke("sms_get_cat_list", New Object() {username, password})
            Return CType(results(0),array_cat_list())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_get_cat_listAsync(ByVal username As String, ByVal password As String)
            Me.sms_get_cat_listAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking version. The outcome is reported through sms_get_cat_listCompleted.
        ''' </summary>
        Public Overloads Sub sms_get_cat_listAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Later calls reuse the stored callback delegate.
            If (Me.sms_get_cat_listOperationCompleted Is Nothing) Then
                Me.sms_get_cat_listOperationCompleted = AddressOf Me.Onsms_get_cat_listOperationCompleted
            End If
            ' userState goes to the base class unchanged and comes back on the event.
            Me.InvokeAsync("sms_get_cat_list", New Object() {username, password}, Me.sms_get_cat_listOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the sms_get_cat_list request finishes and passes the outcome to any
        ''' subscribers of sms_get_cat_listCompleted.
        ''' </summary>
        Private Sub Onsms_get_cat_listOperationCompleted(ByVal arg As Object)
            ' Without subscribers the outcome is discarded.
            If (Not (Me.sms_get_cat_listCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_get_cat_listCompleted(Me, New sms_get_cat_listCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends messages in one request. sender_number, receiver_number, note, date,
        ''' request_uniqueid and flash are string arrays, while onlysend is a single string. The
        ''' client never compares the array lengths, so arrays of different lengths go to the server
        ''' as they are. The reply is read as a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#send_sms", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function send_sms(ByVal username As String, ByVal password As String, ByVal sender_number() As String, ByVal receiver_number() As String, ByVal note() As String, ByVal [date]() As String, ByVal request_uniqueid() As String, ByVal flash() As String, ByVal onlysend As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' [date] is bracketed only because Date is a VB keyword. The serializer names the SOAP
            ' part after the parameter, so the part is still called date.
            Dim results() As Object = Me.Invoke("send_sms", New Object() {username, password, sender_number, receiver_number, note, [date], request_uniqueid, flash, onlysend})
            ' The result is cast to String(), one element per value the server returns.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Short form of send_smsAsync with no user state.
        ''' </summary>
        Public Overloads Sub send_smsAsync(ByVal username As String, ByVal password As String, ByVal sender_number() As String, ByVal receiver_number() As String, ByVal note() As String, ByVal [date]() As String, ByVal request_uniqueid() As String, ByVal flash() As String, ByVal onlysend As String)
            Me.send_smsAsync(username, password, sender_number, receiver_number, note, [date], request_uniqueid, flash, onlysend, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous send. The arrays are handed to the base class as they are and serialized
        ''' later, so changing them before the request goes out can change what is sent.
        ''' </summary>
        Public Overloads Sub send_smsAsync(ByVal username As String, ByVal password As String, ByVal sender_number() As String, ByVal receiver_number() As String, ByVal note() As String, ByVal [date]() As String, ByVal request_uniqueid() As String, ByVal flash() As String, ByVal onlysend As String, ByVal userState As Object)
            If (Me.send_smsOperationCompleted Is Nothing) Then
                Me.send_smsOperationCompleted = AddressOf Me.Onsend_smsOperationCompleted
            End If
            ' The nine values follow the blocking version's order.
            Me.InvokeAsync("send_sms", New Object() {username, password, sender_number, receiver_number, note, [date], request_uniqueid, flash, onlysend}, Me.send_smsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the send_sms outcome to send_smsCompleted subscribers.
        ''' </summary>
        Private Sub Onsend_smsOperationCompleted(ByVal arg As Object)
            If (Not (Me.send_smsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string-array result stays inside invokeArgs.Results until the event argument
                ' class reads it.
                RaiseEvent send_smsCompleted(Me, New send_smsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the account's numbers as array_number elements. Only the credential pair is
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#get_number", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function get_number(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_number()
            ' Two arguments: username, then password.
            Dim results() As Object = Me.Invoke("get_number", New Object() {username, password})
            Return CType(results(0),array_number())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub get_numberAsync(ByVal username As String, ByVal password As String)
            Me.get_numberAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous get_number. The outcome is reported through get_numberCompleted.
        ''' </summary>
        Public Overloads Sub get_numberAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.get_numberOperationCompleted Is Nothing) Then
                Me.get_numberOperationCompleted = AddressOf Me.Onget_numberOperationCompleted
            End If
            Me.InvokeAsync("get_number", New Object() {username, password}, Me.get_numberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the get_number outcome to any subscribers.
        ''' </summary>
        Private Sub Onget_numberOperationCompleted(ByVal arg As Object)
            If (Not (Me.get_numberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent get_numberCompleted(Me, New get_numberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes message ids as a string array plus an Integer dargah and reads back a Long array.
        ''' Unlike most operations here, it sends no username or password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_deliver", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_deliver(ByVal smsid_arr() As String, ByVal dargah As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Long()
            ' The array and the Integer travel as two separate arguments.
            Dim results() As Object = Me.Invoke("sms_deliver", New Object() {smsid_arr, dargah})
            ' The result is cast to Long(). A Long array keeps values above 2147483647 that an
            ' Integer array could not hold.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_deliverAsync(ByVal smsid_arr() As String, ByVal dargah As Integer)
            Me.sms_deliverAsync(smsid_arr, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_deliver. The outcome is reported through sms_deliverCompleted.
        ''' </summary>
        Public Overloads Sub sms_deliverAsync(ByVal smsid_arr() As String, ByVal dargah As Integer, ByVal userState As Object)
            If (Me.sms_deliverOperationCompleted Is Nothing) Then
                Me.sms_deliverOperationCompleted = AddressOf Me.Onsms_deliverOperationCompleted
            End If
            Me.InvokeAsync("sms_deliver", New Object() {smsid_arr, dargah}, Me.sms_deliverOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_deliver outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_deliverOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_deliverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_deliverCompleted(Me, New sms_deliverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters and returns the same Long() result as sms_deliver, but kept as
        ''' a separate method with its own callback and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_deliver", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_deliver_online(ByVal smsid_arr() As String, ByVal dargah As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Long()
            ' The method name passed to Invoke selects this method's own parameter mapping.
            Dim results() As Object = Me.Invoke("sms_deliver_online", New Object() {smsid_arr, dargah})
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_deliver_onlineAsync(ByVal smsid_arr() As String, ByVal dargah As Integer)
            Me.sms_deliver_onlineAsync(smsid_arr, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form. Its completion comes through sms_deliver_onlineCompleted, never
        ''' through sms_deliverCompleted.
        ''' </summary>
        Public Overloads Sub sms_deliver_onlineAsync(ByVal smsid_arr() As String, ByVal dargah As Integer, ByVal userState As Object)
            If (Me.sms_deliver_onlineOperationCompleted Is Nothing) Then
                Me.sms_deliver_onlineOperationCompleted = AddressOf Me.Onsms_deliver_onlineOperationCompleted
            End If
            Me.InvokeAsync("sms_deliver_online", New Object() {smsid_arr, dargah}, Me.sms_deliver_onlineOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_deliver_online outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_deliver_onlineOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_deliver_onlineCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_deliver_onlineCompleted(Me, New sms_deliver_onlineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string array of numbers and no credentials. The reply is read as
        ''' array_number_state, the same element type that admin_allow_number_new returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#is_number_in_blacklist", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function is_number_in_blacklist(ByVal number() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_number_state()
            ' The array is wrapped in a one-element Object array. Without the wrapper, array
            ' covariance would let a String() pass as the argument list, and each number would be
            ' treated as a separate argument.
            Dim results() As Object = Me.Invoke("is_number_in_blacklist", New Object() {number})
            Return CType(results(0),array_number_state())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub is_number_in_blacklistAsync(ByVal number() As String)
            Me.is_number_in_blacklistAsync(number, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form. It wraps the array in the same way before handing it over.
        ''' </summary>
        Public Overloads Sub is_number_in_blacklistAsync(ByVal number() As String, ByVal userState As Object)
            If (Me.is_number_in_blacklistOperationCompleted Is Nothing) Then
                Me.is_number_in_blacklistOperationCompleted = AddressOf Me.Onis_number_in_blacklistOperationCompleted
            End If
            ' The single wrapped array is the whole argument list.
            Me.InvokeAsync("is_number_in_blacklist", New Object() {number}, Me.is_number_in_blacklistOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the is_number_in_blacklist outcome to any subscribers.
        ''' </summary>
        Private Sub Onis_number_in_blacklistOperationCompleted(ByVal arg As Object)
            If (Not (Me.is_number_in_blacklistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent is_number_in_blacklistCompleted(Me, New is_number_in_blacklistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates a user from admin credentials plus the new user's details. catid, cash and
        ''' user_packageid are Integers, so none of them can go above 2147483647. The reply is a
        ''' single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#add_user", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function add_user(ByVal admin_username As String, ByVal admin_password As String, ByVal username As String, ByVal password As String, ByVal email As String, ByVal fullname As String, ByVal mobile As String, ByVal catid As Integer, ByVal cash As Integer, ByVal user_packageid As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' All ten values go in declaration order. Admin credentials come first and the new
            ' user's own username and password come next, so swapping them would still serialize
            ' but would send the wrong values.
            Dim results() As Object = Me.Invoke("add_user", New Object() {admin_username, admin_password, username, password, email, fullname, mobile, catid, cash, user_packageid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub add_userAsync(ByVal admin_username As String, ByVal admin_password As String, ByVal username As String, ByVal password As String, ByVal email As String, ByVal fullname As String, ByVal mobile As String, ByVal catid As Integer, ByVal cash As Integer, ByVal user_packageid As Integer)
            Me.add_userAsync(admin_username, admin_password, username, password, email, fullname, mobile, catid, cash, user_packageid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous add_user. The outcome is reported through add_userCompleted.
        ''' </summary>
        Public Overloads Sub add_userAsync(ByVal admin_username As String, ByVal admin_password As String, ByVal username As String, ByVal password As String, ByVal email As String, ByVal fullname As String, ByVal mobile As String, ByVal catid As Integer, ByVal cash As Integer, ByVal user_packageid As Integer, ByVal userState As Object)
            If (Me.add_userOperationCompleted Is Nothing) Then
                Me.add_userOperationCompleted = AddressOf Me.Onadd_userOperationCompleted
            End If
            ' The argument order matches the blocking version's.
            Me.InvokeAsync("add_user", New Object() {admin_username, admin_password, username, password, email, fullname, mobile, catid, cash, user_packageid}, Me.add_userOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the add_user outcome to any subscribers.
        ''' </summary>
        Private Sub Onadd_userOperationCompleted(ByVal arg As Object)
            If (Not (Me.add_userCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent add_userCompleted(Me, New add_userCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single return_array_user_info instance, not an array, for the given
        ''' credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_user_info", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_user_info(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> return_array_user_info
            Dim results() As Object = Me.Invoke("sms_user_info", New Object() {username, password})
            ' The result is cast to the single object type.
            Return CType(results(0),return_array_user_info)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_user_infoAsync(ByVal username As String, ByVal password As String)
            Me.sms_user_infoAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_user_info. The outcome is reported through sms_user_infoCompleted.
        ''' </summary>
        Public Overloads Sub sms_user_infoAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.sms_user_infoOperationCompleted Is Nothing) Then
                Me.sms_user_infoOperationCompleted = AddressOf Me.Onsms_user_infoOperationCompleted
            End If
            Me.InvokeAsync("sms_user_info", New Object() {username, password}, Me.sms_user_infoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_user_info outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_user_infoOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_user_infoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_user_infoCompleted(Me, New sms_user_infoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the credit as an Integer for the given credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_credit", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_credit(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            Dim results() As Object = Me.Invoke("sms_credit", New Object() {username, password})
            ' With Option Strict Off, CType uses VB's runtime conversion, which unboxes an Integer
            ' result. A result of Nothing converts to 0, so a missing value reads as zero credit.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_creditAsync(ByVal username As String, ByVal password As String)
            Me.sms_creditAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_credit. The outcome is reported through sms_creditCompleted.
        ''' </summary>
        Public Overloads Sub sms_creditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.sms_creditOperationCompleted Is Nothing) Then
                Me.sms_creditOperationCompleted = AddressOf Me.Onsms_creditOperationCompleted
            End If
            Me.InvokeAsync("sms_credit", New Object() {username, password}, Me.sms_creditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_credit outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_creditOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_creditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_creditCompleted(Me, New sms_creditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds one number with two sets of name and gender values, fullname with gender and
        ''' fullname_en with gender_en. gender is a String here, while the bulk operations take an
        ''' Integer gender.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_add_number", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_add_number(ByVal username As String, ByVal password As String, ByVal fullname As String, ByVal number As String, ByVal catid As Integer, ByVal gender As String, ByVal fullname_en As String, ByVal gender_en As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Eight arguments in signature order. catid is the only Integer among them.
            Dim results() As Object = Me.Invoke("sms_add_number", New Object() {username, password, fullname, number, catid, gender, fullname_en, gender_en})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_add_numberAsync(ByVal username As String, ByVal password As String, ByVal fullname As String, ByVal number As String, ByVal catid As Integer, ByVal gender As String, ByVal fullname_en As String, ByVal gender_en As String)
            Me.sms_add_numberAsync(username, password, fullname, number, catid, gender, fullname_en, gender_en, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_add_number. The outcome is reported through sms_add_numberCompleted.
        ''' </summary>
        Public Overloads Sub sms_add_numberAsync(ByVal username As String, ByVal password As String, ByVal fullname As String, ByVal number As String, ByVal catid As Integer, ByVal gender As String, ByVal fullname_en As String, ByVal gender_en As String, ByVal userState As Object)
            If (Me.sms_add_numberOperationCompleted Is Nothing) Then
                Me.sms_add_numberOperationCompleted = AddressOf Me.Onsms_add_numberOperationCompleted
            End If
            Me.InvokeAsync("sms_add_number", New Object() {username, password, fullname, number, catid, gender, fullname_en, gender_en}, Me.sms_add_numberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_add_number outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_add_numberOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_add_numberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_add_numberCompleted(Me, New sms_add_numberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dargah is a String here, although sms_deliver and the bulk operations take it as an
        ''' Integer. archive_year and archive_month are sent as Integers, followed by start, perpage
        ''' and order as in the other paged calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_sent", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_sent(ByVal username As String, ByVal password As String, ByVal dargah As String, ByVal archive_year As Integer, ByVal archive_month As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_sent()
            ' The eight values keep the signature's order.
            Dim results() As Object = Me.Invoke("sms_sent", New Object() {username, password, dargah, archive_year, archive_month, start, perpage, order})
            ' The result is read as an array of array_sent.
            Return CType(results(0),array_sent())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_sentAsync(ByVal username As String, ByVal password As String, ByVal dargah As String, ByVal archive_year As Integer, ByVal archive_month As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String)
            Me.sms_sentAsync(username, password, dargah, archive_year, archive_month, start, perpage, order, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_sent. The outcome is reported through sms_sentCompleted.
        ''' </summary>
        Public Overloads Sub sms_sentAsync(ByVal username As String, ByVal password As String, ByVal dargah As String, ByVal archive_year As Integer, ByVal archive_month As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal order As String, ByVal userState As Object)
            If (Me.sms_sentOperationCompleted Is Nothing) Then
                Me.sms_sentOperationCompleted = AddressOf Me.Onsms_sentOperationCompleted
            End If
            Me.InvokeAsync("sms_sent", New Object() {username, password, dargah, archive_year, archive_month, start, perpage, order}, Me.sms_sentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_sent outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_sentOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_sentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_sentCompleted(Me, New sms_sentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pages through received messages, returned as array_receive. read is an Integer, the same
        ''' type as the read argument of sms_receive_change_read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_receive", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_receive(ByVal username As String, ByVal password As String, ByVal number As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal read As Integer, ByVal order As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_receive()
            ' number, catid, start, perpage, read and order follow the credentials in signature
            ' order.
            Dim results() As Object = Me.Invoke("sms_receive", New Object() {username, password, number, catid, start, perpage, read, order})
            Return CType(results(0),array_receive())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_receiveAsync(ByVal username As String, ByVal password As String, ByVal number As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal read As Integer, ByVal order As String)
            Me.sms_receiveAsync(username, password, number, catid, start, perpage, read, order, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_receive. The outcome is reported through sms_receiveCompleted.
        ''' </summary>
        Public Overloads Sub sms_receiveAsync(ByVal username As String, ByVal password As String, ByVal number As String, ByVal catid As Integer, ByVal start As Integer, ByVal perpage As Integer, ByVal read As Integer, ByVal order As String, ByVal userState As Object)
            If (Me.sms_receiveOperationCompleted Is Nothing) Then
                Me.sms_receiveOperationCompleted = AddressOf Me.Onsms_receiveOperationCompleted
            End If
            Me.InvokeAsync("sms_receive", New Object() {username, password, number, catid, start, perpage, read, order}, Me.sms_receiveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_receive outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_receiveOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_receiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_receiveCompleted(Me, New sms_receiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an array of Long ids together with one Integer read value in a single request. The
        ''' reply is one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_receive_change_read", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_receive_change_read(ByVal username As String, ByVal password As String, ByVal id() As Long, ByVal read As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The id array is one element of the argument array, beside the scalar values.
            Dim results() As Object = Me.Invoke("sms_receive_change_read", New Object() {username, password, id, read})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_receive_change_readAsync(ByVal username As String, ByVal password As String, ByVal id() As Long, ByVal read As Integer)
            Me.sms_receive_change_readAsync(username, password, id, read, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_receive_change_read. The outcome is reported through
        ''' sms_receive_change_readCompleted.
        ''' </summary>
        Public Overloads Sub sms_receive_change_readAsync(ByVal username As String, ByVal password As String, ByVal id() As Long, ByVal read As Integer, ByVal userState As Object)
            If (Me.sms_receive_change_readOperationCompleted Is Nothing) Then
                Me.sms_receive_change_readOperationCompleted = AddressOf Me.Onsms_receive_change_readOperationCompleted
            End If
            Me.InvokeAsync("sms_receive_change_read", New Object() {username, password, id, read}, Me.sms_receive_change_readOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_receive_change_read outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_receive_change_readOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_receive_change_readCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_receive_change_readCompleted(Me, New sms_receive_change_readCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven values and no credentials. age_start and age_end are separate Integers, and the
        ''' client does not check their order relative to each other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_count_bulk_gender", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_count_bulk_gender(ByVal bankid As String, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal dargah As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' bankid is a String while the other numeric values are Integers, and each travels in
            ' its own position.
            Dim results() As Object = Me.Invoke("sms_count_bulk_gender", New Object() {bankid, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, dargah})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_count_bulk_genderAsync(ByVal bankid As String, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal dargah As Integer)
            Me.sms_count_bulk_genderAsync(bankid, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_count_bulk_gender. The outcome is reported through
        ''' sms_count_bulk_genderCompleted.
        ''' </summary>
        Public Overloads Sub sms_count_bulk_genderAsync(ByVal bankid As String, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal dargah As Integer, ByVal userState As Object)
            If (Me.sms_count_bulk_genderOperationCompleted Is Nothing) Then
                Me.sms_count_bulk_genderOperationCompleted = AddressOf Me.Onsms_count_bulk_genderOperationCompleted
            End If
            Me.InvokeAsync("sms_count_bulk_gender", New Object() {bankid, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, dargah}, Me.sms_count_bulk_genderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_count_bulk_gender outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_count_bulk_genderOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_count_bulk_genderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_count_bulk_genderCompleted(Me, New sms_count_bulk_genderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest argument list in the class, with sixteen values. It shares gender,
        ''' receiver_number_kind, age_start, age_end, receiver_number_perfix, bankid and dargah with
        ''' sms_count_bulk_gender, so a caller can pass the same selection to both. [date] is a
        ''' single Integer here, while send_sms takes date as a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_send_bulk_gender", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_send_bulk_gender(ByVal username As String, ByVal password As String, ByVal sender_number As String, ByVal bankid As String, ByVal note As String, ByVal [date] As Integer, ByVal record_start As Integer, ByVal receiver_count As Integer, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal billing_title As String, ByVal request_uniqueid As String, ByVal dargah As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The array must keep all sixteen positions in signature order. Swapping two Integers
            ' such as record_start and receiver_count would still serialize without error, but
            ' each value would land in the other's part.
            Dim results() As Object = Me.Invoke("sms_send_bulk_gender", New Object() {username, password, sender_number, bankid, note, [date], record_start, receiver_count, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, billing_title, request_uniqueid, dargah})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_send_bulk_genderAsync(ByVal username As String, ByVal password As String, ByVal sender_number As String, ByVal bankid As String, ByVal note As String, ByVal [date] As Integer, ByVal record_start As Integer, ByVal receiver_count As Integer, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal billing_title As String, ByVal request_uniqueid As String, ByVal dargah As Integer)
            Me.sms_send_bulk_genderAsync(username, password, sender_number, bankid, note, [date], record_start, receiver_count, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, billing_title, request_uniqueid, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_send_bulk_gender. The outcome is reported through
        ''' sms_send_bulk_genderCompleted.
        ''' </summary>
        Public Overloads Sub sms_send_bulk_genderAsync(ByVal username As String, ByVal password As String, ByVal sender_number As String, ByVal bankid As String, ByVal note As String, ByVal [date] As Integer, ByVal record_start As Integer, ByVal receiver_count As Integer, ByVal gender As Integer, ByVal receiver_number_kind As String, ByVal age_start As Integer, ByVal age_end As Integer, ByVal receiver_number_perfix As Integer, ByVal billing_title As String, ByVal request_uniqueid As String, ByVal dargah As Integer, ByVal userState As Object)
            If (Me.sms_send_bulk_genderOperationCompleted Is Nothing) Then
                Me.sms_send_bulk_genderOperationCompleted = AddressOf Me.Onsms_send_bulk_genderOperationCompleted
            End If
            ' This sixteen-value array must stay in step with the blocking version's whenever a
            ' parameter is added or moved.
            Me.InvokeAsync("sms_send_bulk_gender", New Object() {username, password, sender_number, bankid, note, [date], record_start, receiver_count, gender, receiver_number_kind, age_start, age_end, receiver_number_perfix, billing_title, request_uniqueid, dargah}, Me.sms_send_bulk_genderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_send_bulk_gender outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_send_bulk_genderOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_send_bulk_genderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_send_bulk_genderCompleted(Me, New sms_send_bulk_genderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two Integers and no credentials, and returns array_tree elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#sms_count_bank_gender", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function sms_count_bank_gender(ByVal parentid As Integer, ByVal dargah As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> array_tree()
            ' parentid comes first and dargah second.
            Dim results() As Object = Me.Invoke("sms_count_bank_gender", New Object() {parentid, dargah})
            Return CType(results(0),array_tree())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub sms_count_bank_genderAsync(ByVal parentid As Integer, ByVal dargah As Integer)
            Me.sms_count_bank_genderAsync(parentid, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous sms_count_bank_gender. The outcome is reported through
        ''' sms_count_bank_genderCompleted.
        ''' </summary>
        Public Overloads Sub sms_count_bank_genderAsync(ByVal parentid As Integer, ByVal dargah As Integer, ByVal userState As Object)
            If (Me.sms_count_bank_genderOperationCompleted Is Nothing) Then
                Me.sms_count_bank_genderOperationCompleted = AddressOf Me.Onsms_count_bank_genderOperationCompleted
            End If
            Me.InvokeAsync("sms_count_bank_gender", New Object() {parentid, dargah}, Me.sms_count_bank_genderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the sms_count_bank_gender outcome to any subscribers.
        ''' </summary>
        Private Sub Onsms_count_bank_genderOperationCompleted(ByVal arg As Object)
            If (Not (Me.sms_count_bank_genderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sms_count_bank_genderCompleted(Me, New sms_count_bank_genderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends several titles in one call along with the credentials, and reads back a Long
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#user_add_cat", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function user_add_cat(ByVal username As String, ByVal password As String, ByVal title() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Long()
            ' The title array travels as a single argument.
            Dim results() As Object = Me.Invoke("user_add_cat", New Object() {username, password, title})
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub user_add_catAsync(ByVal username As String, ByVal password As String, ByVal title() As String)
            Me.user_add_catAsync(username, password, title, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous user_add_cat. The outcome is reported through user_add_catCompleted.
        ''' </summary>
        Public Overloads Sub user_add_catAsync(ByVal username As String, ByVal password As String, ByVal title() As String, ByVal userState As Object)
            If (Me.user_add_catOperationCompleted Is Nothing) Then
                Me.user_add_catOperationCompleted = AddressOf Me.Onuser_add_catOperationCompleted
            End If
            Me.InvokeAsync("user_add_cat", New Object() {username, password, title}, Me.user_add_catOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the user_add_cat outcome to any subscribers.
        ''' </summary>
        Private Sub Onuser_add_catOperationCompleted(ByVal arg As Object)
            If (Not (Me.user_add_catCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent user_add_catCompleted(Me, New user_add_catCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer and returns one String. Because the parameter is an Integer, the value
        ''' cannot go above 2147483647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#convert_unixtime_to_jalali", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function convert_unixtime_to_jalali(ByVal [date] As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The single argument is still wrapped in an Object array.
            Dim results() As Object = Me.Invoke("convert_unixtime_to_jalali", New Object() {[date]})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub convert_unixtime_to_jalaliAsync(ByVal [date] As Integer)
            Me.convert_unixtime_to_jalaliAsync([date], Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous convert_unixtime_to_jalali. The outcome is reported through
        ''' convert_unixtime_to_jalaliCompleted.
        ''' </summary>
        Public Overloads Sub convert_unixtime_to_jalaliAsync(ByVal [date] As Integer, ByVal userState As Object)
            If (Me.convert_unixtime_to_jalaliOperationCompleted Is Nothing) Then
                Me.convert_unixtime_to_jalaliOperationCompleted = AddressOf Me.Onconvert_unixtime_to_jalaliOperationCompleted
            End If
            Me.InvokeAsync("convert_unixtime_to_jalali", New Object() {[date]}, Me.convert_unixtime_to_jalaliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the convert_unixtime_to_jalali outcome to any subscribers.
        ''' </summary>
        Private Sub Onconvert_unixtime_to_jalaliOperationCompleted(ByVal arg As Object)
            If (Not (Me.convert_unixtime_to_jalaliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent convert_unixtime_to_jalaliCompleted(Me, New convert_unixtime_to_jalaliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single string and returns a single string, with no credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#number_query", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function number_query(ByVal number As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The number string is the only argument.
            Dim results() As Object = Me.Invoke("number_query", New Object() {number})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub number_queryAsync(ByVal number As String)
            Me.number_queryAsync(number, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous number_query. The outcome is reported through number_queryCompleted.
        ''' </summary>
        Public Overloads Sub number_queryAsync(ByVal number As String, ByVal userState As Object)
            If (Me.number_queryOperationCompleted Is Nothing) Then
                Me.number_queryOperationCompleted = AddressOf Me.Onnumber_queryOperationCompleted
            End If
            Me.InvokeAsync("number_query", New Object() {number}, Me.number_queryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the number_query outcome to any subscribers.
        ''' </summary>
        Private Sub Onnumber_queryOperationCompleted(ByVal arg As Object)
            If (Not (Me.number_queryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent number_queryCompleted(Me, New number_queryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes five Integers in year, month, day, hour, minute order. The result is declared as a
        ''' String, so callers must parse it themselves before doing arithmetic, for example with
        ''' Long.Parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#convert_jalali_to_unixtimestamp", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function convert_jalali_to_unixtimestamp(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The five values keep the declared order, and swapping month and day would not be
            ' detected here.
            Dim results() As Object = Me.Invoke("convert_jalali_to_unixtimestamp", New Object() {year, month, day, hour, minute})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub convert_jalali_to_unixtimestampAsync(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer)
            Me.convert_jalali_to_unixtimestampAsync(year, month, day, hour, minute, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous convert_jalali_to_unixtimestamp. The outcome is reported through
        ''' convert_jalali_to_unixtimestampCompleted.
        ''' </summary>
        Public Overloads Sub convert_jalali_to_unixtimestampAsync(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer, ByVal userState As Object)
            If (Me.convert_jalali_to_unixtimestampOperationCompleted Is Nothing) Then
                Me.convert_jalali_to_unixtimestampOperationCompleted = AddressOf Me.Onconvert_jalali_to_unixtimestampOperationCompleted
            End If
            Me.InvokeAsync("convert_jalali_to_unixtimestamp", New Object() {year, month, day, hour, minute}, Me.convert_jalali_to_unixtimestampOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the convert_jalali_to_unixtimestamp outcome to any subscribers.
        ''' </summary>
        Private Sub Onconvert_jalali_to_unixtimestampOperationCompleted(ByVal arg As Object)
            If (Not (Me.convert_jalali_to_unixtimestampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent convert_jalali_to_unixtimestampCompleted(Me, New convert_jalali_to_unixtimestampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the credentials plus three string arrays, adminid, number and dargah. dargah is an
        ''' array only in this operation. The reply is read as array_number_state, as for
        ''' is_number_in_blacklist.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#admin_allow_number_new", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function admin_allow_number_new(ByVal username As String, ByVal password As String, ByVal adminid() As String, ByVal number() As String, ByVal dargah() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> array_number_state()
            ' Each of the three arrays takes one position after the credentials.
            Dim results() As Object = Me.Invoke("admin_allow_number_new", New Object() {username, password, adminid, number, dargah})
            Return CType(results(0),array_number_state())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub admin_allow_number_newAsync(ByVal username As String, ByVal password As String, ByVal adminid() As String, ByVal number() As String, ByVal dargah() As String)
            Me.admin_allow_number_newAsync(username, password, adminid, number, dargah, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous admin_allow_number_new. The outcome is reported through
        ''' admin_allow_number_newCompleted.
        ''' </summary>
        Public Overloads Sub admin_allow_number_newAsync(ByVal username As String, ByVal password As String, ByVal adminid() As String, ByVal number() As String, ByVal dargah() As String, ByVal userState As Object)
            If (Me.admin_allow_number_newOperationCompleted Is Nothing) Then
                Me.admin_allow_number_newOperationCompleted = AddressOf Me.Onadmin_allow_number_newOperationCompleted
            End If
            Me.InvokeAsync("admin_allow_number_new", New Object() {username, password, adminid, number, dargah}, Me.admin_allow_number_newOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the admin_allow_number_new outcome to any subscribers.
        ''' </summary>
        Private Sub Onadmin_allow_number_newOperationCompleted(ByVal arg As Object)
            If (Not (Me.admin_allow_number_newCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent admin_allow_number_newCompleted(Me, New admin_allow_number_newCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation that takes no arguments. The reply is read as an array of
        ''' array_user_packageid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("sms_webservice_wsdl#admin_get_user_packageid", RequestNamespace:="sms_webservice_wsdl", ResponseNamespace:="sms_webservice_wsdl")>  _
        Public Function admin_get_user_packageid() As <System.Xml.Serialization.SoapElementAttribute("return")> array_user_packageid()
            ' New Object(-1) {} declares an upper bound of -1, which gives zero elements, so
            ' Invoke receives an empty argument list instead of Nothing.
            Dim results() As Object = Me.Invoke("admin_get_user_packageid", New Object(-1) {})
            Return CType(results(0),array_user_packageid())
        End Function
        
        ''' <summary>
        ''' Short form that passes no user state.
        ''' </summary>
        Public Overloads Sub admin_get_user_packageidAsync()
            Me.admin_get_user_packageidAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous admin_get_user_packageid. It also sends an empty argument array.
        ''' </summary>
        Public Overloads Sub admin_get_user_packageidAsync(ByVal userState As Object)
            If (Me.admin_get_user_packageidOperationCompleted Is Nothing) Then
                Me.admin_get_user_packageidOperationCompleted = AddressOf Me.Onadmin_get_user_packageidOperationCompleted
            End If
            ' Uses the same empty argument list as the blocking call.
            Me.InvokeAsync("admin_get_user_packageid", New Object(-1) {}, Me.admin_get_user_packageidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the admin_get_user_packageid outcome to any subscribers.
        ''' </summary>
        Private Sub Onadmin_get_user_packageidOperationCompleted(ByVal arg As Object)
            If (Not (Me.admin_get_user_packageidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent admin_get_user_packageidCompleted(Me, New admin_get_user_packageidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base CancelAsync, which cancels the pending asynchronous call started
        ''' with this userState. The operation's Completed handler then receives the outcome with
        ''' Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local when its host equals localhost, ignoring case, and its port is
        ''' 1024 or higher. Examples: host LOCALHOST on port 8080 gives True, localhost on the
        ''' default HTTP port 80 gives False, and any other host on port 8080 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returning False for Nothing happens before the Uri parse, so a URL that has never
            ' been set does not throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The string must be an absolute URI, or the Uri constructor throws
            ' UriFormatException, which passes out through the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host is matched by name only, so a numeric loopback address returns False even
            ' when the port is high.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
