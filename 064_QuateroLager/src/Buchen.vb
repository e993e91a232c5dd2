Option Compare Text
Imports Quatero.Lager.Drucken
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten.Sortimente
''' <summary>
''' Ermöglicht das Buchen von Artikeln
''' </summary>
''' <remarks></remarks>
Public Class Buchen

    ''' <summary>
    ''' Buchungsarten für die eindeutige Festlegung einener Funktion / Richtung
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum BuchArt

        Zugang = 1
        Abgang = 2
        ZuAbgang = 3
        Absolut = 4
        InventurBestandSetzen = 5
        ''' <summary>
        ''' InventurBuchung has no branch in Buchen.
        ''' </summary>
        InventurBuchung = 6
    End Enum


    ''' <summary>
    ''' Setzt bzw gibt den Schlüssel eines Artikels, welcher gebucht wird, zurück
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LagerArtikelID As Integer


    ''' <summary>
    ''' Setzt bzw gibt den Artikel-Schlüssel eines ARtikels, welcher gebucht wird, zurück
    ''' Wird anstelle des Lagerartikel-Schlüssel verwendet
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ArtikelID As Integer


    ''' <summary>
    ''' Setzt bzw gibt den Herstellerkennzeichen eines Artikels, welcher gebucht wird, zurück
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HKZ As String


    ''' <summary>
    ''' Setzt bzw gibt die Bestellnummer eines Artikels, welcher gebucht wird, zurück
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BestellNr As String

    ''' <summary>
    ''' Nummer des Lagers in das der Artikel gebucht wird bzw. aus dem er entnommen wird
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>!Wichtig nur Lagernummer verwendet werden, welche in Artikel suchen als gültige Nummern angeboten werden<br/>
    ''' Anderen Lagernummern können UnStimmigkeiten in der Waresendbwewegung erzeugen.
    ''' </remarks>
    Public Property Lager As Long

    ''' <summary>
    ''' Zu buchendes Datum
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BuchDatum As Date


    ''' <summary>
    ''' Zugewiesene Menge bzw. Menge nach Buchung
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Wird eine negative Menge bei einer Abgangsbuchung angegeben, so wird der Betrag ans Programm korrigiert </remarks>
    Public Property BuchMenge As Double
        Get
            Return m_BuchMenge
        End Get
        Set(ByVal value As Double)
            m_BuchMenge = value
            'Wenn Abgangbuchung, muss Menge >0 sein
            If BuchungsArt = BuchArt.Abgang Then
                If UtilDouble.NZ(m_BuchMenge) < 0 Then
                    m_BuchMenge = UtilDouble.NZ(m_BuchMenge) * -1
                End If
            End If
        End Set
    End Property
    Private m_BuchMenge As Double

    ''' <summary>
    ''' Inventurmenge, die im Lager gezählt wurden
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InventurMenge As Double


    ''' <summary>
    ''' Abwertung um xx % bei InventurBestandSetzen
    ''' Nur verwenden, wenn Absicht die Bestandsabwertung bei der Inventur ist
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AbgewertetAuf As Double

    ''' <summary>
    ''' Lager, Abteilung oder Arbeitsplatz, wohin die Ware gebuchet wird
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AbgangsOrt As String

    ''' <summary>
    ''' Price per unit. 0 means the price is derived from the master, or from the header's average
    ''' when posting to a project.
    ''' </summary>
    Public Property BuchEk As Double

    ''' <summary>
    ''' Projektnummer wenn in Kalkulation gebucht werden soll
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Bitte nach Projektarten getrennt werden<br/>
    ''' Projektnummern gibt es von Aufträgen, Regien und Wartungsobjekten<br/>
    ''' Diese Projektnummern sind unterschliedlich, es sind lt. Projektbüro wiederholende Schlüssel möglich<br/>
    ''' Deshalb bitte bei dieser Funktion immer die Projektart mit angeben
    ''' </remarks>
    Public Property ProjektNummer As String


    ''' <summary>
    ''' Kostenstelle, die mit angegeben werden muss, wenn ein Artikel in die Kalkulation gebucht werden soll
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Kostenstelle As String


    ''' <summary>
    ''' Artikel wird zusätzlich ins Lager gebucht
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>True- Mengen werden im Lager geändert
    ''' </remarks>
    Public Property LagerBuchen As Boolean

    ''' <summary>
    ''' Beschreibung im Kalkulationsprotokoll das bei den Bestellungen verwendet wird (Parameter für Kostenüberwachung)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Als Funktion bei der die Kostenüberwachung für die Artkel- bzw. Kostenverschiebung verwendet werden kann.</remarks>
    Public Property ArtikelBeschreibung As String

    Public Property PreisPer As Integer

    ''' <summary>
    ''' Kopfnummer Bestellwesen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Um richtig in die Kostenüberwachung zu buchen, muss der Key der Bestellung bekannt sein<br/>
    ''' Es muss die Bestellnummer, als auch die lfd. Nummer im Bestellkopf (Schlüssel) eingetragen sein<br/>
    ''' Nur dann wird Lager in KoÜ erweitert </remarks>
    Public Property BestellwesenKopfNummer As String


    ''' <summary>
    ''' Lfdnummerim Bestellkopf (Schlüssel an Kostenüberwachung)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks> Um richtig in die Kostenüberwachung zu buchen, muss der Key der Bestellung bekannt sein<br/>
    ''' Es muss die Bestellnummer, als auch die lfd. Nummer im Bestellkopf (Schlüssel) eingetragen sein<br/>
    ''' Nur dann wird Lager in KoÜ erweitert </remarks>
    Public Property BestellwesenLfdNr As Integer

    Public Property Kommission As String

    Public Property LieferscheinNr As String

    ''' <summary>
    ''' Projektart ist entweder Auftrag, Regie oder Wartung
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Auftrag, Regie oder Wartung</remarks>
    Public Property ProjektArt As String

    ''' <summary>
    ''' True- Kostenstelle und Projektnummer sind gültig und der Artikel wird ins Projekt gebucht
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BaustellenMengeBuchen As Boolean

    ''' <summary>
    ''' Must be set before BuchMenge when booking an issue, because the BuchMenge setter reads it.
    ''' </summary>
    Public Property BuchungsArt As BuchArt

    ''' <summary>
    ''' True- Erhöht die Verkaufsmenge
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Wenn eine Rücklieferung von einem Kunden eingestellt werden soll</remarks>
    Public Property VerkaufAddieren As Boolean       ' >0 Verkauf erhöht sich um die Buchmenge
    Private Const ProjektArt_Auftrag = "P"
    Private Const ProjektaArt_Regie = "R"
    Private Const ProjektaArt_Wartung = "W"
    Public Property MeldungBeiInkonsistenz As Boolean
    ' Prüft die Artikelschlüssel darauf, dass die Schlüssel konsistent sind (ArtikelID, HKZ, Bestellnr bezeichnen den gleichen Artikel)

    ''' <summary>
    ''' Lieferanten
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Lieferanten As String

    Public Property Retoure As Boolean

    Public Property Retoure_Kosten As Double
#Region "Initi"
    ''' <summary>
    ''' Erstellt den Objektunabhängig vom Artikelbestand im allgemeinen Lager ID "0"
    ''' </summary>
    ''' <param name="LagerNummer"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal LagerNummer As Integer, ByVal HKZ As String, ByVal BestellNr As String, Optional ByVal LagerBuchen As Boolean = True)
        Me.New(LagerNummer, LagerBuchen)
        Me.HKZ = HKZ
        Me.BestellNr = BestellNr
        ' The article number is only looked up when both HKZ and BestellNr are given. Otherwise
        ' ArtikelID stays 0.
        If Not UtilString.IsStringLeer(HKZ) AndAlso Not UtilString.IsStringLeer(BestellNr) Then
            Me.ArtikelID = SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
        End If
    End Sub

    ''' <summary>
    ''' Erstellt den Lagerartikel für ein bestimmten Lagerort
    ''' </summary>
    ''' <param name="LagerNummer">Lagernummer</param>
    ''' <param name="ArtikelID">Artikel-ID aus dem Artikelstamm</param>
    ''' <param name="LagerBuchen">Daten sollen auch im Lagerkopf und den Lagerbewgungsdaten eingestellt werden</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal LagerNummer As Integer, ByVal ArtikelID As Integer, Optional ByVal LagerBuchen As Boolean = True)
        Me.New(LagerNummer, LagerBuchen)
        Me.ArtikelID = ArtikelID
        ' HKZ and BestellNr are loaded from the master only for a non-zero ArtikelID.
        If Not UtilInt.NumLeer(ArtikelID) Then
            Me.HKZ = SqlConnector.DLookUp("HKZ", "Artikel", "Nummer=" & ArtikelID.ToString)
            Me.BestellNr = SqlConnector.DLookUp("BestellNr", "Artikel", "Nummer=" & ArtikelID.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Erstellt den Lagerartikel für ein bestimmten Lagerort 
    ''' </summary>
    ''' <param name="LagerNummer"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal LagerNummer As Integer, ByVal LagerBuchen As Boolean)
        Me.New(LagerBuchen)
        Me.Lager = LagerNummer
        Me.LagerBuchen = LagerBuchen
    End Sub

    ''' <summary>
    ''' Erstellt den Lagerartikel per Default für das Hauptlager
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(Optional ByVal LagerBuchen As Boolean = True)

        ' The main warehouse is the default. It falls back to 0 when no main warehouse is
        ' configured.
        Me.Lager = UtilInt.NZ(Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager, 0)
        Me.BuchDatum = Now
        Me.AbgangsOrt = "Lager"
        Me.BuchEk = 0
        Me.ProjektNummer = ""
        Me.Kostenstelle = ""
        Me.LagerBuchen = True
        Me.ArtikelBeschreibung = ""
        Me.PreisPer = 0
        Me.BestellwesenKopfNummer = ""
        Me.BestellwesenLfdNr = 0
        Me.Kommission = ""
        Me.LieferscheinNr = ""
        Me.ProjektArt = ""
        Me.BaustellenMengeBuchen = True

        Me.VerkaufAddieren = True
        Me.MeldungBeiInkonsistenz = True
        Me.Lieferanten = ""
        Me.Retoure = False
        Me.Retoure_Kosten = 0
        ' The earlier True is overwritten by the parameter. Defaults are set before it so that
        ' this assignment takes effect.
        Me.LagerBuchen = LagerBuchen
    End Sub
#End Region

#Region "Buchen"
    ''' <summary>
    ''' Prüft bei Zugang oder Abgang, ob es für den Artikel einen Refence-artikel gibt.
    ''' Ist dies der Fall und es ist ebenfalls ein Schlüsel des eigenen HKZ in Quatero vorhanden, so wird in diesen für den Zugang gebucht
    ''' Ansonsten in den Refartikel
    ''' </summary>
    '''<remarks></remarks>
    Private Sub RefArtikelPrüfen()
        ' This runs only when the setting for booking the own dealer's article is on. An empty
        ' RevNummer leaves the keys unchanged.
        If Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_LagerEigenenHändlerBuchen = True Then
            Dim RevID As String = UtilString.NZ(SqlConnector.DLookUp("RevNummer", "Artikel", "Nummer=" & ArtikelID))
            If UtilString.IsStringLeer(RevID) Then Exit Sub
            ' Prüfen auf eigenen (gleichen Schlüsel)
            Dim EigenerID As Integer = UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(UtilString.NZ(Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ), "'", "''") & "' AND RevNummer='" & Replace(RevID, "'", "''") & "'"))
            If Not UtilInt.NumLeer(EigenerID) Then
                ' Eigenen Schlüsseln verwenden
                Me.ArtikelID = EigenerID
                Me.HKZ = UtilString.NZ(Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ)
                ' This reads after ArtikelID was replaced, so it returns the own article's order
                ' number.
                Me.BestellNr = UtilString.NZ(SqlConnector.DLookUp("Bestellnr", "Artikel", "Nummer=" & ArtikelID))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alle Kopfdaten auf das allgemeine Lager übertragen und hochzählen bzw. abziehen
    ''' Lagerdaten sind bereits gelesen
    ''' </summary>
    ''' <param name="clsLager">Artikel, welcher verrechnet werden soll</param>
    ''' <remarks></remarks>
    Private Sub KopfSatzBesetzen(ByRef clsLager As LagerKopf_Satz, Optional ByVal OhneMeldung As Boolean = False)
        clsLager.Lagernummer = Me.Lager
        clsLager.ArtikelIdent = Me.ArtikelID
        clsLager.HKZ = Me.HKZ
        clsLager.BestellNr = Me.BestellNr

        If Me.BuchungsArt = BuchArt.Zugang Then
            If UtilDouble.NZ(Me.BuchMenge) < 0 Then
                'Abgang zubuchen, bei negativer Buch-Menge
                clsLager.Lagerbestand = UtilDouble.NZ(clsLager.Lagerbestand, 0) + Me.BuchMenge * -1
                If Me.VerkaufAddieren Then
                    clsLager.Verkauft = UtilDouble.NZ(clsLager.Verkauft, 0) + Me.BuchMenge
                End If
            Else
                clsLager.Lagerbestand = UtilDouble.NZ(clsLager.Lagerbestand, 0) + Me.BuchMenge
            End If

        ElseIf Me.BuchungsArt = BuchArt.Abgang Then
            clsLager.Lagerbestand = UtilDouble.NZ(clsLager.Lagerbestand, 0) - Me.BuchMenge
            ' The warning needs the global setting and no OhneMeldung. The minimum stock message
            ' appears only when MinBestand is above 0 and stock is not negative.
            If Artikel.Suchen.VorgabenVerwalten.globalVorgaben.LagerBeiMinusMelden Then
                If Not OhneMeldung Then
                    If clsLager.Lagerbestand < 0 Then
                        EvrovanMsgBox.Show("Achtung -  Sie buchen bei dem Artikel: " & Me.BestellNr & " ins Minus")
                    ElseIf (clsLager.Lagerbestand <= clsLager.MinBestand) And clsLager.MinBestand > 0 Then
                        EvrovanMsgBox.Show("Achtung -  der Mindestbestand ist bei dem Artikel: " & Me.BestellNr & " ist erreicht / unterschritten worden")
                    End If
                End If
            End If

            If Me.VerkaufAddieren Then
                clsLager.Verkauft = UtilDouble.NZ(clsLager.Verkauft, 0) + Me.BuchMenge
            End If
        ElseIf Me.BuchungsArt = BuchArt.InventurBestandSetzen Then
            ' A negative count is made positive here and also on the instance, so the booking log
            ' that follows records the positive figure.
            If Me.InventurMenge < 0 Then
                Me.InventurMenge = Me.InventurMenge * -1
            End If
            clsLager.Inventurbestand = Me.InventurMenge
            clsLager.AbgewertetAuf = UtilDouble.NZ(Me.AbgewertetAuf)
        End If
    End Sub


    ''' <summary>
    ''' Wurde ein oder mehrere Teile als Gesamt-Zugangsmelduung gebucht, so erfolgt der Zugang
    ''' und als Abgang in eine Lieferscheinbuchung. Dieser Lieferschein kann mehrere Artikeldaten umfassen
    ''' </summary>
    ''' <param name="LagerArtikelIdent">LagerArtikelIdent des Artikels, welcher eingestellt wurde</param>
    ''' <remarks></remarks>
    Private Sub BewegungSatzSchreiben(ByVal LagerArtikelIdent As Integer)
        Try
            Dim clsBewegung As New LagerBewegungs_Satz
            ' The header key links this movement row to the header, and through it an issue to the
            ' matching receipt.
            clsBewegung.LagerArtikelIdent = LagerArtikelIdent ' So kann der Abgang mit dem Zugang verknüpft werden
            clsBewegung.Lagernummer = Me.Lager
            clsBewegung.ArtikelIdent = Me.ArtikelID
            clsBewegung.Eingangsdatum = Me.BuchDatum

            If Me.BuchungsArt = BuchArt.Zugang Then
                ' Every type except Zugang is recorded in the Abgang column.
                clsBewegung.Abgang = 0
                clsBewegung.Zugang = Me.BuchMenge
            Else
                clsBewegung.Abgang = Me.BuchMenge
                clsBewegung.Zugang = 0
            End If
            clsBewegung.Gebucht = True

            If Not UtilString.IsStringLeer(Me.LieferscheinNr) Then
                clsBewegung.LieferscheinNr = Me.LieferscheinNr
            End If

            If Not UtilString.IsStringLeer(Me.Kommission) Then
                clsBewegung.Kommission = Me.Kommission
            End If
            If Not UtilDouble.NumLeer(Retoure_Kosten) Then clsBewegung.Retoure_Kosten = Retoure_Kosten
            clsBewegung.Retoure = UtilBool.NZ(Me.Retoure)
            If Not UtilString.IsStringLeer(Kostenstelle) Then clsBewegung.KostenStelle = Kostenstelle

            ' When no supplier is given, the supplier field falls back to HKZ.
            If Not UtilString.IsStringLeer(Me.Lieferanten) Then
                clsBewegung.Lieferanten = Me.Lieferanten
            Else
                If Not UtilString.IsStringLeer(Me.HKZ) Then
                    clsBewegung.Lieferanten = Me.HKZ
                End If
            End If

            ' A price of 0 means "not given". The per-unit price is then derived from the article
            ' master. Example: EK 25 with PreisPer 100 gives 0.25, and PreisPer 0 is treated as 1.
            ' The result stays in BuchEk for the later steps.
            If UtilDouble.NumLeer(Me.BuchEk) Then
                'EINDEUTIGER EK FEHLT NOCH, daher wird der EK aus dem StammArtikel gelesen
                Dim PreisPer As Double = UtilDouble.NZ(SqlConnector.DLookUp("PreisPer", "Artikel", "Nummer=" & ArtikelID), 0)
                If UtilDouble.NumLeer(PreisPer) Then PreisPer = 1
                BuchEk = UtilDouble.NZ(SqlConnector.DLookUp("EK", "Artikel", "Nummer=" & ArtikelID), 0) / PreisPer
            End If
            clsBewegung.EK_PREIS = Me.BuchEk

            If clsBewegung.Schreiben(Funktionen.Schreibart.Anlegen) Then
                EvrovanMsgBox.Show("Gebucht", EvrovanMsgBoxStyle.PictureInformation, "OK", "", "Lager", "Buchen", "Ware wurde ...")
            End If
            ' AbgangID is the highest PK in LagerbewegungsDaten after the write, not a key
            ' returned by the insert. It is set even when Schreiben reports failure.
            Me.m_AbgangID = UtilInt.NZ(SqlConnector.DMax("PK", "LagerbewegungsDaten", ""), 0)

        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
        End Try

    End Sub

    ''' <summary>
    ''' Artikelstamm soll mit Lager abgeglichen werden (z.b. EK)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ArtikelDatenAkt()
        Try

            Dim sql As New Basis.Datenbank.SqlShortUpdate("Artikel", "Nummer=" & Me.ArtikelID.ToString)

            sql.AddFeldWithValue("LetztEKDatum", Me.BuchDatum)
            sql.AddFeldWithValue("LetzterEK", Me.BuchEk)

            If Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Lager_DurchEKInArtikelStammEintragen Then
                Dim l As New Lager_Funktionen
                l.Bestellnr = Me.BestellNr
                l.Hkz = Me.HKZ
                Dim Netto As Double = l.Lager_DurchEkBerechnen


                ' An average price of 0 leaves the master's Netto unchanged. The field is only
                ' updated when the setting is on.
                If Not UtilDouble.NumLeer(Netto) Then
                    sql.AddFeldWithValue("Netto", Netto)
                End If
            End If

            sql.Execute()
        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
        End Try
    End Sub
    Private m_Kurztext1 As String
    Private m_Kurztext2 As String
    Private Sub ArtikelKurtextLesen()
        m_Kurztext1 = UtilString.NZ(SqlConnector.DLookUp("Text1", "Artikel", "Nummer=" & ArtikelID.ToString))
        m_Kurztext2 = UtilString.NZ(SqlConnector.DLookUp("Text2", "Artikel", "Nummer=" & ArtikelID.ToString))
    End Sub
    ''' <summary>
    ''' Änderungsdatum, Durchschnitts-EK übertraggen
    ''' </summary>
    ''' <param name="LagerArtikelIdent">LagerArtikelIdent des Artikels</param>
    ''' <remarks></remarks>
    Private Sub LagerKopfAkt(ByVal LagerArtikelIdent As Integer)
        Try
            Dim sql As Basis.Datenbank.SqlShortUpdate

            Dim l As New Lager_Funktionen
            l.Hkz = Me.HKZ
            l.Bestellnr = Me.BestellNr
            Dim EK As Double = l.Lager_DurchEkBerechnen

            ' An average price of 0 keeps the stored DurchschnittEk.
            If Not UtilDouble.NumLeer(EK) Then

                sql = New Basis.Datenbank.SqlShortUpdate("LagerKopf", "LagerArtikelIdent=" & LagerArtikelIdent.ToString)
                sql.AddFeldWithValue("DurchschnittEk", EK)
                sql.Execute()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
        End Try
    End Sub


    ''' <summary>
    ''' Bucht ein Artikel vom Lager ab.
    ''' </summary>
    ''' <returns>Erfolgreich?</returns>
    ''' <remarks></remarks>
    Private Function Abgang(Optional ByVal OhneMeldung As Boolean = False) As Boolean

        Abgang = True

        Try


            ' Without LagerBuchen or a resolved ArtikelID, nothing is written and the result is
            ' False.
            If Me.LagerBuchen = True And Not UtilInt.NumLeer(Me.ArtikelID) Then

                ' Setting the type here only affects later BuchMenge assignments. The current
                ' amount is not re-run through the setter.
                Me.BuchungsArt = BuchArt.Abgang

                ' Abgang auf Lager durchführen
                Dim clsLager As New LagerKopf_Satz
                clsLager.LeseArt = Funktionen.LeseArt.ArtikelIdent
                clsLager.Lagernummer = Me.Lager
                clsLager.ArtikelIdent = Me.ArtikelID

                Dim clsLBP As New LagerProtokolle(Me.Lager)
                If Not clsLager.Lesen Then

                    ' Lagerkopf wurde nicht gefunden, neu anlegen
                    KopfSatzBesetzen(clsLager, OhneMeldung)

                    clsLager.Schreiben(Funktionen.Schreibart.Anlegen, False)
                    ' The new header is read back so that LagerArtikelIdent holds the key assigned
                    ' on insert. The movement row below needs that key.
                    If clsLager.Lesen = False Then
                        Return False
                    End If

                Else

                    ' Lagerkopf wurde gefunden, Werte anpassen
                    KopfSatzBesetzen(clsLager, OhneMeldung)
                    clsLager.Schreiben(Funktionen.Schreibart.Update, False)
                End If

                ' The movement row and the log need a positive amount. The log entry is negated
                ' below, for example 4 is logged as -4.
                If Me.BuchMenge < 0 Then
                    Me.BuchMenge = Me.BuchMenge * -1
                End If

                BewegungSatzSchreiben(clsLager.LagerArtikelIdent)


                ' Returns skip the average price update and the project posting. Only the header,
                ' the movement row and the log are written.
                If Me.Retoure Then

                Else
                    LagerKopfAkt(clsLager.LagerArtikelIdent)
                    'Durchschnittliches EK muss nicht angepasst werden
                    NachKalkualtionBuchen(clsKopf:=clsLager)

                End If

                Dim Menge As Double = Me.BuchMenge
                If Me.BuchMenge > 0 Then Menge = Me.BuchMenge * -1
                clsLBP.Lager_Buchungsprotokoll_Schreiben(clsLager.ArtikelIdent, Menge, Me.AbgangsOrt)
            Else
                Abgang = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
            Abgang = True
        End Try


        Return Abgang
    End Function

    Private Function GetArtikelID() As Integer
        Return UtilInt.NZ(Quatero.Artikel.Utilities.Artikel_GlobalVar.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(UtilString.NZ(Me.HKZ), "'", "''") & "' AND BestellNr='" & Replace(UtilString.NZ(Me.BestellNr), "'", "''") & "'"), 0)
    End Function
    ''' <summary>
    ''' Funktionserweiterung: Umbuchen: Lagerung ins andere Lager
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Umbuchen(ByVal AufLager As Integer) As Boolean
        Umbuchen = True
        Try
            If UtilInt.NumLeer(Me.ArtikelID) AndAlso Not UtilString.IsStringLeer(Me.BestellNr) AndAlso Not UtilString.IsStringLeer(Me.HKZ) Then
                Me.ArtikelID = GetArtikelID()
            End If
            If Not UtilInt.NumLeer(Me.ArtikelID) Then

                ' Aktuellen Bestand in alte Lagerbewegung einstellen
                Me.Kommission = "Umbuchen"
                ' Both rows carry Kommission "Umbuchen". The issue is skipped when the amount is
                ' 0, but the receipt still runs.
                If Not UtilDouble.NumLeer(Me.BuchMenge) Then Me.Abgang(False)


                ' Auf neues Lager einstellen
                Me.Lager = AufLager
                Me.Zugang()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
            Umbuchen = False
        End Try

    End Function
    ''' <summary>
    ''' Bucht einen Artikel im Lager absolut
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Absolut(Optional ByVal OhneMeldung As Boolean = False) As Boolean
        Absolut = True
        Try
            If UtilInt.NumLeer(Me.ArtikelID) AndAlso Not UtilString.IsStringLeer(Me.BestellNr) AndAlso Not UtilString.IsStringLeer(Me.HKZ) Then
                Me.ArtikelID = GetArtikelID()
            End If
            If Me.LagerBuchen = True And Not UtilInt.NumLeer(Me.ArtikelID) Then

                ' Aktuellen Bestand in alte Lagerbewegung einstellen
                Dim LagerSatz As New LagerKopf_Satz
                LagerSatz.LeseArt = Funktionen.LeseArt.ArtikelIdent
                LagerSatz.Lagernummer = Me.Lager
                LagerSatz.ArtikelIdent = Me.ArtikelID
                ' The target amount is saved here because the issue below overwrites BuchMenge.
                ' Example: stock 12, target 5 issues 12 and then receives 5, which leaves 5.
                Dim Menge As Double = Me.BuchMenge
                LagerSatz.Lesen()
                Me.Kommission = "Absolutbuchung"
                ' A missing header reads as stock 0, so only the receipt runs. A negative stock
                ' such as -3 is subtracted as -3 and reaches 0, because Abgang makes the amount
                ' positive only after the header is written.
                If Not UtilDouble.NumLeer(LagerSatz.Lagerbestand) Then
                    Me.BuchMenge = LagerSatz.Lagerbestand
                    Me.Abgang(OhneMeldung)
                End If
                Me.BuchMenge = Menge
                Me.Zugang()

            End If
        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
            Absolut = False
        End Try
    End Function
    ''' <summary>
    ''' Buchen Artikel in das Lager. Es wird der Durchschnittspreis errechnet
    ''' </summary>
    ''' <returns>Erfolgreich oder Fehlgeschalgen</returns>
    ''' <remarks></remarks>
    Private Function InventurBestandSetzen() As Boolean
        InventurBestandSetzen = True
        Try
            If Me.LagerBuchen = True And Not UtilInt.NumLeer(Me.ArtikelID) Then
                Me.BuchungsArt = BuchArt.InventurBestandSetzen
                ' Abgang auf Lager durchführen
                Dim clsLBP As New LagerProtokolle(Me.Lager)
                Dim clsLager As New LagerKopf_Satz
                clsLager.LeseArt = Funktionen.LeseArt.ArtikelIdent
                clsLager.Lagernummer = Me.Lager
                clsLager.ArtikelIdent = Me.ArtikelID
                If Not clsLager.Lesen Then

                    ' Lagerkopf wurde nicht gefunden, neu anlegen
                    KopfSatzBesetzen(clsLager, OhneMeldung:=True)
                    clsLager.Schreiben(Funktionen.Schreibart.Anlegen, False)
                    If clsLager.Lesen = False Then Return False


                Else

                    ' Lagerkopf wurde gefunden, Werte anpassen
                    KopfSatzBesetzen(clsLager, OhneMeldung:=True)
                    clsLager.Schreiben(Funktionen.Schreibart.Update, False)
                End If
                clsLBP.Lager_Buchungsprotokoll_Schreiben(clsLager.ArtikelIdent, Me.InventurMenge, "Inventur erfassen")
                ' The header is written a second time after the log entry.
                clsLager.Schreiben(Funktionen.Schreibart.Update, False)


            Else
                InventurBestandSetzen = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
            InventurBestandSetzen = False
        End Try
    End Function
    ''' <summary>
    ''' Bucht einen Artikel ins Lager ein. Es wird der Durchschnittspreis errechnet
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks> WICHTIG  - ES WIRD Zugang verbucht als auch die Projektkalkulation (falls verwendet)</remarks>
    Private Function Zugang() As Boolean
        Zugang = True
        Try
            If Me.LagerBuchen = True And Not UtilInt.NumLeer(Me.ArtikelID) Then
                Me.BuchungsArt = BuchArt.Zugang
                ' Zugang auf Lager durchführen
                Dim clsLBP As New LagerProtokolle(Me.Lager)
                Dim clsLager As New LagerKopf_Satz
                clsLager.LeseArt = Funktionen.LeseArt.ArtikelIdent
                clsLager.Lagernummer = Me.Lager
                clsLager.ArtikelIdent = Me.ArtikelID
                If Not clsLager.Lesen Then

                    ' Lagerkopf wurde nicht gefunden, neu anlegen
                    KopfSatzBesetzen(clsLager)

                    clsLager.Schreiben(Funktionen.Schreibart.Anlegen, False)
                    If clsLager.Lesen = False Then Return False

                Else

                    ' Lagerkopf wurde gefunden, Werte anpassen
                    KopfSatzBesetzen(clsLager)
                    clsLager.Schreiben(Funktionen.Schreibart.Update, False)
                End If

                ' A negative amount is only made positive after the header was updated with the
                ' signed value.
                If Me.BuchMenge < 0 Then
                    Me.BuchMenge = Me.BuchMenge * -1
                End If
                clsLBP.Lager_Buchungsprotokoll_Schreiben(clsLager.ArtikelIdent, Me.BuchMenge, Me.AbgangsOrt)

                BewegungSatzSchreiben(clsLager.LagerArtikelIdent)

                ' This runs after BewegungSatzSchreiben, so LetzterEK receives the per-unit price
                ' that step may have derived.
                ArtikelDatenAkt()

                LagerKopfAkt(clsLager.LagerArtikelIdent)
                'Durchschnittliches EK muss ebenfalls angepasst werden
                NachKalkualtionBuchen(True, clsLager)

            Else

                Zugang = False

            End If


        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
            Zugang = False
        End Try
    End Function
#End Region

#Region "NachKalkualtionBuchen"
    ''' <summary>
    ''' Die eingestellten Daten werden zusätzlich ins Projekt verbucht
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub NachKalkualtionBuchen(Optional ByVal BuchungsArt_Zugang As Boolean = False, Optional ByVal clsKopf As LagerKopf_Satz = Nothing)

        If Not UtilString.IsStringLeer(Me.ProjektNummer) And Not UtilString.IsStringLeer(Me.Kostenstelle) Then

            ' kalkulatorisch ins Projekt setzen
            Dim Menge As Double = Me.BuchMenge
            ' With BaustellenMengeBuchen off, the cost entry is still written, but with quantity
            ' 0.
            If Not Me.BaustellenMengeBuchen Then Menge = 0

            ' Receipts always go to the project as a negative quantity (5 becomes -5). Issues keep
            ' their sign while LagerBuchen is set and are negated otherwise.
            If BuchungsArt_Zugang = False Then
                If Me.LagerBuchen Then
                Else
                    Menge = Menge * -1
                End If
            Else
                If Menge > 0 Then
                    Menge = Menge * -1
                End If
            End If

            ' Check Bestellwesen, da ist besser
            Dim clsKA As New KostenüberwachungDatenzugriff
            Dim sqlCon As SqlConnection = SqlConnector.GetSqlCon

            If UtilString.IsStringLeer(Me.BestellwesenKopfNummer) Then
                'UnPräzise Buchungsart

                If UtilString.IsStringLeer(Me.ArtikelBeschreibung) AndAlso Not clsKopf Is Nothing Then
                    Me.ArtikelBeschreibung = "Lager: " & clsKopf.HKZ & " " & clsKopf.BestellNr
                Else
                    Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & vbNewLine
                    If BuchungsArt_Zugang Then
                        Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & "Lager Zugang: "
                    Else
                        Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & "Lager Abgang: "
                    End If

                    Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & Me.HKZ & " " & Me.BestellNr & vbNewLine

                    ArtikelKurtextLesen()
                    Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & Me.m_Kurztext1 & vbNewLine
                    Me.ArtikelBeschreibung = Me.ArtikelBeschreibung & Me.m_Kurztext2
                End If
                ' A missing price falls back to the header's average purchase price. That price is
                ' already updated by LagerKopfAkt, which runs before this call.
                If UtilDouble.NumLeer(Me.BuchEk) Then
                    Me.BuchEk = UtilDouble.NZ(clsKopf.DurchschnittEK, 0)

                End If
                clsKA.AddBuchung(sqlCon, Me.ProjektArt, Me.ProjektNummer, Me.BuchDatum, 1, Me.Kostenstelle, Me.ArtikelID, Me.HKZ, Me.BestellNr, Me.BuchEk, Menge, Me.ArtikelBeschreibung, "")
            Else
                ' Bestellschlüssel: KopfNummer und LfdNummer sind eingetragen.
                ' Dann wird von der Kostenüberwachungsinstanz und nicht von der Lagerklasse der Bucher vorgenommen
                If Not UtilString.IsStringLeer(Me.ArtikelBeschreibung) Then
                    Me.ArtikelBeschreibung = "Lager: " & Me.ArtikelBeschreibung
                    clsKA.KÜ_AddBuchungAusBestellwesen(sqlCon, Me.ProjektArt, Me.ProjektNummer, Me.BuchDatum, 1, Me.Kostenstelle, Me.ArtikelID, Me.BuchEk, Menge, Me.ArtikelBeschreibung, "", Me.BestellwesenKopfNummer, Me.BestellwesenLfdNr)
                Else

                    ' Without a description, a fixed label is used for this path whatever the
                    ' direction of the booking.
                    clsKA.KÜ_AddBuchungAusBestellwesen(sqlCon, Me.ProjektArt, Me.ProjektNummer, Me.BuchDatum, 1, Me.Kostenstelle, Me.ArtikelID, Me.BuchEk, Menge, "Lager Abgang", "", Me.BestellwesenKopfNummer, Me.BestellwesenLfdNr)

                End If

            End If

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Prüft die Numemrnkreise der übergebenen Artikel auf Konsistenz
    ''' Geprüft wird errst bei ArtikelID<>0, ansonsten wird HKZ und BestellNr benötigt 
    ''' Bei "Sammelbuchung auf allgemeines Lager auf ID 1 eingerichtet wird ArtikelID auf Bestellnr und HKZ überprüft"
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function KeysChecken() As Boolean
        Try
            ' ArtikelID 0 means the article is resolved from HKZ and BestellNr. Otherwise a
            ' missing HKZ or BestellNr is filled in from the master.
            If UtilInt.NumLeer(Me.ArtikelID) Then
                'Sammled-Nummer- 0 bzw Null, prüfen auf HKZ/BNr
                If Not UtilString.IsStringLeer(Me.HKZ) AndAlso Not UtilString.IsStringLeer(Me.BestellNr) Then
                    Me.ArtikelID = SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(Me.HKZ, "'", "''") & "' AND BestellNr='" & Replace(Me.BestellNr, "'", "''") & "'")
                End If

            Else
                'Check der anderen Übergabeparameter
                If UtilString.IsStringLeer(Me.HKZ) Then Me.HKZ = SqlConnector.DLookUp("HKZ", "Artikel", "Nummer=" & Me.ArtikelID.ToString)
                If UtilString.IsStringLeer(Me.BestellNr) Then Me.BestellNr = SqlConnector.DLookUp("BestellNr", "Artikel", "Nummer=" & Me.ArtikelID.ToString)

            End If
        Catch ex As Exception
            ' Any lookup error counts as inconsistent.
            Return False
        End Try

        ' The three keys count as consistent only if the HKZ/BestellNr pair resolves to the same
        ' number as ArtikelID. An unknown pair yields 0, which matches only an ArtikelID of 0. In
        ' that case the booking methods then return False.
        Return UtilInt.NZ(Me.ArtikelID) = UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(Me.HKZ, "'", "''") & "' AND BestellNr='" & Replace(Me.BestellNr, "'", "''") & "'"))
    End Function

    ''' <summary>
    ''' Bucht einen Artikel ein/aus nach Einstellung und/in das Lager
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' True- Artikel wurde gebucht<br/>
    ''' False - Artikel wurde ggf. teilgebucht</remarks> 
    Public Function Buchen(Optional ByVal OhneMeldung As Boolean = False) As Boolean
        Dim erg As Boolean = False
        If Me.KeysChecken Then
            ' This may replace ArtikelID, HKZ and BestellNr with the own-HKZ article that shares
            ' the reference number. It runs after the key check, so the replacement itself is not
            ' checked.
            RefArtikelPrüfen()
            ' InventurBuchung has no branch, so Buchen returns False for it.
            Select Case BuchungsArt

                Case BuchArt.Zugang
                    erg = Zugang()

                Case BuchArt.Abgang
                    erg = Abgang(OhneMeldung)

                Case BuchArt.ZuAbgang
                    ' AndAlso skips the issue when the receipt fails.
                    erg = Zugang() AndAlso Abgang(OhneMeldung)

                Case BuchArt.Absolut
                    erg = Me.Absolut(OhneMeldung)

                Case BuchArt.InventurBestandSetzen
                    erg = InventurBestandSetzen()

            End Select
        Else
            ' With MeldungBeiInkonsistenz off, inconsistent keys return False without any message.
            If Me.MeldungBeiInkonsistenz Then
                EvrovanMsgBox.Show("Die Schlüssel (ID, HKZ, Bestellnr) sind nicht konsistent. - Bitte setzen Sie sich mit QUATERO in Verbindung")
                erg = False
            End If
        End If

        Return erg
    End Function

    ''' <summary>
    ''' Alle Artikel aus dem Artikel_Zwischenspeicher (powerSearch) werden in bzw aus dem Lagerzubebucht
    ''' </summary>
    ''' <param name="AufLager">Lagernummer</param>
    ''' <remarks></remarks>
    Public Function ArtikelUgsBuchen(ByVal BuchenAls As BuchArt, Optional ByVal AufLager As Integer = 0)
        Dim erg As Object = True
        '1. Artikel Preise aktuallisieren
        Dim clsZ As New ArtikelUGS_Verarbeiten
        clsZ.ArtikelUGS_PreiseBerechnen(False)
        ' 2. Buchen
        Dim clsT As New ArtikelUGS_Verarbeiten

        clsT.LeseArt = Datenhandling_Tools.LeseArt.Erster
        clsT.opt_Sortierung = "ID"
        Dim Count As Integer = 0
        If Not UtilInt.NumLeer(AufLager) Then
            Me.Lager = AufLager
        End If
        ' The first record is read with LeseArt Erster. Later reads in the loop take the next ID.
        If clsT.Lesen Then
            Dim clsLP As New Drucken.LagerProtokolle(Me.Lager)
            clsLP.Lager_BuchungsProtokoll_Init()
            clsT.LeseArt = Datenhandling_Tools.LeseArt.Naechster

            Do
                ' ArtikelID is reset so that KeysChecken resolves each row from HKZ and BestellNr.
                Me.ArtikelID = 0
                Me.BestellNr = clsT.BestellNr
                Me.HKZ = clsT.HKZ
                ' BuchMenge is assigned before BuchungsArt, so the setter's Abgang sign flip
                ' depends on the type left over from the previous row, or from the previous
                ' booking on the first row.
                Me.BuchMenge = UtilDouble.NZ(clsT.Menge)
                Me.BuchEk = UtilDouble.NZ(clsT.EK)
                Me.BuchungsArt = BuchenAls
                Me.Buchen()


                ' Count counts processed rows, not successful bookings. The Buchen result is
                ' ignored and the function returns True.
                Count += 1
            Loop While clsT.Lesen

            ' The protocol is printed only when the setting is above 1.
            If Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Lager_Buchungsprotokoll > 1 Then
                clsLP.Bewegungsprotokoll_Drucken()
            End If
        End If
        EvrovanMsgBox.Show("Es wurden: " & Count.ToString & " Artikel verarbeitet")

        Return erg
    End Function


    ''' <summary>
    ''' Bucht alle Inentur-Artikel aus dem Lager mit Status >0
    ''' </summary>
    ''' <remarks></remarks>
    Public Function InventurBestandBuchen() As Boolean
        InventurBestandBuchen = True
        Try
            ' Lager -1 selects every warehouse. Me.Lager is overwritten per row and keeps the last
            ' row's number afterwards.
            Dim dat As DataTable = SqlConnector.GetData("SELECT * FROM LagerKopf WHERE InventurBestand > 0 AND (Lagernummer=" & Me.Lager & " OR -1=" & Me.Lager & ")")
            If Not dat Is Nothing AndAlso dat.Rows.Count > 0 Then
                '1.A Preise im Lager aktuallisieren
                Me.BuchungsArt = BuchArt.Zugang
                ' The counted amount is booked as a receipt at the stored average price. Sales
                ' figures are not touched.
                Me.VerkaufAddieren = False


                Dim i As Integer = 0
                For Each Row As DataRow In dat.Rows
                    Me.BuchMenge = UtilDouble.NZ(Row("InventurBestand"))
                    Me.BuchEk = UtilDouble.NZ(Row("DurchschnittEK"))
                    Me.BuchDatum = Now
                    Me.HKZ = UtilString.NZ(Row("HKZ"))
                    Me.BestellNr = UtilString.NZ(Row("BestellNr"))
                    Me.ArtikelID = 0
                    Me.Kommission = "Inventur"
                    Me.Lager = CLng(Row("Lagernummer"))
                    Me.Buchen()  ' Bestand ins Lager setzen
                    i += 1
                Next
                EvrovanMsgBox.Show("Es wurden: " & i.ToString & " Artikel in das Lager gebucht")
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Buchen des Inventurbestandes")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Nach Abschluss der Inventur: Setzt im Lagerkopf den Inventurbestand wieder auf 0
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InventurLöschen()
        If Me.Lager = -1 Then
            If EvrovanMsgBox.Show("Achtung - Sie löschen alle Inventurbestände von allen Lagern. Diese Funktion darf nur zu Beginn der Inventur ausgeführt werden", EvrovanMsgBoxStyle.ButtonYesNoCustum Or EvrovanMsgBoxStyle.PictureCritical, "Inventur löschen", "Abbrechen", "Inventur des Lagers:") <> EvrovanMsgBoxResult.EvrovanYes Then
                Exit Sub
            End If
        Else
            If EvrovanMsgBox.Show("Achtung - Sie löschen alle Inventurbestände dieses Lagers. Diese Funktion darf nur zu Beginn der Inventur ausgeführt werden", EvrovanMsgBoxStyle.ButtonYesNoCustum Or EvrovanMsgBoxStyle.PictureCritical, "Inventur löschen", "Abbrechen", "Inventur des Lagers:") <> EvrovanMsgBoxResult.EvrovanYes Then
                Exit Sub
            End If
        End If
        ' The log entry is written before the update and records the same WHERE clause. Lager -1
        ' clears every warehouse.
        Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "Inventur löschen: WHERE(Lagernummer=" & Me.Lager & " OR -1=" & Me.Lager & ")", Basis.ProgLog.Wichtigkeit.unkritisch)

        SqlConnector.RunSql("UPDATE LagerKopf SET InventurBestand=0 WHERE(Lagernummer=" & Me.Lager & " OR -1=" & Me.Lager & ")")

    End Sub

    ''' <summary>
    ''' Setzt alle Lagermengen auf 0
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AlleArtikelAufNullSetzen()
        Try
            Dim dat As DataTable
            Dim Count As Integer
            Dim clsF As New Lager_Funktionen
            clsF.LagerNummer = Me.Lager
            ' The loop overwrites Me.Lager, so the final update uses the saved starting warehouse.
            Dim AusgangsLager As Long = Me.Lager
            ' If the backup fails, no stock is changed.
            If clsF.LagerBeständeSichern(False) Then

                dat = SqlConnector.GetData("SELECT * FROM LagerKopf WHERE LagerBestand <> 0 AND (Lagernummer=" & Me.Lager & " OR -1=" & Me.Lager & ")")
                If Not dat Is Nothing AndAlso dat.Rows.Count > 0 Then
                    '1.A Preise im Lager aktuallisieren
                    Me.VerkaufAddieren = False


                    Count = 0
                    For Each Row As DataRow In dat.Rows
                        Count += 1
                        ' Positive stock is booked out. Negative stock is booked in by its
                        ' absolute value, for example -4 gives a receipt of 4, so each row nets to
                        ' 0 through normal bookings.
                        If Row("LagerBestand") > 0 Then
                            Me.BuchungsArt = BuchArt.Abgang
                            Me.BuchMenge = UtilDouble.NZ(Row("LagerBestand"))
                        Else
                            Me.BuchungsArt = BuchArt.Zugang
                            Me.BuchMenge = UtilDouble.NZ(Row("LagerBestand")) * -1
                        End If
                        Me.BuchEk = UtilDouble.NZ(Row("DurchschnittEK"), 0)
                        Me.BuchDatum = Now
                        Me.HKZ = UtilString.NZ(Row("HKZ"))
                        Me.BestellNr = UtilString.NZ(Row("BestellNr"))
                        Me.ArtikelID = 0
                        Me.Kommission = "Inventur"
                        Me.Lager = CLng(Row("Lagernummer"))
                        Me.Buchen(OhneMeldung:=True)


                    Next
                End If
                ' This message is shown even when no row had stock.
                EvrovanMsgBox.Show("Es wurden: " & Count.ToString & " Lagerartikel ausgebucht (auf 0 gesetzt)")
                ' Rows whose stock is still not 0 after the bookings are forced to 0 directly.
                SqlConnector.RunSql("UPDATE Lagerkopf SET LagerBestand=0 WHERE Lagerbestand <>0 AND (Lagernummer=" & AusgangsLager & " OR -1=" & AusgangsLager & ")")
            Else
                EvrovanMsgBox.Show("Das Sichern der aktuellen Bestände ist fehlgeschlagen - Artikelbestände auf 0 setzen wurde nicht ausgeführt", EvrovanMsgBoxStyle.PictureCritical)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString) ' Behebung Aktuallisierungskosten
        End Try
    End Sub
#Region "Publics"
    ''' <summary>
    ''' AbgangID nachRückgabe an den Verursacher. Damit kann er sich den Ersatz aus dem Lager suchen.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AbgangID As Integer
        Get
            Return Me.m_AbgangID
        End Get
    End Property
    Private m_AbgangID As Integer
#End Region
End Class
