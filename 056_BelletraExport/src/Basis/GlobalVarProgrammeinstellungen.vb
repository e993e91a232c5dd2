' Named entries wrapped as shared properties of the partial GlobalVar class. Most properties read
' and write through VorgabeStr, VorgabeInt or VorgabeBool, and the getter and setter of each use
' one key, so a value written by the settings program is what the next getter returns. Several
' keys differ from their property names, which matters when looking entries up in the table. Only
' the free-payment-kind permissions come from the registry, and they have no setter. The
' last-update date is kept as formatted text, and a sub copies company data into the
' sender-address properties through their setters.
Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>
    ''' The settings the settings program (010) writes and the other parts read, under their names in
    ''' the settings table (the SMTP ones under the names the program's SMTP client reads); the
    ''' cash desk's free payment kinds are allowed per workstation (registry, section Kasse).
    ''' </summary>
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>
        ''' With no stored label the getter returns "Frei1". The key keeps the spelling Lable, and
        ''' the stored entry must match it exactly.
        ''' </summary>
        Public Shared ReadOnly Property Kasse_Zahlung_Frei1_Lable As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei1_Lable", "Frei1")
            End Get
        End Property

        ''' <summary>
        ''' Same lookup as the first label, with "Frei2" as its fallback.
        ''' </summary>
        Public Shared ReadOnly Property Kasse_Zahlung_Frei2_Lable As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei2_Lable", "Frei2")
            End Get
        End Property

        ''' <summary>
        ''' Unlike the label, this permission comes from the registry through RegistryBool. A label
        ''' can therefore be set centrally while the payment kind stays off on any machine where
        ''' this value is False or missing.
        ''' </summary>
        Public Shared ReadOnly Property Kasse_Zahlung_Frei1_Zugelassen As Boolean
            Get
                Return Quatero.Basis.Registry.RegistryBool.GetSetting(Quatero.Basis.Registry.RegistrySection.Kasse, "Kasse_Zahlung_Frei1_Zugelassen", False)
            End Get
        End Property

        ''' <summary>
        ''' Same registry lookup as the first permission, under its own value name.
        ''' </summary>
        Public Shared ReadOnly Property Kasse_Zahlung_Frei2_Zugelassen As Boolean
            Get
                Return Quatero.Basis.Registry.RegistryBool.GetSetting(Quatero.Basis.Registry.RegistrySection.Kasse, "Kasse_Zahlung_Frei2_Zugelassen", False)
            End Get
        End Property

        ''' <summary>
        ''' Read-only here with fallback False; no setter in this class writes it.
        ''' </summary>
        Public Shared ReadOnly Property DotNetAktiv_Kasse As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_Kasse", False)
            End Get
        End Property

        ''' <summary>
        ''' The property is called Host but reads and writes the key SMTPCLIENT_Server.
        ''' </summary>
        Public Shared Property SMTPCLIENT_Host As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_Server", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_Server", value)
            End Set
        End Property

        ''' <summary>
        ''' Port 25 is returned while no port is stored. The setter passes the integer on as it is
        ''' given.
        ''' </summary>
        Public Shared Property SMTPCLIENT_Port As Integer
            Get
                Return VorgabeInt.GetVorgabewert("SMTPCLIENT_Port", 25)
            End Get
            Set(value As Integer)
                VorgabeInt.SaveVorgabewert("SMTPCLIENT_Port", value)
            End Set
        End Property

        ''' <summary>
        ''' Backed by the key SMTPCLIENT_SSL, not by the property name.
        ''' </summary>
        Public Shared Property SMTPCLIENT_UseSSL As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMTPCLIENT_SSL", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("SMTPCLIENT_SSL", value)
            End Set
        End Property

        ''' <summary>
        ''' Backed by the key SMTPCLIENT_Benutzer.
        ''' </summary>
        Public Shared Property SMTPCLIENT_Username As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_Benutzer", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_Benutzer", value)
            End Set
        End Property

        ''' <summary>
        ''' Backed by the key SMTPCLIENT_Passwort; the text written is the text the getter returns.
        ''' </summary>
        Public Shared Property SMTPCLIENT_Password As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_Passwort", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_Passwort", value)
            End Set
        End Property

        ''' <summary>
        ''' The sender address and the sender display name below are two separate keys; setting one
        ''' leaves the other unchanged.
        ''' </summary>
        Public Shared Property SMTPCLIENT_Absender As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_Absender", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_Absender", value)
            End Set
        End Property

        Public Shared Property SMTPCLIENT_AbsenderName As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_AbsenderName", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_AbsenderName", value)
            End Set
        End Property

        ''' <summary>
        ''' Fallback False while no entry is stored.
        ''' </summary>
        Public Shared Property SMTPCLIENT_KopieAnAbsender As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMTPCLIENT_KopieAnAbsender", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("SMTPCLIENT_KopieAnAbsender", value)
            End Set
        End Property

        Public Shared Property SMTPCLIENT_Signatur As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTPCLIENT_Signatur", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTPCLIENT_Signatur", value)
            End Set
        End Property

        ''' <summary>
        ''' This flag uses the SMTPCLIENT_ prefix, while the client ID and tenant ID that follow are
        ''' stored under keys starting with SMTP_.
        ''' </summary>
        Public Shared Property SMTPCLIENT_UseMicrosoftOauth2 As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMTPCLIENT_UseMicrosoftOauth2", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("SMTPCLIENT_UseMicrosoftOauth2", value)
            End Set
        End Property

        ''' <summary>
        ''' The key prefix is SMTP_, not SMTPCLIENT_.
        ''' </summary>
        Public Shared Property SMTP_MicrosoftOauth2ClientID As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTP_MicrosoftOauth2ClientID", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTP_MicrosoftOauth2ClientID", value)
            End Set
        End Property

        Public Shared Property SMTP_MicrosoftOauth2TenantID As String
            Get
                Return VorgabeStr.GetVorgabewert("SMTP_MicrosoftOauth2TenantID", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("SMTP_MicrosoftOauth2TenantID", value)
            End Set
        End Property

        ''' <summary>
        ''' Four phone-order entries follow: user, password and the two VKN values. Each is its own
        ''' string key with fallback "", stored exactly as set.
        ''' </summary>
        Public Shared Property Bratavan_Phone_Benutzer As String
            Get
                Return VorgabeStr.GetVorgabewert("Bratavan_Phone_Benutzer", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Bratavan_Phone_Benutzer", value)
            End Set
        End Property

        Public Shared Property Bratavan_Phone_Password As String
            Get
                Return VorgabeStr.GetVorgabewert("Bratavan_Phone_Password", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Bratavan_Phone_Password", value)
            End Set
        End Property

        Public Shared Property Bratavan_Phone_VKN As String
            Get
                Return VorgabeStr.GetVorgabewert("Bratavan_Phone_VKN", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Bratavan_Phone_VKN", value)
            End Set
        End Property

        Public Shared Property Bratavan_Phone_VknBratavan As String
            Get
                Return VorgabeStr.GetVorgabewert("Bratavan_Phone_VknBratavan", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Bratavan_Phone_VknBratavan", value)
            End Set
        End Property

        ''' <summary>
        ''' The base and login addresses of the online search are kept as plain strings. Nothing
        ''' here checks their form, and both read as "" until set.
        ''' </summary>
        Public Shared Property OnlineSuche_BratavanBaseURL As String
            Get
                Return VorgabeStr.GetVorgabewert("OnlineSuche_BratavanBaseURL", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("OnlineSuche_BratavanBaseURL", value)
            End Set
        End Property

        Public Shared Property OnlineSuche_BratavanLoginURL As String
            Get
                Return VorgabeStr.GetVorgabewert("OnlineSuche_BratavanLoginURL", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("OnlineSuche_BratavanLoginURL", value)
            End Set
        End Property

        ''' <summary>
        ''' Plain flag, fallback False, written back under the same key.
        ''' </summary>
        Public Shared Property IBUSenden_BWAFormat As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("IBUSenden_BWAFormat", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("IBUSenden_BWAFormat", value)
            End Set
        End Property

        Public Shared Property BarcodeDruckstapel_OhneFrageLöschen As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("BarcodeDruckstapel_OhneFrageLöschen", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("BarcodeDruckstapel_OhneFrageLöschen", value)
            End Set
        End Property

        ''' <summary>
        ''' Seven sender-address strings follow, each with fallback "". Only five of them are filled
        ''' by the copying sub at the end of the class.
        ''' </summary>
        Public Shared Property Buchbutler_Adresse_Name As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Name", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Name", value)
            End Set
        End Property

        Public Shared Property Buchbutler_Adresse_Strasse As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Strasse", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Strasse", value)
            End Set
        End Property

        ''' <summary>
        ''' The copying sub does not touch this entry, so it keeps whatever value it had before.
        ''' </summary>
        Public Shared Property Buchbutler_Adresse_Hausnummer As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Hausnummer", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Hausnummer", value)
            End Set
        End Property

        Public Shared Property Buchbutler_Adresse_PLZ As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_PLZ", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_PLZ", value)
            End Set
        End Property

        Public Shared Property Buchbutler_Adresse_Ort As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Ort", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Ort", value)
            End Set
        End Property

        Public Shared Property Buchbutler_Adresse_Land As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Land", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Land", value)
            End Set
        End Property

        ''' <summary>
        ''' Also not set by the copying sub.
        ''' </summary>
        Public Shared Property Buchbutler_Adresse_Telefon As String
            Get
                Return VorgabeStr.GetVorgabewert("Buchbutler_Adresse_Telefon", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("Buchbutler_Adresse_Telefon", value)
            End Set
        End Property

        ''' <summary>The date of the last VLB price reference download (empty: never).</summary>
        Public Shared Property VLBPreisreferenz_LastUpdate As DateTime
            Get
                ' The entry is text. An empty or unparsable entry fails IsDate and yields
                ' DateTime.MinValue, which callers can take as "never".
                Dim Wert As String = VorgabeStr.GetVorgabewert("VLBPreisreferenz_LastUpdate", "")
                ' CDate reads back the year-month-day text the setter writes.
                Return If(IsDate(Wert), CDate(Wert), DateTime.MinValue)
            End Get
            Set(value As DateTime)
                ' The format keeps whole seconds and no offset. Fractions of a second are dropped,
                ' so a value read back can be earlier than the one set by up to a second.
                VorgabeStr.SaveVorgabewert("VLBPreisreferenz_LastUpdate", value.ToString("yyyy-MM-dd HH:mm:ss"))
            End Set
        End Property

        ''' <summary>Takes the company's own address (Firmendaten) as the Buchbutler sender address.</summary>
        Public Shared Sub BuchbutlerAdresseAusFirmierungÜbernehmen()
            ' Each assignment goes through a property setter and saves one entry at once, so a
            ' failure partway leaves the earlier lines already stored. House number and telephone
            ' keep their previous values.
            Buchbutler_Adresse_Name = Quatero.Basis.Firmendaten.Name
            Buchbutler_Adresse_Strasse = Quatero.Basis.Firmendaten.Straße
            Buchbutler_Adresse_PLZ = Quatero.Basis.Firmendaten.PLZ
            Buchbutler_Adresse_Ort = Quatero.Basis.Firmendaten.Ort
            Buchbutler_Adresse_Land = Quatero.Basis.Firmendaten.Land
        End Sub
    End Class
End Namespace
