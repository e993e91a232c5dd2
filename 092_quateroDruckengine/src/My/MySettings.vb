' Gives the print engine's code one shared settings object through My.Settings, whose only
' setting, DBConnect, carries the database connection string.
Namespace My

    ''' <summary>
    ''' The print engine's settings: DBConnect, the connection string that
    ''' evrovanDruckengine.SetDBConnectString writes.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' The synchronized wrapper lets several threads use the single instance without corrupting
        ''' settings values.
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
                ' Reads the value through the indexer. If nothing has been written, it returns the
                ' empty default from the attribute above.
                Return CType(Me("DBConnect"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        ''' <summary>
        ''' Returns the same Default instance on every access, so a value written once is seen
        ''' everywhere.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.quatero.Druckengine.My.MySettings
            Get
                Return Global.quatero.Druckengine.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
