Namespace My

    ''' <summary>
    ''' The part's settings: DBConnect is the connection string of the TableAdapters. It is set at
    ''' run time through KasseConnect.SetDBConnectString.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property DBConnect() As String
            Get
                Return CType(Me("DBConnect"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Belletra.POS.My.MySettings
            Get
                Return Global.Belletra.POS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace Global.Quatero.Kasse.Daten.My
    ''' <summary>
    ''' The register TableAdapters built here from 018_QuateroKasseDaten (one of them names its settings
    ''' with the full name of that part): the same settings as this part's.
    ''' </summary>
    Friend NotInheritable Class MySettings
        Public Shared ReadOnly Property [Default]() As Global.Belletra.POS.My.MySettings
            Get
                Return Global.Belletra.POS.My.MySettings.Default
            End Get
        End Property
    End Class
End Namespace
