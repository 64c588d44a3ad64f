Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.11.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sms.magfa.com/services/urn:SOAPSmsQueue")>  _
        Public ReadOnly Property SMS_SERVICE_com_magfa_sms_SoapSmsQueuableImplementationService() As String
            Get
                Return CType(Me("SMS_SERVICE_com_magfa_sms_SoapSmsQueuableImplementationService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.panelesms.com/post/send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_panelesms_www_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_com_panelesms_www_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://89.165.118.128:8086/service.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_SymeRen_SMSPanel() As String
            Get
                Return CType(Me("SMS_SERVICE_SymeRen_SMSPanel"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://parsasms.com/webservice/v2.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_parsasms_v2() As String
            Get
                Return CType(Me("SMS_SERVICE_com_parsasms_v2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.iran-payamak.com/post/send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_iran_payamak_www_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_com_iran_payamak_www_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://webservice.negins.com/Service.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_negins_webservice_Service() As String
            Get
                Return CType(Me("SMS_SERVICE_com_negins_webservice_Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://vallator.com/webservice/service.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_vallator_Service() As String
            Get
                Return CType(Me("SMS_SERVICE_com_vallator_Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://tellsms.ir/API/SendSMS.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_tellsms_SendSMS() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_tellsms_SendSMS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://messagingws.sornasms.com/SendSMS.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_sornasms_messagingws_SendSMS() As String
            Get
                Return CType(Me("SMS_SERVICE_com_sornasms_messagingws_SendSMS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.payamak-panel.com/post/Send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_mellPayamak_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_mellPayamak_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sms1000.ir/WebService/smspro.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_sms1000_smspro() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_sms1000_smspro"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sms.ahoorasms.ir/SMSWS/soapwebservice.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_parapayamak_sms_SOAPWebService() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_parapayamak_sms_SOAPWebService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://87.107.121.52/post/send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_GreenLand_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_GreenLand_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://87.107.121.52/post/IncomingMessages.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_GreenLandIncoming_IncomingMessages() As String
            Get
                Return CType(Me("SMS_SERVICE_GreenLandIncoming_IncomingMessages"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.tsms.ir/soapWSDL/")>  _
        Public ReadOnly Property SMS_SERVICE_ir_tsms_www_tsmsSoapService() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_tsms_www_tsmsSoapService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.kavenegar.com/soap/v1.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_kavenegar_api_v1() As String
            Get
                Return CType(Me("SMS_SERVICE_com_kavenegar_api_v1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://rahyabbulk.ir/WebService/sms.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_rahyabbulk_sms() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_rahyabbulk_sms"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://new.payamsms.com:443/services/v2/index.php")>  _
        Public ReadOnly Property SMS_SERVICE_com_payamsms_beta_JaxRpcMessagingServiceService() As String
            Get
                Return CType(Me("SMS_SERVICE_com_payamsms_beta_JaxRpcMessagingServiceService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://webservice.0098sms.com/service.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_com_sms98_webservice_Service() As String
            Get
                Return CType(Me("SMS_SERVICE_com_sms98_webservice_Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://188.0.240.110/api/select")>  _
        Public ReadOnly Property SMS_SERVICE_radcom_ippanel_smsserver() As String
            Get
                Return CType(Me("SMS_SERVICE_radcom_ippanel_smsserver"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://p.1000sms.ir/Post/Send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_smsonline_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_smsonline_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ws.adpdigital.com/services/MessagingService")>  _
        Public ReadOnly Property SMS_SERVICE_com_adpdigital_ws_JaxRpcMessagingServiceService() As String
            Get
                Return CType(Me("SMS_SERVICE_com_adpdigital_ws_JaxRpcMessagingServiceService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.afe.ir/WebService/V5/BoxService.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_afe_www_BoxService() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_afe_www_BoxService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.afe.ir/WebService/Inboxservice.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_afe_Inbox_InboxService() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_afe_Inbox_InboxService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/armaghan/api")>  _
        Public ReadOnly Property ArmaghanUrl() As String
            Get
                Return CType(Me("ArmaghanUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.iransmsservice.com/v2/send/verify")>  _
        Public ReadOnly Property IranSmsServiceVerifyUrl() As String
            Get
                Return CType(Me("IranSmsServiceVerifyUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.iransmsservice.com/v2/sms/send/simple")>  _
        Public ReadOnly Property IranSmsServiceSimpleUrl() As String
            Get
                Return CType(Me("IranSmsServiceSimpleUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://panel.asanak.com/webservice/v1rest/sendsms")>  _
        Public ReadOnly Property AsanakSendSmsUrl() As String
            Get
                Return CType(Me("AsanakSendSmsUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://panel.asanak.com/webservice/v1rest/msgstatus")>  _
        Public ReadOnly Property AsanakMsgStatusUrl() As String
            Get
                Return CType(Me("AsanakMsgStatusUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.linepayamak.ir/post/send.asmx")>  _
        Public ReadOnly Property SMS_SERVICE_ir_linepayamak_www_Send() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_linepayamak_www_Send"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://tabasms.ir/class/sms/webservice/server.php")>  _
        Public ReadOnly Property SMS_SERVICE_ir_tabasms_SmsPanelWebservice() As String
            Get
                Return CType(Me("SMS_SERVICE_ir_tabasms_SmsPanelWebservice"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SMS_SERVICE.My.MySettings
            Get
                Return Global.SMS_SERVICE.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
