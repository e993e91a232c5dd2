Namespace My

    ''' <summary>
    ''' The part's settings: the connection string of the invoice data context (RechnungDataContext)
    ''' when it is made without one.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the single instance so that access from several threads is locked;
        ''' Default always hands out this same wrapped object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Application scoped, so the value comes from the configuration file and the property has
        ''' no setter; without a configured entry the DefaultSettingValue attribute supplies it.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property librasFilialmodulTestConnectionString1() As String
            Get
                Return CType(Me("librasFilialmodulTestConnectionString1"), String)
            End Get
        End Property
    End Class
End Namespace
