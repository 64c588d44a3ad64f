' Wraps a SOAP service contract for sending SMS, checking credit, prices and delivery, and reading
' the inbox, on top of the WCF ClientBase channel. Each operation comes as a pair. One member
' takes a full request message, implements the SendSoap contract and passes it straight to the
' base class's Channel. A friendly overload builds that message from plain arguments, calls the
' contract member through the interface, and unwraps the result from the response Body.
' Configuration or binding is fixed once in a constructor, and every call after that goes through
' the same Channel.
Option Strict On
Option Explicit On


Namespace ELVEBEX
    
    ''' <summary>
    ''' The client is both a ClientBase over SendSoap and an implementer of SendSoap, so each
    ''' contract method here forwards to the base class's channel proxy rather than talking to the
    ''' network itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SendSoapClient
        Inherits System.ServiceModel.ClientBase(Of SMS_SERVICE.ELVEBEX.SendSoap)
        Implements SMS_SERVICE.ELVEBEX.SendSoap
        
        ''' <summary>
        ''' Without arguments, ClientBase picks its endpoint from the application configuration, so
        ''' this only works when configuration exists for the SendSoap contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The name selects one endpoint element from configuration, which supplies both the
        ''' binding and the address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The binding comes from the named configuration entry, but the string address replaces
        ''' the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the caller has already built the EndpointAddress, for
        ''' example to add identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all: binding and address are both supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level entry point: the caller builds the request wrapper, and any SOAP fault or
        ''' communication error from the channel reaches the caller unchanged, because nothing here
        ''' catches it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSimpleSMS(ByVal request As SMS_SERVICE.ELVEBEX.SendSimpleSMSRequest) As SMS_SERVICE.ELVEBEX.SendSimpleSMSResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.SendSimpleSMS
            Return MyBase.Channel.SendSimpleSMS(request)
        End Function
        
        ''' <summary>
        ''' The recipients go out as an ArrayOfString, so several numbers share one request, and the
        ''' result is likewise an ArrayOfString that is returned as received.
        ''' </summary>
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.ELVEBEX.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As SMS_SERVICE.ELVEBEX.ArrayOfString
            Dim inValue As SMS_SERVICE.ELVEBEX.SendSimpleSMSRequest = New SMS_SERVICE.ELVEBEX.SendSimpleSMSRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.SendSimpleSMSRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            ' Casting Me to SendSoap makes the call reach whichever class member implements the
            ' contract operation, rather than this overload with the same name.
            Dim retVal As SMS_SERVICE.ELVEBEX.SendSimpleSMSResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).SendSimpleSMS(inValue)
            ' Only the result field of the response Body reaches the caller, and the rest of the
            ' response wrapper is dropped.
            Return retVal.Body.SendSimpleSMSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSimpleSMS2(ByVal request As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Request) As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Response Implements SMS_SERVICE.ELVEBEX.SendSoap.SendSimpleSMS2
            Return MyBase.Channel.SendSimpleSMS2(request)
        End Function
        
        ''' <summary>
        ''' Single-recipient variant: the recipient is one string and the reply is one string, in
        ''' place of the arrays used by SendSimpleSMS.
        ''' </summary>
        Public Function SendSimpleSMS2(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            Dim inValue As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Request = New SMS_SERVICE.ELVEBEX.SendSimpleSMS2Request()
            inValue.Body = New SMS_SERVICE.ELVEBEX.SendSimpleSMS2RequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            Dim retVal As SMS_SERVICE.ELVEBEX.SendSimpleSMS2Response = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).SendSimpleSMS2(inValue)
            Return retVal.Body.SendSimpleSMS2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendSms(ByVal request As SMS_SERVICE.ELVEBEX.SendSmsRequest) As SMS_SERVICE.ELVEBEX.SendSmsResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.SendSms
            Return MyBase.Channel.SendSms(request)
        End Function
        
        ''' <summary>
        ''' recId and status are ByRef. Their current values are sent in the request, and then both
        ''' are overwritten with whatever the response carries. For example, a caller passing
        ''' Nothing for both receives the service's record ids and status bytes afterwards, while
        ''' the Integer return value is the separate SendSmsResult.
        ''' </summary>
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to] As SMS_SERVICE.ELVEBEX.ArrayOfString, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId As SMS_SERVICE.ELVEBEX.ArrayOfLong, ByRef status() As Byte) As Integer
            Dim inValue As SMS_SERVICE.ELVEBEX.SendSmsRequest = New SMS_SERVICE.ELVEBEX.SendSmsRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.SendSmsRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            inValue.Body.udh = udh
            ' The inbound values of the ByRef parameters go into the request too, so an array the
            ' caller passes in is sent along with the message.
            inValue.Body.recId = recId
            inValue.Body.status = status
            Dim retVal As SMS_SERVICE.ELVEBEX.SendSmsResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).SendSms(inValue)
            ' The caller's variables are replaced even when the response carries Nothing, so the
            ' arrays passed in are not kept.
            recId = retVal.Body.recId
            status = retVal.Body.status
            Return retVal.Body.SendSmsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendWithDomain(ByVal request As SMS_SERVICE.ELVEBEX.SendWithDomainRequest) As SMS_SERVICE.ELVEBEX.SendWithDomainResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.SendWithDomain
            Return MyBase.Channel.SendWithDomain(request)
        End Function
        
        ''' <summary>
        ''' Like SendSimpleSMS2, with one extra domainName field in the request body; the string
        ''' result is returned without interpretation.
        ''' </summary>
        Public Function SendWithDomain(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String) As String
            Dim inValue As SMS_SERVICE.ELVEBEX.SendWithDomainRequest = New SMS_SERVICE.ELVEBEX.SendWithDomainRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.SendWithDomainRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.to = [to]
            inValue.Body.from = from
            inValue.Body.text = text
            inValue.Body.isflash = isflash
            inValue.Body.domainName = domainName
            Dim retVal As SMS_SERVICE.ELVEBEX.SendWithDomainResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).SendWithDomain(inValue)
            Return retVal.Body.SendWithDomainResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetSmsPrice(ByVal request As SMS_SERVICE.ELVEBEX.GetSmsPriceRequest) As SMS_SERVICE.ELVEBEX.GetSmsPriceResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.GetSmsPrice
            Return MyBase.Channel.GetSmsPrice(request)
        End Function
        
        ''' <summary>
        ''' The two Integer counts are forwarded as given, and the price is computed on the service
        ''' and returned as a Double with no rounding here.
        ''' </summary>
        Public Function GetSmsPrice(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String) As Double
            Dim inValue As SMS_SERVICE.ELVEBEX.GetSmsPriceRequest = New SMS_SERVICE.ELVEBEX.GetSmsPriceRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetSmsPriceRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.irancellCount = irancellCount
            inValue.Body.mtnCount = mtnCount
            inValue.Body.from = from
            inValue.Body.text = text
            Dim retVal As SMS_SERVICE.ELVEBEX.GetSmsPriceResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetSmsPrice(inValue)
            Return retVal.Body.GetSmsPriceResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCredit(ByVal request As SMS_SERVICE.ELVEBEX.GetCreditRequest) As SMS_SERVICE.ELVEBEX.GetCreditResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.GetCredit
            Return MyBase.Channel.GetCredit(request)
        End Function
        
        ''' <summary>
        ''' Only credentials are sent, and the Double credit comes straight from GetCreditResult.
        ''' </summary>
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            Dim inValue As SMS_SERVICE.ELVEBEX.GetCreditRequest = New SMS_SERVICE.ELVEBEX.GetCreditRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetCreditRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As SMS_SERVICE.ELVEBEX.GetCreditResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetCredit(inValue)
            Return retVal.Body.GetCreditResult
        End Function
        
        ''' <summary>
        ''' This contract operation takes and returns plain values, so it has no request wrapper and
        ''' no second overload. It calls the channel directly with the Long id.
        ''' </summary>
        Public Function GetDelivery(ByVal recId As Long) As Integer Implements SMS_SERVICE.ELVEBEX.SendSoap.GetDelivery
            Return MyBase.Channel.GetDelivery(recId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ELVEBEX_SendSoap_GetDelivery2(ByVal request As SMS_SERVICE.ELVEBEX.GetDelivery2Request) As SMS_SERVICE.ELVEBEX.GetDelivery2Response Implements SMS_SERVICE.ELVEBEX.SendSoap.GetDelivery2
            Return MyBase.Channel.GetDelivery2(request)
        End Function
        
        ''' <summary>
        ''' Unlike GetDelivery, the record id here is a String, sent in a wrapped request body, and
        ''' no credentials are included.
        ''' </summary>
        Public Function GetDelivery2(ByVal recId As String) As Integer
            Dim inValue As SMS_SERVICE.ELVEBEX.GetDelivery2Request = New SMS_SERVICE.ELVEBEX.GetDelivery2Request()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetDelivery2RequestBody()
            inValue.Body.recId = recId
            Dim retVal As SMS_SERVICE.ELVEBEX.GetDelivery2Response = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetDelivery2(inValue)
            Return retVal.Body.GetDelivery2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ELVEBEX_SendSoap_GetMultiDelivery(ByVal request As SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequest) As SMS_SERVICE.ELVEBEX.GetMultiDeliveryResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.GetMultiDelivery
            Return MyBase.Channel.GetMultiDelivery(request)
        End Function
        
        ''' <summary>
        ''' Returns the raw Byte array from the response, leaving it to the caller to interpret the
        ''' bytes against the ids it asked about.
        ''' </summary>
        Public Function GetMultiDelivery(ByVal recId As String) As Byte()
            Dim inValue As SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequest = New SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetMultiDeliveryRequestBody()
            inValue.Body.recId = recId
            Dim retVal As SMS_SERVICE.ELVEBEX.GetMultiDeliveryResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetMultiDelivery(inValue)
            Return retVal.Body.GetMultiDeliveryResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ELVEBEX_SendSoap_GetMultiDelivery2(ByVal request As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Request) As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Response Implements SMS_SERVICE.ELVEBEX.SendSoap.GetMultiDelivery2
            Return MyBase.Channel.GetMultiDelivery2(request)
        End Function
        
        ''' <summary>
        ''' Same request shape as GetMultiDelivery, but the statuses come back as an ArrayOfString
        ''' rather than bytes.
        ''' </summary>
        Public Function GetMultiDelivery2(ByVal recId As String) As SMS_SERVICE.ELVEBEX.ArrayOfString
            Dim inValue As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Request = New SMS_SERVICE.ELVEBEX.GetMultiDelivery2Request()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetMultiDelivery2RequestBody()
            inValue.Body.recId = recId
            Dim retVal As SMS_SERVICE.ELVEBEX.GetMultiDelivery2Response = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetMultiDelivery2(inValue)
            Return retVal.Body.GetMultiDelivery2Result
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDeliveries(ByVal request As SMS_SERVICE.ELVEBEX.GetDeliveriesRequest) As SMS_SERVICE.ELVEBEX.GetDeliveriesResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.GetDeliveries
            Return MyBase.Channel.GetDeliveries(request)
        End Function
        
        ''' <summary>
        ''' The parameter order differs from the other overloads, with ids first and credentials
        ''' after. Callers must pass recIds before username and password, and the ArrayOfInt result
        ''' is returned unchanged.
        ''' </summary>
        Public Function GetDeliveries(ByVal recIds As SMS_SERVICE.ELVEBEX.ArrayOfLong, ByVal username As String, ByVal password As String) As SMS_SERVICE.ELVEBEX.ArrayOfInt
            Dim inValue As SMS_SERVICE.ELVEBEX.GetDeliveriesRequest = New SMS_SERVICE.ELVEBEX.GetDeliveriesRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetDeliveriesRequestBody()
            inValue.Body.recIds = recIds
            inValue.Body.username = username
            inValue.Body.password = password
            Dim retVal As SMS_SERVICE.ELVEBEX.GetDeliveriesResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetDeliveries(inValue)
            Return retVal.Body.GetDeliveriesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInboxCount(ByVal request As SMS_SERVICE.ELVEBEX.GetInboxCountRequest) As SMS_SERVICE.ELVEBEX.GetInboxCountResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.GetInboxCount
            Return MyBase.Channel.GetInboxCount(request)
        End Function
        
        ''' <summary>
        ''' isRead is forwarded as a filter flag, and the count is taken as computed by the service.
        ''' </summary>
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            Dim inValue As SMS_SERVICE.ELVEBEX.GetInboxCountRequest = New SMS_SERVICE.ELVEBEX.GetInboxCountRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.GetInboxCountRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.isRead = isRead
            Dim retVal As SMS_SERVICE.ELVEBEX.GetInboxCountResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).GetInboxCount(inValue)
            Return retVal.Body.GetInboxCountResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getMessages(ByVal request As SMS_SERVICE.ELVEBEX.getMessagesRequest) As SMS_SERVICE.ELVEBEX.getMessagesResponse Implements SMS_SERVICE.ELVEBEX.SendSoap.getMessages
            ' Message-level form of getMessages; the friendly overload below builds its request
            ' and calls this member through the SendSoap cast.
            Return MyBase.Channel.getMessages(request)
        End Function
        
        ''' <summary>
        ''' location, from, index and count are forwarded unchanged, so paging and filtering happen
        ''' on the service. The array holds ELVEBEX.MessagesBL, which is a different type from
        ''' Melli_Payamak.MessagesBL and is not assignable to it.
        ''' </summary>
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As SMS_SERVICE.ELVEBEX.MessagesBL()
            Dim inValue As SMS_SERVICE.ELVEBEX.getMessagesRequest = New SMS_SERVICE.ELVEBEX.getMessagesRequest()
            inValue.Body = New SMS_SERVICE.ELVEBEX.getMessagesRequestBody()
            inValue.Body.username = username
            inValue.Body.password = password
            inValue.Body.location = location
            inValue.Body.from = from
            inValue.Body.index = index
            inValue.Body.count = count
            ' As in the other overloads, the interface cast routes the call through the contract
            ' member, which forwards it to the base class's Channel.
            Dim retVal As SMS_SERVICE.ELVEBEX.getMessagesResponse = CType(Me,SMS_SERVICE.ELVEBEX.SendSoap).getMessages(inValue)
            Return retVal.Body.getMessagesResult
        End Function
    End Class
End Namespace
