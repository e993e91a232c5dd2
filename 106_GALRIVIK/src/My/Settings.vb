Namespace My
    ''' <summary>
    ''' The program's settings (app.config section GALRIVIK.My.MySettings): the addresses of the SOAP
    ''' services it calls. They point at this machine; a host or a test can point them elsewhere.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>Bug report and SMS service (de.quatero.ftp.evrovan).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8080/sql")>
        Public Property LiBraSBibliographie_de_quatero_ftp_evrovan() As String
            Get
                Return CType(Me("LiBraSBibliographie_de_quatero_ftp_evrovan"), String)
            End Get
            Set(value As String)
                Me("LiBraSBibliographie_de_quatero_ftp_evrovan") = value
            End Set
        End Property

        ''' <summary>Catalogue service of Bratavan and Könemann (clsBratavanApi).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8087/webservice/soap/katalog")>
        Public Property GALRIVIK_Bratavan_Katalog() As String
            Get
                Return CType(Me("GALRIVIK_Bratavan_Katalog"), String)
            End Get
            Set(value As String)
                Me("GALRIVIK_Bratavan_Katalog") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    ''' <summary>My.Settings: the settings above.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.GALRIVIK.My.MySettings
            Get
                Return Global.GALRIVIK.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
