' Declares the completion delegates and event-argument classes for two asynchronous web-service
' operations, getStatuses_OriginalID and Balance. Each arguments class keeps the raw result array
' passed to its Friend constructor, along with the error, the cancellation flag and the caller's
' state. Its Result property checks those before casting the first element to the operation's
' return type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.payamsms.beta
    
    ''' <summary>
    ''' Signature a subscriber must match to receive the getStatuses_OriginalID completion with its
    ''' typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub getStatuses_OriginalIDCompletedEventHandler(ByVal sender As Object, ByVal e As getStatuses_OriginalIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getStatuses_OriginalIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw output values of the call; only the first element is ever read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DeliveryResult()
            Get
                ' Throws if the call failed or was cancelled, so Result never returns a value from
                ' an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' The first element must hold a DeliveryResult array; any other type makes CType
                ' throw.
                Return CType(Me.results(0),DeliveryResult())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub BalanceCompletedEventHandler(ByVal sender As Object, ByVal e As BalanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BalanceCompletedEventArgs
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
                ' The balance is returned as a string rather than a number, after the same failure
                ' and cancellation check.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
