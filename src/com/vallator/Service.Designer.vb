Option Strict Off
Option Explicit On


Namespace com.vallator
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private autosmstoemailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Auto1to1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendHttpAutoAnswerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Deliver1RowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeReceiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ArziabiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxTransactionNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmSendsmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private addinphonebookOperationCompleted As System.Threading.SendOrPostCallback
        
        Private myBillOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetwaittrySendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckFeeVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageFormOPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllchargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOpChargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ViberCheckSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VibercheckGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ViberGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ViberSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SantralreportsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SantralsmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessagefromServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReciveMessagein7arrayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private statecityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDataSantralOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetadpROperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FixSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private autorizeasanakOperationCompleted As System.Threading.SendOrPostCallback
        
        Private linkphonebookOperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkurlvalidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ForgetPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private chargeuserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsAsanakOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetsmsRahyabDllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SantralConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SantralDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateCentralOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoneybacktoUseraccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private telegramonoffOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoneybacktoUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WriteXMLSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KillProccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkSendEmailToServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEmailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendAreaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSmsShortOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckFeeSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSms1To1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetuserInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryWithGetidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceivesmsLowLevelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceiveSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteReceivedMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangeReceiveNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SmsTrySendToServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SmsTrySendToServer1To1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageDelivery1to1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessageIds1to1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckValidMobileAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getmsgmagfaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SmsSentToServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SmsSentToServer1To1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShowErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageLengthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnicodeMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendtraffictoUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendRecTocustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Sendtoc1CustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Getsms80OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendDeltoCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendTocus1MobUsesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private vallatorDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeliveryEvent80OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private datagatherOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MatchgraphOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Getdelivery1To1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckDeliverFromServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkSendsmsToServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkSendsmsToServermagfa1To1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckRealDeliveyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckRealDeliveyfortelegramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckRealDeliveyAutoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckRealDelivey2000OperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkSendTimerSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private automailanswerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendmailtoserverOperationCompleted As System.Threading.SendOrPostCallback
        
        Private createsubjectemailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getemailsubjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DivertsmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.SMS_SERVICE_com_vallator_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event autosmstoemailCompleted As autosmstoemailCompletedEventHandler
        
        Public Event Auto1to1Completed As Auto1to1CompletedEventHandler
        
        Public Event SendHttpAutoAnswerCompleted As SendHttpAutoAnswerCompletedEventHandler
        
        Public Event Deliver1RowCompleted As Deliver1RowCompletedEventHandler
        
        Public Event InitializeReceiveCompleted As InitializeReceiveCompletedEventHandler
        
    End Class
    
End Namespace
