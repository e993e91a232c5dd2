Namespace My
    ''' <summary>
    ''' The part's settings (app.config section LiBraSBiblio.My.MySettings): the addresses of the
    ''' wholesalers' SOAP services. A host or a test can point them at another server.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>Catalogue service of the Bratavan wholesaler (Bratavan.Katalog, whose constructor takes it
        ''' as its address and throws on an empty one; the default is GALRIVIK's).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8087/webservice/soap/katalog")>
        Public Property LiBraSBiblio_Bratavan_Katalog() As String
            Get
                Return CType(Me("LiBraSBiblio_Bratavan_Katalog"), String)
            End Get
            Set(value As String)
                Me("LiBraSBiblio_Bratavan_Katalog") = value
            End Set
        End Property

        ''' <summary>SOAP 1.1 endpoint of the KNV web service (clsKNVAPI).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://ws.pcbis.de/knv-2.0/services/KNVWebService.KNVSoap11EndPoint/")>
        Public Property LiBraSBiblio_KNVWebService() As String
            Get
                Return CType(Me("LiBraSBiblio_KNVWebService"), String)
            End Get
            Set(value As String)
                Me("LiBraSBiblio_KNVWebService") = value
            End Set
        End Property
    End Class
End Namespace
