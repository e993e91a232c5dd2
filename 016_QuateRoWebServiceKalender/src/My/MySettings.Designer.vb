Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' The addresses the service proxies start with. ServiceInit then sets the address of the server
    ''' number that the caller passes (1: a web server on this machine).
    ''' </summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/SHKConnect/Kalender.asmx")>  _
        Public ReadOnly Property QuateRo_WebService_Kalender_KalenderSOAP_Kalenderschnittstelle() As String
            Get
                Return CType(Me("QuateRo_WebService_Kalender_KalenderSOAP_Kalenderschnittstelle"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/SHKConnect/Maps.asmx")>  _
        Public ReadOnly Property QuateRo_WebService_Kalender_MapsSOAP_Maps_Schnittstelle() As String
            Get
                Return CType(Me("QuateRo_WebService_Kalender_MapsSOAP_Maps_Schnittstelle"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/SHKConnect/Kalender.asmx")>  _
        Public ReadOnly Property Evrovan_Kalender_KalenderApi() As String
            Get
                Return CType(Me("Evrovan_Kalender_KalenderApi"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/SHKConnect/Maps.asmx")>  _
        Public ReadOnly Property Evrovan_Kalender_MapsApi() As String
            Get
                Return CType(Me("Evrovan_Kalender_MapsApi"),String)
            End Get
        End Property
    End Class
End Namespace
