' Holds the part's settings in one shared, synchronized instance that the module property
' My.Settings hands out, so every reader of DBConnect sees the value written last.
Namespace My

    ''' <summary>
    ''' The part's settings: DBConnect is the connection string of the TableAdapters, set at run time
    ''' through clsVorgaben.SetDBConnectString.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so its indexer can be read and written from several
        ''' threads.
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
        Public Property DBConnect() As String
            Get
                Return CType(Me("DBConnect"), String)
            End Get
            Set(value As String)
                ' DBConnect is application-scoped, so a value set here lives only in memory for
                ' this process, and Save does not write it back to the configuration file.
                Me("DBConnect") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Quatero.Projektauftrag.Datenzugriff.My.MySettings
            Get
                Return Global.Quatero.Projektauftrag.Datenzugriff.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
