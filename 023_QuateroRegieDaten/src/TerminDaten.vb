' Holds one appointment from the KT_ABA_Termin table, keyed by Nummer plus a two-digit LfdNr, and
' moves it between the object and the database. Reading by order GUID or by Nummer/LfdNr copies
' the first matching row into the properties; reading by Nummer/LfdNr writes the current values
' when no row exists. Schreiben inserts or updates depending on whether the key is found, and can
' then pass Nummer to a PDA_LINK for a device. Deletion is delegated to a Daten object carrying
' the same key.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen.UtilBool
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.FormsCore
Imports Quatero.DokumentenArt
Imports Quatero.Dokumente
Imports Quatero.Docbox
Imports Quatero.Dokumente.DokumentenVerwaltung
Imports Quatero.Adressen.Allgemein
Imports Quatero.Druckengine.Interfaces
Imports Quatero.Regie_Utilities
Imports Quatero.WebService.TelbeNia
Imports System.Data.SqlClient


Public Class TerminDaten

    ''' <summary>
    ''' Backing value of LfdNr, stored already normalised by the setter.
    ''' </summary>
    Private m_LfdNr As String

#Region "Eigenschaften"
    Public Property Nummer As String = ""
    Public Property LfdNr As String
        Get
            ' Adding 100 before taking the last two characters zero-pads the value: "3" becomes
            ' 103 and then "03", and "12" becomes 112 and then "12".
            Return UtilString.Right(CStr(UtilInt.NZ(m_LfdNr) + 100), 2)
        End Get
        Set(AuftragsNr As String)
            ' The same normalisation is applied on the way in, so "7" is stored as "07"; values of
            ' 100 or more keep only their last two digits, so 105 becomes "05".
            m_LfdNr = UtilString.Right(CStr(UtilInt.NZ(AuftragsNr) + 100), 2)
        End Set
    End Property
    Public Property Monteur As String = ""
    Public Property Termin As String = ""
    Public Property Zeit As String = ""
    Public Property ArbeitsauftragBemerkung As String = ""
    Public Property Erteilt_Am As Date
    Public Property Erteilt_Durch As String = ""
    Public Property Erteilt_Wie As String = ""
    Public Property VorherAnrufen As Boolean
    Public Property Zeitspanne As String
    Public Property AngestelltenNr As Integer
    Public Property Termin_Dauer As Double
    Public Property Termin_Art As Integer
    Public Property AuftragGUID As String = ""
    Public Property DurchgeführteArbeiten As String = ""
    ''' <summary>
    ''' When False, Lesen(AuftragsGUID) stays silent instead of showing a message for a missing
    ''' appointment.
    ''' </summary>
    Public Property MitMeldungen As Boolean = True
#End Region
#Region "Methoden"
    ''' <summary>
    ''' Resets to the defaults used for an empty key; AuftragGUID, DurchgeführteArbeiten and
    ''' MitMeldungen keep their current values.
    ''' </summary>
    Private Sub Init()
        Nummer = ""
        LfdNr = "01"
        Monteur = ""
        Termin = ""
        Zeit = ""
        ArbeitsauftragBemerkung = ""
        Erteilt_Am = Now
        Erteilt_Durch = ""
        Erteilt_Wie = ""
        VorherAnrufen = False
        Zeitspanne = ""
        AngestelltenNr = 0
        Termin_Dauer = 0
        Termin_Art = 0

    End Sub

    ''' <summary>
    ''' Reads only the first row, so callers check Rows.Count beforehand because Rows(0) throws on
    ''' an empty table. A missing Erteilt_Am falls back to the current time.
    ''' </summary>
    Private Sub FelderEinlesen(dt As DataTable)
        Nummer = UtilString.NZ(dt.Rows(0).Item("Nummer"))
        LfdNr = UtilString.NZ(dt.Rows(0).Item("LfdNr"))
        Monteur = UtilString.NZ(dt.Rows(0).Item("Monteur"))
        Termin = UtilString.NZ(dt.Rows(0).Item("Termin"))
        Zeit = UtilString.NZ(dt.Rows(0).Item("Zeit"))
        ArbeitsauftragBemerkung = UtilString.NZ(dt.Rows(0).Item("ArbeitsauftragBemerkung"))
        Erteilt_Am = UtilDate.NZ(dt.Rows(0).Item("Erteilt_Am"), Now)
        Erteilt_Wie = UtilString.NZ(dt.Rows(0).Item("Erteilt_Wie"))
        Erteilt_Durch = UtilString.NZ(dt.Rows(0).Item("Erteilt_Durch"))
        VorherAnrufen = UtilBool.NZ(dt.Rows(0).Item("VorherAnrufen"))
        Zeitspanne = UtilString.NZ(dt.Rows(0).Item("Zeitspanne"))
        AngestelltenNr = UtilInt.NZ(dt.Rows(0).Item("AngestelltenNr"))
        Termin_Dauer = UtilDouble.NZ(dt.Rows(0).Item("Termin_Dauer"))
        Termin_Art = UtilInt.NZ(dt.Rows(0).Item("Termin_Art"))
        AuftragGUID = UtilString.NZ(dt.Rows(0).Item("AuftragGUID"))
        DurchgeführteArbeiten = UtilString.NZ(dt.Rows(0).Item("DurchgeführteArbeiten"))
    End Sub

    ''' <summary>
    ''' Lesen der Termindaten
    ''' </summary>
    ''' <returns>true wenn Daten vorhanden</returns>
    Public Function Lesen(AuftragsGUID As String) As Boolean
        Dim gefunden As Boolean = False

        ' An empty GUID clears the object through Init and returns False without querying the
        ' database.
        If IsStringLeer(AuftragsGUID) = False Then
            Dim dtTermin As DataTable = RegieAuftrag.SqlConnector.GetData("Select * FROM KT_ABA_Termin WHERE AuftragGUID='" & Replace(AuftragsGUID, "'", "''") & "'")
            If dtTermin.Rows.Count > 0 Then
                gefunden = True
                FelderEinlesen(dtTermin)
            Else
                ' The message quotes Nummer and LfdNr, which still hold their values from before
                ' the call because nothing was read.
                If MitMeldungen Then Show("Es wurden keine Termine zu der Nummer gefunden: " & Nummer & ", LaufendeNummer: " & LfdNr)
            End If
        Else
            Init()
        End If

        Return gefunden
    End Function
    ''' <summary>
    ''' Lesen der Termindaten
    ''' </summary>
    Public Sub Lesen()
        If IsStringLeer(Nummer) = False AndAlso IsStringLeer(Nummer) = False Then
            Dim dtTermin As DataTable = RegieAuftrag.SqlConnector.GetData("Select * FROM KT_ABA_Termin WHERE Nummer='" & Replace(Nummer, "'", "''") & "' AND LfdNr='" & LfdNr & "'")
            If dtTermin.Rows.Count > 0 Then
                FelderEinlesen(dtTermin)
            Else
                ' When no row matches, the current properties are stored, so reading an absent key
                ' creates the appointment with those values.
                Schreiben()
            End If

        Else
            Init()
        End If
    End Sub

    ''' <summary>
    ''' Passes the key to a Daten object; AlleTermine is handed on unchanged to TermineLöschen.
    ''' </summary>
    Public Sub Löschen(AlleTermine As Boolean)
        Dim oDaten As New Daten
        oDaten.VorgangsNummer = Nummer
        oDaten.LfdNr = LfdNr

        oDaten.TermineLöschen(AlleTermine)
    End Sub

    Public Sub Schreiben(GeräteNummer As Integer, Optional AnMobilesGerätGesendet As Boolean = False)
        If Not IsStringLeer(Nummer) AndAlso Not IsStringLeer(LfdNr) Then
            Dim SQLData
            ' If no Nummer is found for this key, the record is inserted; otherwise the update is
            ' limited to rows with the same Nummer and LfdNr.
            Dim IstNeuerDatensatz As Boolean = IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "KT_ABA_Termin", "Nummer='" & Replace(Nummer, "'", "''") & "' AND LfdNr='" & LfdNr & "'"))
            If IstNeuerDatensatz = True Then
                SQLData = New SqlShortInsert("KT_ABA_Termin")
            Else
                SQLData = New SqlShortUpdate("KT_ABA_Termin", "Nummer='" & Replace(Nummer, "'", "''") & "' AND LfdNr='" & LfdNr & "'")
            End If

            SQLData.AddFeldWithValue("Nummer", Nummer)
            SQLData.AddFeldWithValue("LfdNr", LfdNr)
            SQLData.AddFeldWithValue("Termin", UtilString.NZ(Termin))
            SQLData.AddFeldWithValue("Monteur", UtilString.NZ(Monteur))
            SQLData.AddFeldWithValue("Zeit", UtilString.NZ(Zeit))
            SQLData.AddFeldWithValue("ArbeitsauftragBemerkung", UtilString.NZ(ArbeitsauftragBemerkung))
            SQLData.AddFeldWithValue("Erteilt_Am", UtilDate.NZ(Erteilt_Am, Now))
            SQLData.AddFeldWithValue("Erteilt_Wie", UtilString.NZ(Erteilt_Wie))
            SQLData.AddFeldWithValue("Erteilt_Durch", UtilString.NZ(Erteilt_Durch))
            SQLData.AddFeldWithValue("VorherAnrufen", UtilBool.NZ(VorherAnrufen))
            SQLData.AddFeldWithValue("Zeitspanne", UtilString.NZ(Zeitspanne))
            SQLData.AddFeldWithValue("AngestelltenNr", UtilInt.NZ(AngestelltenNr))
            SQLData.AddFeldWithValue("Termin_Dauer", UtilDouble.NZ(Termin_Dauer))
            SQLData.AddFeldWithValue("Termin_Art", UtilInt.NZ(Termin_Art))
            SQLData.AddFeldWithValue("AuftragGUID", UtilString.NZ(AuftragGUID))
            SQLData.AddFeldWithValue("DurchgeführteArbeiten", UtilString.NZ(DurchgeführteArbeiten))
            SQLData.Execute()

            ' A device number of -1 means no device. The parameterless Schreiben passes -1, so
            ' only an explicit device number creates a PDA_LINK, which receives Nummer as its key
            ' along with the sent flag.
            If UtilInt.NZ(GeräteNummer) <> -1 Then
                Dim oLink As New PDA_LINK(GeräteNummer)
                oLink.DatenAufPDA = AnMobilesGerätGesendet
                oLink.strKey = Nummer
                oLink.SchreibeAuftrag()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes to the database only, with no device link.
    ''' </summary>
    Public Sub Schreiben()
        Schreiben(-1, False)
    End Sub

    ''' <summary>
    ''' The default key is an empty Nummer with LfdNr "01".
    ''' </summary>
    Public Sub New()
        Nummer = ""
        LfdNr = "01"
        Erteilt_Am = Now
    End Sub

    Public Sub New(KopfNummer As String, LfdTerminNr As String)
        Nummer = KopfNummer
        LfdNr = LfdTerminNr
        Erteilt_Am = Now
    End Sub

    ''' <summary>
    ''' Derives LfdNr by passing a looked-up LfdNr for the same Nummer through IncString, using "00"
    ''' when the lookup returns nothing.
    ''' </summary>
    Public Sub New(KopfNummer As String)
        Nummer = KopfNummer
        LfdNr = IncString(UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("LfdNr", "KT_ABA_Termin", "Nummer='" & Replace(KopfNummer, "'", "''") & "'"), "00"))
        Erteilt_Am = Now
    End Sub
#End Region

End Class
