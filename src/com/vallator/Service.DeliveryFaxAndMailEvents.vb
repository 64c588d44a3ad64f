' Declares public completion events on the Service SOAP client, one per operation name, each typed
' by its own handler delegate, which fixes what a subscriber receives. Visual Basic lets only the
' declaring class call RaiseEvent, so outside code can subscribe with AddHandler or Handles but
' cannot fire these events. Option Strict Off permits late binding and implicit narrowing
' conversions in this file.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' A handler attached with AddHandler stays referenced by the Service instance until
        ''' RemoveHandler runs, so a long-lived proxy keeps its subscribers alive.
        ''' </summary>
        Public Event SendDeltoCustomerCompleted As SendDeltoCustomerCompletedEventHandler
        
        Public Event SendTocus1MobUsesCompleted As SendTocus1MobUsesCompletedEventHandler
        
        Public Event vallatorDeliveryCompleted As vallatorDeliveryCompletedEventHandler
        
        Public Event DeliveryEvent80Completed As DeliveryEvent80CompletedEventHandler
        
        ''' <summary>
        ''' Raising an event with no attached handler does nothing, so a fax completion with no
        ''' subscriber goes unobserved rather than failing.
        ''' </summary>
        Public Event SendFaxCompleted As SendFaxCompletedEventHandler
        
        Public Event AutoFaxCompleted As AutoFaxCompletedEventHandler
        
        Public Event FaxTransactionCompleted As FaxTransactionCompletedEventHandler
        
        Public Event datagatherCompleted As datagatherCompletedEventHandler
        
        Public Event MatchgraphCompleted As MatchgraphCompletedEventHandler
        
        Public Event MatchCompleted As MatchCompletedEventHandler
        
        Public Event Getdelivery1To1Completed As Getdelivery1To1CompletedEventHandler
        
        Public Event CheckDeliverFromServerCompleted As CheckDeliverFromServerCompletedEventHandler
        
        Public Event checkSendsmsToServerCompleted As checkSendsmsToServerCompletedEventHandler
        
        Public Event checkSendsmsToServermagfa1To1Completed As checkSendsmsToServermagfa1To1CompletedEventHandler
        
        Public Event CheckRealDeliveyCompleted As CheckRealDeliveyCompletedEventHandler
        
        Public Event CheckRealDeliveyfortelegramCompleted As CheckRealDeliveyfortelegramCompletedEventHandler
        
        Public Event CheckRealDeliveyAutoCompleted As CheckRealDeliveyAutoCompletedEventHandler
        
        Public Event CheckRealDelivey2000Completed As CheckRealDelivey2000CompletedEventHandler
        
        Public Event checkSendTimerSmsCompleted As checkSendTimerSmsCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached to one event run one after another in the order they were attached, on
        ''' whatever thread raises the event.
        ''' </summary>
        Public Event automailanswerCompleted As automailanswerCompletedEventHandler
        
        Public Event SendmailtoserverCompleted As SendmailtoserverCompletedEventHandler
        
        Public Event createsubjectemailCompleted As createsubjectemailCompletedEventHandler
        
        Public Event getemailsubjectCompleted As getemailsubjectCompletedEventHandler
        
    End Class
    
End Namespace
