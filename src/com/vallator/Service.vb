' Declares the completion events for a SOAP client class that derives from SoapHttpClientProtocol,
' which sends web-method calls as SOAP messages over HTTP. Each event has its own delegate type,
' so a handler's parameters are specific to one operation. Callers attach handlers with AddHandler
' or a WithEvents field. Option Strict Off lets the class use late binding and implicit narrowing
' conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Events are multicast: every attached handler runs, in the order it was attached, when
        ''' the event is raised. Raising an event with no handler attached does nothing.
        ''' </summary>
        Public Event ArziabiCompleted As ArziabiCompletedEventHandler
        
        Public Event FaxTransactionNewCompleted As FaxTransactionNewCompletedEventHandler
        
        Public Event ConfirmSendsmsCompleted As ConfirmSendsmsCompletedEventHandler
        
        Public Event addinphonebookCompleted As addinphonebookCompletedEventHandler
        
        Public Event myBillCompleted As myBillCompletedEventHandler
        
        Public Event GetwaittrySendCompleted As GetwaittrySendCompletedEventHandler
        
        Public Event CheckFeeVoiceCompleted As CheckFeeVoiceCompletedEventHandler
        
        Public Event SendVoiceCompleted As SendVoiceCompletedEventHandler
        
        Public Event GetMessageFormOPCompleted As GetMessageFormOPCompletedEventHandler
        
        Public Event GetAllchargeCompleted As GetAllchargeCompletedEventHandler
        
        Public Event GetOpChargeCompleted As GetOpChargeCompletedEventHandler
        
        Public Event ViberCheckSendCompleted As ViberCheckSendCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic names are case-insensitive, so a new event spelled like one of these except
        ''' for case would collide with it.
        ''' </summary>
        Public Event VibercheckGetCompleted As VibercheckGetCompletedEventHandler
        
        Public Event ViberGetCompleted As ViberGetCompletedEventHandler
        
        Public Event ViberSendCompleted As ViberSendCompletedEventHandler
        
        Public Event SantralreportsCompleted As SantralreportsCompletedEventHandler
        
        Public Event SantralsmsCompleted As SantralsmsCompletedEventHandler
        
        Public Event GetMessagefromServerCompleted As GetMessagefromServerCompletedEventHandler
        
        Public Event GetReciveMessagein7arrayCompleted As GetReciveMessagein7arrayCompletedEventHandler
        
        Public Event statecityCompleted As statecityCompletedEventHandler
        
        Public Event GetDataSantralCompleted As GetDataSantralCompletedEventHandler
        
        Public Event GetadpRCompleted As GetadpRCompletedEventHandler
        
        Public Event GetNumberCompleted As GetNumberCompletedEventHandler
        
        ''' <summary>
        ''' A new operation's event follows the same pattern and needs a matching delegate type
        ''' named after it with the EventHandler suffix.
        ''' </summary>
        Public Event FixSendCompleted As FixSendCompletedEventHandler
        
    End Class
    
End Namespace
