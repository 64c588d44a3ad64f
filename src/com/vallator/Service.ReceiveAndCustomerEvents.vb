' Declares the completion events of the partial SOAP client class Service, which derives from
' SoapHttpClientProtocol. Each event is typed by a delegate named after it, so any handler
' attached with AddHandler or WithEvents must match that delegate's signature.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Because this event is declared As a delegate type, it takes that delegate's parameter
        ''' list. RaiseEvent does nothing when no handler is attached, so callers must subscribe
        ''' before the event is raised.
        ''' </summary>
        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
        
        Public Event GetuserInfoCompleted As GetuserInfoCompletedEventHandler
        
        Public Event GetDeliveryWithGetidCompleted As GetDeliveryWithGetidCompletedEventHandler
        
        ''' <summary>
        ''' This event and ReceiveSmsCompleted have separate delegate types, so a handler on one
        ''' never runs for the other.
        ''' </summary>
        Public Event ReceivesmsLowLevelCompleted As ReceivesmsLowLevelCompletedEventHandler
        
        Public Event ReceiveSmsCompleted As ReceiveSmsCompletedEventHandler
        
        Public Event DeleteReceivedMessagesCompleted As DeleteReceivedMessagesCompletedEventHandler
        
        Public Event ChangeReceiveNoCompleted As ChangeReceiveNoCompletedEventHandler
        
        ''' <summary>
        ''' The SmsTrySendToServer and SmsSentToServer events are distinct, so subscribing to one
        ''' gives no notice from the other.
        ''' </summary>
        Public Event SmsTrySendToServerCompleted As SmsTrySendToServerCompletedEventHandler
        
        Public Event SmsTrySendToServer1To1Completed As SmsTrySendToServer1To1CompletedEventHandler
        
        Public Event GetMessageDelivery1to1Completed As GetMessageDelivery1to1CompletedEventHandler
        
        Public Event getMessageIds1to1Completed As getMessageIds1to1CompletedEventHandler
        
        Public Event CheckValidMobileAllCompleted As CheckValidMobileAllCompletedEventHandler
        
        Public Event getmsgmagfaCompleted As getmsgmagfaCompletedEventHandler
        
        Public Event SmsSentToServerCompleted As SmsSentToServerCompletedEventHandler
        
        Public Event SmsSentToServer1To1Completed As SmsSentToServer1To1CompletedEventHandler
        
        Public Event ShowErrorCompleted As ShowErrorCompletedEventHandler
        
        Public Event GetMessageLengthCompleted As GetMessageLengthCompletedEventHandler
        
        Public Event GetUnicodeMessageCompleted As GetUnicodeMessageCompletedEventHandler
        
        Public Event GetSmsCompleted As GetSmsCompletedEventHandler
        
        Public Event SendtraffictoUserCompleted As SendtraffictoUserCompletedEventHandler
        
        Public Event SendRecTocustomerCompleted As SendRecTocustomerCompletedEventHandler
        
        Public Event Sendtoc1CustomerCompleted As Sendtoc1CustomerCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic names ignore case, so another part of this partial class cannot declare
        ''' getsms80Completed.
        ''' </summary>
        Public Event Getsms80Completed As Getsms80CompletedEventHandler
        
    End Class
    
End Namespace
