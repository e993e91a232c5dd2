' Exposes the Belletra settings as shared properties, each getter reading the settings table
' through VorgabeStr, VorgabeBool, VorgabeInt or VorgabeDouble with a default for a missing entry.
' Only the registration object is kept between calls, so a changed setting is seen on the next
' read. Several properties are stored under names that differ from the property name; the string,
' not the property name, decides which entry is read. The VAT helpers build on each other:
' GetMWSTFaktor picks Mwst_Voll or Mwst_Halb, which turn the stored percentages into fractions.
Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>
    ''' Program-wide Belletra settings, read from the settings table (Vorgaben) under their own names
    ''' on each use. Only the settings the Belletra parts call are here.
    ''' </summary>
    Public NotInheritable Class GlobalVar
        ''' <summary>
        ''' Backing field for LiBraSRegistierung; it is Nothing until the first read and after a
        ''' reset.
        ''' </summary>
        Private Shared s_Registrierung As Registrierung

        Private Sub New()
        End Sub

        ''' <summary>The licence as the program holds it; set to Nothing, it is read anew on next use.</summary>
        Public Shared Property LiBraSRegistierung As Registrierung
            Get
                If s_Registrierung Is Nothing Then s_Registrierung = New Registrierung
                Return s_Registrierung
            End Get
            Set(value As Registrierung)
                s_Registrierung = value
            End Set
        End Property

        ''' <summary>The data folder of the program (ProgPfad.DatenPfad).</summary>
        Public Shared ReadOnly Property Datenpfad As String
            Get
                Return Quatero.Basis.App.ProgPfad.DatenPfad
            End Get
        End Property

        ''' <summary>A test installation: nothing is sent to live services.</summary>
        Public Shared ReadOnly Property Modus_KeineLiveDaten As Boolean
            Get
                ' Defaults to False, so an installation without this entry counts as live.
                Return VorgabeBool.GetVorgabewert("Modus_KeineLiveDaten", False)
            End Get
        End Property

        Public Shared ReadOnly Property isEntwicklerPC As Boolean
            Get
                ' A missing entry means False.
                Return VorgabeBool.GetVorgabewert("isEntwicklerPC", False)
            End Get
        End Property

        ''' <summary>The id of this installation of the program (Globals.ProgID).</summary>
        Public Shared ReadOnly Property ProgID As String
            Get
                ' A new Globals object is made on each read, and only its ProgID is taken.
                Return New Quatero.Basis.Globals().ProgID
            End Get
        End Property

        ''' <summary>A setting by its name; a name not yet stored gets DefaultWert.</summary>
        Public Shared Function GetCustomPropertyDefault(Name As String, DefaultWert As String) As String
            ' Any setting name can be read this way, including names without a property of their
            ' own; the value always comes back as text.
            Return VorgabeStr.GetVorgabewert(Name, DefaultWert)
        End Function

        Public Shared ReadOnly Property KundeDefaultLand As String
            Get
                ' The country code is "D" when no entry exists.
                Return VorgabeStr.GetVorgabewert("KundeDefaultLand", "D")
            End Get
        End Property

#Region "Bestandsexport"
        Public Shared ReadOnly Property Artikel_BestandExport_BilderExportieren As Boolean
            Get
                ' The stock-export settings default to False or the empty string, so an
                ' unconfigured export has no server, path or credentials.
                Return VorgabeBool.GetVorgabewert("Artikel_BestandExport_BilderExportieren", False)
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_BestandExport_Server As String
            Get
                Return VorgabeStr.GetVorgabewert("Artikel_BestandExport_Server", "")
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_BestandExport_BilderPfad As String
            Get
                Return VorgabeStr.GetVorgabewert("Artikel_BestandExport_BilderPfad", "")
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_BestandExport_Benutzername As String
            Get
                Return VorgabeStr.GetVorgabewert("Artikel_BestandExport_Benutzername", "")
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_BestandExport_Passwort As String
            Get
                ' The stored text is returned unchanged.
                Return VorgabeStr.GetVorgabewert("Artikel_BestandExport_Passwort", "")
            End Get
        End Property
        ''' <summary>An extra condition (SQL) for the articles of the stock export.</summary>
        Public Shared ReadOnly Property Artikel_BestandExport_CustomFilter As String
            Get
                ' Returned as stored, for the caller to add to its article query.
                Return VorgabeStr.GetVorgabewert("Artikel_BestandExport_CustomFilter", "")
            End Get
        End Property
#End Region

#Region "Verkaufsdaten LgBuch"
        Public Shared ReadOnly Property LgBuch_aktiv As Boolean
            Get
                ' The LgBuch settings default to off or to empty text.
                Return VorgabeBool.GetVorgabewert("LgBuch_aktiv", False)
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_LokalerPfad As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_LokalerPfad", "")
            End Get
        End Property
        Public Shared ReadOnly Property LGBuch_DateiKürzel As String
            Get
                ' This setting name differs in case from the other LgBuch names and is passed on
                ' exactly as written.
                Return VorgabeStr.GetVorgabewert("LGBuch_DateiKürzel", "")
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_Filialnummer As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_Filialnummer", "")
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_Hostname As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_Hostname", "")
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_OnlinePfad As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_OnlinePfad", "")
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_Username As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_Username", "")
            End Get
        End Property
        Public Shared ReadOnly Property LgBuch_Password As String
            Get
                Return VorgabeStr.GetVorgabewert("LgBuch_Password", "")
            End Get
        End Property
#End Region

#Region "Verkaufsdaten MediaControl"
        Public Shared ReadOnly Property MediaControl_aktiv As Boolean
            Get
                ' Defaults to off when no entry exists.
                Return VorgabeBool.GetVorgabewert("MediaControl_aktiv", False)
            End Get
        End Property
        Public Shared ReadOnly Property MediaControl_Hostname As String
            Get
                Return VorgabeStr.GetVorgabewert("MediaControl_Hostname", "")
            End Get
        End Property
        ''' <summary>The export file; [TS] and [SHOPID] in it are replaced.</summary>
        Public Shared ReadOnly Property mediacontrol_LokalerDateiname As String
            Get
                Return VorgabeStr.GetVorgabewert("mediacontrol_LokalerDateiname", "")
            End Get
        End Property
        Public Shared ReadOnly Property mediacontrol_ShopID As String
            Get
                Return VorgabeStr.GetVorgabewert("mediacontrol_ShopID", "")
            End Get
        End Property
        Public Shared ReadOnly Property mediacontrol_Username As String
            Get
                Return VorgabeStr.GetVorgabewert("mediacontrol_Username", "")
            End Get
        End Property
        Public Shared ReadOnly Property mediacontrol_Password As String
            Get
                Return VorgabeStr.GetVorgabewert("mediacontrol_Password", "")
            End Get
        End Property
#End Region
#Region "Kasse"
        ''' <summary>The register signs with a TSE (KassenSichV).</summary>
        Public Shared ReadOnly Property KassenSichV_Aktiv As Boolean
            Get
                ' Defaults to False.
                Return VorgabeBool.GetVorgabewert("KassenSichV_Aktiv", False)
            End Get
        End Property
        Public Shared Property Fiskaly_TssID As String
            Get
                ' Stored under KassenSichV_TssID rather than the property name; the setter writes
                ' the same entry, so a value set here is read back by the getter.
                Return VorgabeStr.GetVorgabewert("KassenSichV_TssID", "")
            End Get
            Set(value As String)
                VorgabeStr.SaveVorgabewert("KassenSichV_TssID", value)
            End Set
        End Property
        Public Shared ReadOnly Property Fiskaly_TssVersion As GlobaleVariablen.TssVersionType
            Get
                ' The enum default is passed as its integer value, and CType turns any stored
                ' integer back into the enum, including numbers that match no member.
                Return CType(VorgabeInt.GetVorgabewert("Fiskaly_TssVersion", GlobaleVariablen.TssVersionType.TssVersionV2), GlobaleVariablen.TssVersionType)
            End Get
        End Property
        ''' <summary>Full and reduced VAT rate as fractions (19 % = 0.19).</summary>
        Public Shared ReadOnly Property Mwst_Voll As Double
            Get
                ' Stored as a percentage: the default 19 gives 19 / 100 = 0.19.
                Return VorgabeDouble.GetVorgabewert("MwSt_voll", 19.0#) / 100
            End Get
        End Property
        Public Shared ReadOnly Property Mwst_Halb As Double
            Get
                ' The default 7 gives 0.07.
                Return VorgabeDouble.GetVorgabewert("MwSt_halb", 7.0#) / 100
            End Get
        End Property
        Public Shared ReadOnly Property Kasse_DisplaySystemName As String
            Get
                Return VorgabeStr.GetVorgabewert("Kasse_DisplaySystemName", "")
            End Get
        End Property
        Public Shared ReadOnly Property ProgrammVersion As String
            Get
                ' Same value as Variablen.ProgrammVersion, the application's product version.
                Return Variablen.ProgrammVersion
            End Get
        End Property
        ''' <summary>The company data (Quatero.Basis.Firmendaten) as one object.</summary>
        Public Shared Function getFirmierung() As Firmierung
            ' Builds a new Firmierung on each call, which takes the company data as it is at that
            ' moment.
            Return Variablen.getFirmierung
        End Function
#End Region
#Region "Bestellung"
        ''' <summary>Address numbers of the two book wholesalers (the settings LiBraSBiblio reads too).</summary>
        Public Shared ReadOnly Property KNV_AdressNr As Integer
            Get
                ' Stored under KNOAdressNr, with 80001 when no entry exists.
                Return VorgabeInt.GetVorgabewert("KNOAdressNr", 80001)
            End Get
        End Property
        Public Shared ReadOnly Property Bratavan_AdressNr As Integer
            Get
                ' Stored under BratavanAdressNr, with 80000 when no entry exists.
                Return VorgabeInt.GetVorgabewert("BratavanAdressNr", 80000)
            End Get
        End Property
        ''' <summary>Orders are collected in a batch order instead of going out at once.</summary>
        Public Shared ReadOnly Property BestellungInStapelbestellung As Boolean
            Get
                ' Defaults to False.
                Return VorgabeBool.GetVorgabewert("BestellungInStapelbestellung", False)
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_DefaultWarenGruppe As String
            Get
                ' Read from the entry DefaultWarenGruppe; empty when unset.
                Return VorgabeStr.GetVorgabewert("DefaultWarenGruppe", "")
            End Get
        End Property
        Public Shared ReadOnly Property Artikel_DefaultWarGrVerwenden As Boolean
            Get
                ' Read from DefaultWarGrVerw and, unlike the other switches here, defaults to
                ' True.
                Return VorgabeBool.GetVorgabewert("DefaultWarGrVerw", True)
            End Get
        End Property
        ''' <summary>Stores a setting under its name (read back by GetCustomPropertyDefault).</summary>
        Public Shared Sub SetCustomProperty(Name As String, Wert As String)
            VorgabeStr.SaveVorgabewert(Name, Wert)
        End Sub
        ''' <summary>VAT of a type (1 full, 2 reduced, others none); with MitEins the factor to add it (1.19).</summary>
        Public Shared Function GetMWSTFaktor(ByVal MWST As Byte, Optional ByVal MitEins As Boolean = False) As Double
            ' Satz stays 0 for any type other than 1 or 2, since the Select Case has no Else.
            Dim Satz As Double
            Select Case MWST
                Case 1 : Satz = Mwst_Voll
                Case 2 : Satz = Mwst_Halb
            End Select
            ' With the default rates, MWST 1 gives 0.19, or 1.19 with MitEins; MWST 2 gives 0.07
            ' or 1.07; MWST 0 gives 0 or 1.
            Return If(MitEins, 1 + Satz, Satz)
        End Function
#End Region
    End Class
End Namespace
