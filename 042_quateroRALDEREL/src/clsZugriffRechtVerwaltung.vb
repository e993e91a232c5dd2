' Keeps one user's access rights in memory as a string of "1"/"0" flags and mirrors changes to the
' Zugriffsrechte table. Setting ProgUser loads that user's rows, and the default indexed property
' then reads or writes a single flag by right ID. ProgUser should be set before any flag is
' written, because the writes use it as the row key.
Option Explicit On

Imports Quatero.Basis.Datenbank

Public Class clsZugriffRechtVerwaltung
    Dim blnsykaProjektauftragAktualisieren As Boolean
    Property evrovanProjektauftragAktualisieren() As Boolean
        Get
            Return blnsykaProjektauftragAktualisieren
        End Get
        Set(ByVal value As Boolean)
            blnsykaProjektauftragAktualisieren = value
        End Set
    End Property
    ''' <summary>
    ''' Each member's value is its 1-based character position in strRechteString. Unassigned members
    ''' count on from the previous one, so Administration = 8 makes Kasse_Storno 11. Counting on
    ''' from there gives Rechnungseingang_Kreditoren 37, Offene_Posten 38 and
    ''' AdressenBearbeitenLöschen 61. These share positions with Kreditoren, Debitoren and
    ''' Adreß_Kundendatei_bearbeiten, so each pair reads and writes the same flag.
    ''' </summary>
    Public Enum TypZugriffRecht As Integer
        EKPreise_ansehen = 1
        EKPreise_bearbeiten
        VKbearbeiten
        Artikel_bearbeiten
        Kasse
        Kreditoren = 37
        Debitoren = 38
        Administration = 8
        Zugriffrechte_bearbeiten
        Benutzer_bearbeiten
        Kasse_Storno
        Wärmebedarfsberechnung
        Heizkörper_Auslegung
        Einrohr_Auslegung
        Flächenauszug_Fußbodenheizung
        Rohrnetzberechnung_Zweirohr
        Brauchwasser_Berechnung
        Abwasser_Berechnung
        Adreß_Kundendatei
        Adreß_Kundendatei_bearbeiten = 61
        Artikel_Leistungstexte = 20
        Datanorm
        Zusatzmodul_Kundendienst
        MESS_Schnittstelle
        Rapport_Regieaufträge
        Energieberatung
        Objektverwaltung_Auftragsbearbeitung
        Planung_Projektierung
        GAEB_Verarbeitung
        PreisSpiegel
        Kalkulation_Überschußrechnung
        Kalkulation_Deckungsbeitrag
        Bestellung_Bestellüberwachung
        Warenlogistik_Lagerführung
        Aufmaßerfassung
        Objektüberwachung_Baustellenfortschreibung
        Statistik_Objektüberwachung
        Rechnungseingang_Kreditoren
        Offene_Posten
        Kassenbuch_Zahlungsverkehr
        Zeitplaner
        Personal_ansehen
        Barcode_Verarbeitung
        VorgabewerteÄndern
        TabellenBearbeiten
        Menü_Vorgabewerte
        Auftragsbearbeitung_Löschen
        Regieaufträge_Löschen
        Kalkulation_Prüfen
        KontrollAufmaßErstellen
        ArbeitszeitenPrüfen
        ArbeitszeitenAusdrucke
        ArbeitszeitenErfassen
        ArbeitszeitenAbschluss
        Mareon_Webserver_Schnittstelle
        EVROVANPocket
        Notebook
        FormularGestaltung
        Profit_Info_Zentrum
        ELO_Archivierung
        Zeiterfassung_Neu
        AdressenBearbeitenLöschen
        RechnungBearbeitungssperreAufheben
        Mahnwesen
        FIBU
        ABAonline
        Schnittstellen
        TomTom
        TomTomFahrzeuge
        AdressenStapelButton
        Dashboard
        KIS
        RALDEREL_KapitelBearbeiten = 80
        RALDEREL_KapitelLöschen = 87
        RALDEREL_KapitelUnterteilungBearbeiten = 81
        RALDEREL_KapitelUnterteilungLöschen = 88
        RALDEREL_BaugruppeBearbeiten = 82
        RALDEREL_BaugruppeLöschen = 89
        RALDEREL_BaugruppeUnterteilungBearbeiten = 83
        RALDEREL_BaugruppeUnterteilungLöschen = 90
        RALDEREL_BauelementBearbeiten = 84
        RALDEREL_BauelementLöschen = 91
        RALDEREL_BauelementUnterteilungBearbeiten = 85
        RALDEREL_BauelementUnterteilungLöschen = 92
        RALDEREL_LeistungBearbeiten = 86
        RALDEREL_LeistungLöschen = 93
        RALDEREL_QualifikationenBearbeiten = 94
    End Enum

    ''' <summary>
    ''' Holds 200 positions, one per right ID. It starts as all "1", so every right reads as granted
    ''' until ProgUser is set and LoadRechte replaces it.
    ''' </summary>
    Dim strRechteString As String = StrDup(200, "1")

    Private intProgUser As Integer
    Property ProgUser() As Integer
        Get
            Return intProgUser
        End Get
        Set(ByVal Value As Integer)
            intProgUser = Value
            ' Assigning a user reloads the rights immediately, which discards any flags held for
            ' the previous user.
            LoadRechte()
        End Set
    End Property

    Default Property Zugriffberechtigt(ByVal Recht As TypZugriffRecht) As Boolean
        Get
            ' Val turns the single character into a number, so "1" gives True and "0" gives False;
            ' for example, Kasse reads position 5.
            Return Val(Mid(strRechteString, Recht, 1)) > 0
        End Get
        Set(ByVal value As Boolean)
            ' The Mid statement overwrites just one character in place, so the in-memory flag
            ' changes before the database is touched.
            Mid(strRechteString, Recht, 1) = IIf(value, "1", "0")
            Try
                ' Removes any existing row for this user and right so that the following INSERT
                ' leaves exactly one row; errors from this DELETE are ignored.
                SqlConnect.RunSql("DELETE FROM Zugriffsrechte WHERE RechtID=" & Recht & " AND Nummer=" & ProgUser)
            Catch e As Exception

            End Try
            SqlConnect.RunSql("INSERT INTO Zugriffsrechte(Nummer,RechtID,Berechtigt) VALUES(" & ProgUser & "," & Recht & "," & IIf(value, "1", "0") & ")")
        End Set
    End Property

    Private Sub LoadRechte()
        Dim ds As DataSet
        ds = SqlConnect.OpenDataset("SELECT * FROM ZugriffsRechte WHERE Nummer=" & ProgUser)
        ' Resets every position to "0" first, so a right with no row for this user reads as
        ' denied.
        strRechteString = StrDup(200, "0")
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Each row's RechtID selects the character to set, and its Berechtigt value decides
            ' between "1" and "0".
            Mid(strRechteString, CInt(dr("RechtID")), 1) = IIf(CBool(dr("berechtigt")), "1", "0")
        Next
    End Sub

End Class
