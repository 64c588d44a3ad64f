Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.vallator
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event autorizeasanakCompleted As autorizeasanakCompletedEventHandler
        
        '''<remarks/>
        Public Event linkphonebookCompleted As linkphonebookCompletedEventHandler
        
        '''<remarks/>
        Public Event checkurlvalidCompleted As checkurlvalidCompletedEventHandler
        
        '''<remarks/>
        Public Event ForgetPasswordCompleted As ForgetPasswordCompletedEventHandler
        
        '''<remarks/>
        Public Event chargeuserCompleted As chargeuserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSmsAsanakCompleted As GetSmsAsanakCompletedEventHandler
        
        '''<remarks/>
        Public Event GetsmsRahyabDllCompleted As GetsmsRahyabDllCompletedEventHandler
        
        '''<remarks/>
        Public Event SantralConfigCompleted As SantralConfigCompletedEventHandler
        
        '''<remarks/>
        Public Event SantralDataCompleted As SantralDataCompletedEventHandler
        
        '''<remarks/>
        Public Event ActivateCentralCompleted As ActivateCentralCompletedEventHandler
        
        '''<remarks/>
        Public Event MoneybacktoUseraccountCompleted As MoneybacktoUseraccountCompletedEventHandler
        
        '''<remarks/>
        Public Event telegramonoffCompleted As telegramonoffCompletedEventHandler
        
        '''<remarks/>
        Public Event MoneybacktoUserCompleted As MoneybacktoUserCompletedEventHandler
        
        '''<remarks/>
        Public Event WriteXMLSCompleted As WriteXMLSCompletedEventHandler
        
        '''<remarks/>
        Public Event KillProccessCompleted As KillProccessCompletedEventHandler
        
        '''<remarks/>
        Public Event checkSendEmailToServerCompleted As checkSendEmailToServerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEmailsCompleted As GetEmailsCompletedEventHandler
        
        '''<remarks/>
        Public Event SendAreaCompleted As SendAreaCompletedEventHandler
        
        '''<remarks/>
        Public Event SendMMSCompleted As SendMMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSmsShortCompleted As SendSmsShortCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckFeeSmsCompleted As CheckFeeSmsCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSms1To1Completed As SendSms1To1CompletedEventHandler
        
        '''<remarks/>
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
    End Class
    
End Namespace
