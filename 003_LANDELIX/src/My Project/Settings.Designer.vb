Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The service addresses of the AFIP web-service clients: AFIP's homologation services, and for
    ''' WSAA and WSFEv1 also the production ones (BIWSFEV1.ModoProduccion). The program's .config
    ''' (section LANDELIX.My.MySettings) points them elsewhere.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wsaahomo.afip.gov.ar/ws/services/LoginCms")>
        Public ReadOnly Property LANDELIX_ar_gov_afip_wsaahomo_LoginCMSService() As String
            Get
                Return CType(Me("LANDELIX_ar_gov_afip_wsaahomo_LoginCMSService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wswhomo.afip.gov.ar/WSCDC/service.asmx")>
        Public ReadOnly Property LANDELIX_serviceReference1_Service() As String
            Get
                Return CType(Me("LANDELIX_serviceReference1_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wsaa.afip.gov.ar/ws/services/LoginCms")>
        Public ReadOnly Property LANDELIX_ar_gov_afip_wsaa_LoginCMSService() As String
            Get
                Return CType(Me("LANDELIX_ar_gov_afip_wsaa_LoginCMSService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wswhomo.afip.gov.ar/wsfev1/service.asmx")>
        Public ReadOnly Property LANDELIX_ar_gov_afip_wswhomo_Service() As String
            Get
                Return CType(Me("LANDELIX_ar_gov_afip_wswhomo_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios1.afip.gov.ar/wsfev1/service.asmx")>
        Public ReadOnly Property LANDELIX_ar_gov_afip_servicios1_Service() As String
            Get
                Return CType(Me("LANDELIX_ar_gov_afip_servicios1_Service"), String)
            End Get
        End Property
    End Class
End Namespace
