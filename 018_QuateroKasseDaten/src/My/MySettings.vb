' Keeps one shared, synchronized settings object for this assembly and exposes its single value,
' DBConnect, which is read by name from the application settings store. The module hands out the
' same instance as My.Settings.
Namespace My

    ''' <summary>
    ''' The part's settings: DBConnect is the connection string of the register TableAdapters. It is
    ''' set at run time through KasseConnect.SetDBConnectString.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so that concurrent access to setting values is
        ''' serialized; Default and Settings both return this one object.
        ''' </summary>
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
                ' The indexer looks the value up under the property's name.
                Return CType(Me("DBConnect"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Quatero.Kasse.Daten.My.MySettings
            Get
                Return Global.Quatero.Kasse.Daten.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
