Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The service addresses of the AFIP web-service clients. The defaults are AFIP's homologation
    ''' services; the program's .config (section LANDELIX.My.MySettings) points them elsewhere.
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
    End Class
End Namespace
