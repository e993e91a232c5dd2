Namespace My

    ''' <summary>
    ''' The part's settings: LiBraSVVAConnectionString is the connection string of the TableAdapters
    ''' (the LiBraS database). The program's configuration may set it; where it gives none, the
    ''' adapters use the database the program opened through SqlConnect.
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
        Public ReadOnly Property LiBraSVVAConnectionString() As String
            Get
                Dim s = CType(Me("LiBraSVVAConnectionString"), String)
                If String.IsNullOrEmpty(s) Then s = Global.Quatero.Basis.Datenbank.SqlConnect.GetConnectionString()
                Return s
            End Get
        End Property
    End Class
End Namespace
