' Address-screen settings as shared properties of the partial GlobalVar class. Each getter fetches
' a named entry through VorgabeBool or VorgabeStr on every access, and the class keeps no copy of
' its own, so a changed entry shows at the next read. Flags pass False and the password passes ""
' as the fallback to GetVorgabewert. Only Zeiterfassung_Passwort has a setter; it writes through
' VorgabeStr.SaveVorgabewert under the same key its getter reads.
Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>The settings the address screens read.</summary>
    Partial Public NotInheritable Class GlobalVar
        Public Shared ReadOnly Property Adressen_FiBuKontoAutomatischVergeben As Boolean
            Get
                ' The key string matches the property name here. Renaming the property is
                ' harmless, but changing the string points the property at a different entry in
                ' the settings table.
                Return VorgabeBool.GetVorgabewert("Adressen_FiBuKontoAutomatischVergeben", False)
            End Get
        End Property
        ''' <summary>Invoices are opened in the program itself, not in the Access front end.</summary>
        Public Shared ReadOnly Property DotNetAktiv_Rechnung As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_Rechnung", False)
            End Get
        End Property
        Public Shared ReadOnly Property DotNetAktiv_Verlagszusammenschluss As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_Verlagszusammenschluss", False)
            End Get
        End Property
        Public Shared ReadOnly Property FenraRaBuchhandlungModusAktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("FenraRaBuchhandlungModusAktiv", False)
            End Get
        End Property
        ''' <summary>
        ''' This flag and the local-interface flag below are separate keys. The SMTP connection
        ''' values themselves are read and written by the SMTPCLIENT_ properties in the
        ''' settings-program partial of this class.
        ''' </summary>
        Public Shared ReadOnly Property SMTPCLIENT_Aktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMTPCLIENT_Aktiv", False)
            End Get
        End Property
        Public Shared ReadOnly Property SMTPCLIENT_LOCAL_SchnittstelleAktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMTPCLIENT_LOCAL_SchnittstelleAktiv", False)
            End Get
        End Property
        ''' <summary>Screen-reader mode: the focus goes straight to the first field of a form.</summary>
        Public Shared ReadOnly Property BlindenModus As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("BlindenModus", False)
            End Get
        End Property
        Public Shared ReadOnly Property SMS_Modul_Aktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("SMS_Modul_Aktiv", False)
            End Get
        End Property
        ''' <summary>Password of the staff time records; empty asks for none.</summary>
        Public Shared Property Zeiterfassung_Passwort As String
            Get
                Return VorgabeStr.GetVorgabewert("Zeiterfassung_Passwort", "")
            End Get
            Set(value As String)
                ' The value is stored as given. Setting "" stores an empty password, which the
                ' getter then returns just as it does when the entry is absent.
                VorgabeStr.SaveVorgabewert("Zeiterfassung_Passwort", value)
            End Set
        End Property
        ''' <summary>The branch module (version 2) runs, and whether it matches the interests.</summary>
        Public Shared ReadOnly Property Filialmodul_V2 As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Filialmodul_V2", False)
            End Get
        End Property
        ''' <summary>
        ''' The property name carries a bln prefix that the key does not. The stored entry is
        ''' FILIALMOD2_InteressenAbgleich, so searching the settings table for the property name
        ''' finds nothing.
        ''' </summary>
        Public Shared ReadOnly Property blnFILIALMOD2_InteressenAbgleich As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("FILIALMOD2_InteressenAbgleich", False)
            End Get
        End Property
    End Class
End Namespace
