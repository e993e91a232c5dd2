' Holds the Datanorm import settings for one dealer, keyed by the dealer number passed to the
' constructor. Construction first derives the source directory from the dealer's Händler row, with
' registry fallbacks. It then loads the remaining options from the registry, the global defaults
' and that same row. Most properties only read or write their field. SourceVerzeichnis and
' KundenNrBeiHändler also write their value back to the Händler row at once, keyed by the current
' dealer number. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class DatanormVorgaben

    ''' <summary>
    ''' Dealer number. Every Händler query and update in the class filters on Nummer equal to it,
    ''' with single quotes doubled so the SQL literal stays intact.
    ''' </summary>
    Dim m_HKZ As String
    Dim m_LagerLöschen As Boolean
    Dim m_LohnMinutenErsetzen As Boolean
    Dim m_KurztextÄndern As Boolean
    Dim m_FaktorLohnÄndern As Double
    Dim m_GesperrtePreiseNichtÄndern As Boolean
    Dim m_MatchcodeÄndern As Boolean
    Dim m_MitHistorie As Boolean
    Dim m_ProzAbweichung As Double
    Dim m_RechnerName As String
    Dim m_PfadLokal As String
    Dim m_PfadServer As String
    Dim m_SätzeÜbernehmen As Boolean
    Dim m_SourceVerzeichnis As String
    Dim m_VorEinspielenLöschen As Boolean
    Dim m_DatanormDatei As String
    Dim m_DatanormDateiMitPfad As String
    ''' <summary>
    ''' Read from the registry on each load with a default of True. Unlike most options, it is never
    ''' taken from the Händler row.
    ''' </summary>
    Property VorEinspielenPrüfen As Boolean
    Dim m_KundenNummer As String
    ''' <summary>
    ''' Reloads the options for the current dealer number, for example after Hkz has been changed.
    ''' SourceVerzeichnis is not derived again here.
    ''' </summary>
    Public Sub VorgabenNachlesen()
        DatanormVorgabenLesen()
    End Sub

#Region "PRIVATE FUNKTIONEN"

    Private Function DatanormPfadErmitteln() As String
        ' Reads the one column for the dealer, and a null result becomes an empty string through
        ' NZ.
        Dim ret As String = UtilString.NZ(DatenHandling_Tools.SqlConnector.DLookUp("DatanormPfad", "Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'"), "")
        ' An empty or missing DatanormPfad falls back to the registry entry CDPfad, and then to
        ' C:\QUATERO.
        If UtilString.IsStringLeer(ret) Then
            Dim rs As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Datanorm)
            ret = rs.GetSetting("CDPfad", "C:\QUATERO")
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Loads the options in layers: registry and global defaults first, then the dealer row
    ''' overrides the row-backed fields when a matching row is found.
    ''' </summary>
    Private Sub DatanormVorgabenLesen()
        Dim rb As New Quatero.Basis.Registry.RegistryBool(Quatero.Basis.Registry.RegistrySection.Datanorm)
        Dim rd As New Quatero.Basis.Registry.RegistryDouble(Quatero.Basis.Registry.RegistrySection.Datanorm)
        Dim rs As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Datanorm)
        Dim glo As New Quatero.Basis.Globals
        ' The registry default of 1 only survives when no dealer row exists. Otherwise the row
        ' value replaces it, and a null column gives 0, not 1.
        m_FaktorLohnÄndern = rd.GetSetting("Data_FaktorLohn", 1)
        m_PfadLokal = VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer
        m_PfadServer = VorgabenVerwalten.globalVorgaben.Datanorm_PfadServer

        Dim dataX As System.Data.DataTable
        dataX = DatenHandling_Tools.SqlConnector.GetData("SELECT * FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'")
        ' Reset to True on every load, so a value set before VorgabenNachlesen is lost.
        m_SätzeÜbernehmen = True
        VorEinspielenPrüfen = rb.GetSetting("DatanormVorEinspielenPrüfen", True)
        If UtilInt.NZ(dataX.Rows.Count) > 0 Then
            m_ProzAbweichung = UtilDouble.NZ(dataX.Rows(0)("ProzAbweichung"), 0)
            m_LagerLöschen = UtilBool.NZ(dataX.Rows(0)("Data_LagerLöschen"), 0)
            m_LohnMinutenErsetzen = UtilBool.NZ(dataX.Rows(0)("Data_LohnMinutenErsetzen"), 0)
            m_KurztextÄndern = UtilBool.NZ(dataX.Rows(0)("Data_KurztextÄndern"), 0)
            m_FaktorLohnÄndern = UtilDouble.NZ(dataX.Rows(0)("Data_FaktorLohnÄndern"), 0)
            m_GesperrtePreiseNichtÄndern = UtilBool.NZ(dataX.Rows(0)("Data_GesperrtePreiseNichtÄndern"), 0)
            m_MatchcodeÄndern = UtilBool.NZ(dataX.Rows(0)("Data_MatchcodeÄndern"), 0)
            m_MitHistorie = UtilBool.NZ(dataX.Rows(0)("Data_MitHistorie"), 0)
            ' RechnerName is only filled when the dealer row exists.
            m_RechnerName = glo.ProgID
            ' Assigned through the property rather than the field, so each load also writes
            ' NummerBeiLieferant back to the same row.
            KundenNrBeiHändler = UtilString.NZ(dataX.Rows(0)("NummerBeiLieferant"), "")
        Else
            ' When no row matches, only a message is shown. The row-backed fields keep their
            ' previous values, which on first construction are the type defaults (False, 0,
            ' Nothing).
            EvrovanMsgBox.Show("Der angegebene Händler konnte nicht gefunden werden", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

#End Region

    Property DatanormDateiMitPfad() As String
        Get
            Return m_DatanormDateiMitPfad
        End Get
        Set(ByVal Value As String)
            m_DatanormDateiMitPfad = Value
        End Set
    End Property

    Property VorEinspielenLöschen() As Boolean
        Get
            Return m_VorEinspielenLöschen
        End Get
        Set(ByVal Value As Boolean)
            m_VorEinspielenLöschen = Value
        End Set
    End Property

    Property DatanormDatei() As String
        Get
            Return m_DatanormDatei
        End Get
        Set(ByVal Value As String)
            m_DatanormDatei = Value
        End Set
    End Property

    Property SourceVerzeichnis() As String
        Get
            Return m_SourceVerzeichnis
        End Get
        Set(Value As String)
            ' Setting the directory also stores it as DatanormPfad in the dealer row, so
            ' DatanormPfadErmitteln returns it the next time an instance is built for that dealer.
            m_SourceVerzeichnis = Value
            Dim sql As New Quatero.Basis.Datenbank.SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            sql.AddFeldWithValue("DatanormPfad", UtilString.NZ(m_SourceVerzeichnis))
            sql.Execute()
        End Set
    End Property

    Property SätzeÜbernehmen() As Boolean
        Get
            Return m_SätzeÜbernehmen
        End Get
        Set(ByVal Value As Boolean)
            m_SätzeÜbernehmen = Value
        End Set
    End Property

    Property PfadServer() As String
        Get
            Return m_PfadServer
        End Get
        Set(ByVal Value As String)
            m_PfadServer = Value
        End Set
    End Property

    Property PfadLokal() As String
        Get
            Return m_PfadLokal
        End Get
        Set(ByVal Value As String)
            m_PfadLokal = Value
        End Set
    End Property

    Property RechnerName() As String
        Get
            Return m_RechnerName
        End Get
        Set(ByVal Value As String)
            m_RechnerName = Value
        End Set
    End Property

    Property ProzAbweichung() As Double
        Get
            Return m_ProzAbweichung
        End Get
        Set(ByVal Value As Double)
            m_ProzAbweichung = Value
        End Set
    End Property

    Property MitHistorie() As Boolean
        Get
            Return m_MitHistorie
        End Get
        Set(ByVal Value As Boolean)
            m_MitHistorie = Value
        End Set
    End Property

    Property MatchcodeÄndern() As Boolean
        Get
            Return m_MatchcodeÄndern
        End Get
        Set(ByVal Value As Boolean)
            m_MatchcodeÄndern = Value
        End Set
    End Property

    Property GesperrtePreiseNichtÄndern() As Boolean
        Get
            Return m_GesperrtePreiseNichtÄndern
        End Get
        Set(ByVal Value As Boolean)
            m_GesperrtePreiseNichtÄndern = Value
        End Set
    End Property

    Property Hkz() As String
        Get
            Return m_HKZ
        End Get
        Set(ByVal Value As String)
            ' Changing the number reloads nothing, so call VorgabenNachlesen afterwards. Later
            ' writes from SourceVerzeichnis and KundenNrBeiHändler go to the new dealer's row.
            m_HKZ = Value
        End Set
    End Property

    Property LagerLöschen() As Boolean
        Get
            Return m_LagerLöschen
        End Get
        Set(ByVal Value As Boolean)
            m_LagerLöschen = Value
        End Set
    End Property

    Property LohnMinutenErsetzen() As Boolean
        Get
            Return m_LohnMinutenErsetzen
        End Get
        Set(ByVal Value As Boolean)
            m_LohnMinutenErsetzen = Value
        End Set
    End Property

    Property KurztextÄndern() As Boolean
        Get
            Return m_KurztextÄndern
        End Get
        Set(ByVal Value As Boolean)
            m_KurztextÄndern = Value
        End Set
    End Property

    Property FaktorLohnÄndern() As Double
        Get
            Return m_FaktorLohnÄndern
        End Get
        Set(ByVal Value As Double)
            m_FaktorLohnÄndern = Value
        End Set
    End Property

    Property KundenNrBeiHändler() As String
        Get
            Return m_KundenNummer
        End Get
        Set(Value As String)
            ' The field is updated before the write, and the database receives the NZ-normalised
            ' value, so reading the property right away returns the raw assigned value.
            m_KundenNummer = Value
            Dim sql As New Quatero.Basis.Datenbank.SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            sql.AddFeldWithValue("NummerBeiLieferant", UtilString.NZ(m_KundenNummer))
            sql.Execute()
        End Set
    End Property

    Public Sub New(ByVal Hkz As String)
        ' Must be set first, because both following calls query the Händler table by it.
        m_HKZ = Hkz
        ' Assigned to the field, not the property, so building an instance does not write
        ' DatanormPfad back to the row.
        m_SourceVerzeichnis = DatanormPfadErmitteln()
        DatanormVorgabenLesen()
    End Sub

End Class
