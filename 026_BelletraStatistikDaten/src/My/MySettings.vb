' Holds the part's settings, of which only the connection string DBConnect is declared, and hands
' out one shared instance through Default.
Namespace My

    ''' <summary>
    ''' The part's settings: DBConnect is the connection string, set at run time through
    ''' StatistikConnect.SetDBConnectString.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so that setting reads and writes from several threads
        ''' are serialized.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Being application scoped, the setting has no setter here and starts as the empty string;
        ''' a value can only be stored through the indexer.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property DBConnect() As String
            Get
                Return CType(Me("DBConnect"), String)
            End Get
        End Property
    End Class
End Namespace
