' Declares one delegate type per service operation, each fixing the signature a handler must match
' to receive that operation's completion notification. Every delegate takes the raising object as
' an untyped sender plus an event-args instance whose type is named after the same operation.
' Option Strict On forbids implicit narrowing conversions and late binding here.
Option Strict On
Option Explicit On


Namespace ir.tabasms
    
    ''' <summary>
    ''' The attribute marks its delegate as produced by System.Web.Services tooling so analysis
    ''' tools can treat it as generated; it has no runtime effect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_add_numberCompletedEventHandler(ByVal sender As Object, ByVal e As sms_add_numberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_count_bank_genderCompletedEventHandler(ByVal sender As Object, ByVal e As sms_count_bank_genderCompletedEventArgs)
    
    ''' <summary>
    ''' Because sender is typed as Object, a handler needing the raising instance must cast it
    ''' explicitly, for example with DirectCast, since Option Strict On rejects implicit conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_count_bulk_genderCompletedEventHandler(ByVal sender As Object, ByVal e As sms_count_bulk_genderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_creditCompletedEventHandler(ByVal sender As Object, ByVal e As sms_creditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_deliverCompletedEventHandler(ByVal sender As Object, ByVal e As sms_deliverCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_deliver_onlineCompletedEventHandler(ByVal sender As Object, ByVal e As sms_deliver_onlineCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_get_cat_listCompletedEventHandler(ByVal sender As Object, ByVal e As sms_get_cat_listCompletedEventArgs)
    
    ''' <summary>
    ''' A matching method is attached with AddHandler and AddressOf, and Visual Basic also accepts
    ''' relaxed signatures such as a Sub with no parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_get_number_in_catCompletedEventHandler(ByVal sender As Object, ByVal e As sms_get_number_in_catCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_receiveCompletedEventHandler(ByVal sender As Object, ByVal e As sms_receiveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_receive_change_readCompletedEventHandler(ByVal sender As Object, ByVal e As sms_receive_change_readCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_send_bulk_genderCompletedEventHandler(ByVal sender As Object, ByVal e As sms_send_bulk_genderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_sentCompletedEventHandler(ByVal sender As Object, ByVal e As sms_sentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sms_user_infoCompletedEventHandler(ByVal sender As Object, ByVal e As sms_user_infoCompletedEventArgs)
    
    ''' <summary>
    ''' Despite its different prefix, this delegate keeps the same sender-plus-args shape as every
    ''' delegate above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub user_add_catCompletedEventHandler(ByVal sender As Object, ByVal e As user_add_catCompletedEventArgs)
    
End Namespace
