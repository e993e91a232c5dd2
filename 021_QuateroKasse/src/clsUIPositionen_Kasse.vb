Imports System.ComponentModel
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports VB = Microsoft.VisualBasic
Imports Belletra.Artikel.Allgemein
Imports Quatero.Basis.Datenbank 'Tag benötigt

''' <summary>
''' hält die Klasse hinter dem Listen Kontrol
''' </summary>
''' <remarks></remarks>
Public Class clsUIPositionen_Kasse
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Merkt die Form der Hauptkasse
    ''' </summary>
    ''' <remarks></remarks>
    Private m_HauptForm As clsUiKasseMain
    ''' <summary>
    ''' merkt den Auslöser
    ''' </summary>
    ''' <remarks></remarks>
    Private m_TasteInPositionenGedrückt As KeyEventArgs

    ''' <summary>
    ''' Für das Merken des Kassennummer
    ''' </summary>
    ''' <remarks></remarks>
    Property KassenNummer As Integer
    Property BelegNr As Integer

    Property AdrNummer As Integer


    ''' <summary>
    ''' Aktuell angezeigt Zeile z.B. beim Suchen
    ''' </summary>
    ''' <remarks></remarks>
    Property LaufendeNummer As Integer
    ''' <summary>
    ''' Gibt an ob die KoordinateChanged Routine wegen der Rabattberechnung ausgeführt wird
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Property BeimSpeichern As Boolean = False
    ''' <summary>
    ''' Hält den max. Kundenrabatt des Kunden/im Preisgrup hinterlegt
    ''' </summary>
    ''' <remarks></remarks>
    Property KundenRabatt As Double = 0
    ''' <summary>
    ''' Merkt die Ausgewählten Items für evtl z.B. für Druck
    ''' </summary>
    ''' <remarks></remarks>
    Property m_SelectedItemList_Merken As New Collection
    ''' <summary>
    ''' Merkt die Liste
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SelectedItemList As IList = Nothing
    ''' <summary>
    ''' Aktuell selektierte Zeile
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SelektierteZeile As Quatero.Kasse.Daten.clsDaten_Vorgänge_Row
    ''' <summary>
    ''' Aktuell angezeigte Zeile
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Rows As Quatero.Kasse.Daten.clsDaten_Vorgänge
    Private m_MengeBearbeitet As Boolean
    ''' <summary>
    ''' Aktuell selektierte Items 
    ''' bei Selectionchanged gemerkt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectedItemList As IList
        Get
            Return m_SelectedItemList
        End Get
        Set(ByVal Value As IList)
            Me.m_SelectedItemList = Value
            If Not Value Is Nothing AndAlso Value.Count > 0 Then
                ' TryCast gives Nothing when the first item is not a receipt row, and that then
                ' counts as no selection.
                SelektierteZeile = TryCast(Me.SelectedItemList(0), Quatero.Kasse.Daten.clsDaten_Vorgänge_Row)
                ' The remembered list is replaced only for a non-empty selection. An empty or
                ' Nothing selection keeps the last items, so PositionSelektiert_MerkenGesetzt can
                ' still be True while PositionSelektiert is False.
                Me.m_SelectedItemList_Merken.Clear()
                For Each x As Object In Value
                    m_SelectedItemList_Merken.Add(x)
                Next
            Else
                SelektierteZeile = Nothing
            End If
        End Set
    End Property
    ''' <summary>
    ''' Gibt die Anzeigen Zeile wieder 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SelektierteZeile As Quatero.Kasse.Daten.clsDaten_Vorgänge_Row
        Get
            Return m_SelektierteZeile
        End Get
        Set(ByVal Wert As Quatero.Kasse.Daten.clsDaten_Vorgänge_Row)
            m_SelektierteZeile = Wert
        End Set
    End Property
    Public ReadOnly Property AktRabatt As Double
        Get
            If Not m_SelektierteZeile Is Nothing Then
                Return m_SelektierteZeile.Rabatt
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Ablösung für Me.Rows
    ''' raus fallen zu lasen Felder die für Suche verwendet werden
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SpaltenAusblenden As String()
        Get
            ' A new array is built on each read, so a caller changing it does not affect later
            ' reads.
            SpaltenAusblenden = New String() {"Bestellnummer"}
        End Get

    End Property

#Region "Anzeige"
    ''' <summary>
    ''' Gibt die Anzahl der Exemplare des Beleges wieder
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AnzeigeExemplare() As Integer
        Get
            ' Reads the field, not Rows, so showing the count never creates an empty row set.
            If Not Me.m_Rows Is Nothing Then
                Return Quatero.Basis.Datentypen.UtilInt.NZ(Me.m_Rows.Get_BelegAnzExemplare, 0)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gibt die Belegsumme wieder
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AnzeigeBelegSumme() As Double
        Get
            If Not Me.m_Rows Is Nothing Then
                Return Quatero.Basis.Datentypen.UtilDouble.NZ(Me.m_Rows.Get_BelegSumme, 0)
            Else
                Return 0
            End If
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Liefert bzw. setzt die Anzuzeigenden Daten
    ''' Wird verwendet damit der Vorgang noch bearbeitet werden kann,
    ''' auch wenn die Form nicht mehr aktiv ist
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Rows() As Quatero.Kasse.Daten.clsDaten_Vorgänge
        Get
            ' Created on first access with the KassenNummer and BelegNr set at that moment.
            ' Changing them later does not change an existing set; Get_Positionen copies them in
            ' again.
            If Me.m_Rows Is Nothing Then
                m_Rows = New Daten.clsDaten_Vorgänge(KassenNummer, BelegNr)
            End If
            Return Me.m_Rows
        End Get
        Set(ByVal Value As Daten.clsDaten_Vorgänge)
            Me.m_Rows = Value
            ' Both input permissions depend on Rows, so the screen must read them again when the
            ' set is replaced.
            PropertyChanged("Rows")
            PropertyChanged("MengenEingabeZugelassen")
            PropertyChanged("VKEingabeZugelassen")
        End Set
    End Property
    ''' <summary>
    ''' Merkt für die Logik der Tastendrücke in der Liste wobei 
    ''' wir das nicht als Command umsetzen können
    ''' TasteInPositionenGedrückt Setzen um nach Speichern von Akt Bezeichnungs Tupel -> Leertaste -> zu sorgen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TasteInPositionenGedrückt() As KeyEventArgs
        Get
            Return m_TasteInPositionenGedrückt
        End Get
        Set(ByVal tasteNeu As KeyEventArgs)
            m_TasteInPositionenGedrückt = tasteNeu
            ' Only Delete and Return move the focus back to the search field. Other keys are only
            ' kept.
            If (tasteNeu.Key = Key.Delete Or tasteNeu.Key = Key.Return) Then
                m_HauptForm.DoSuchbegriffFocusSetzen(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Merkt ob die aktuelle Zeile bearbeitet wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MengeBearbeitet As Boolean
        Get
            Return m_MengeBearbeitet
        End Get
        Set(ByVal value As Boolean)
            m_MengeBearbeitet = value
            ' The sum and the display are refreshed first, then bound controls are told that the
            ' flag changed.
            AnzeigeBelegSummeAktualisieren()
            PropertyChanged("MengeBearbeitet")
        End Set
    End Property

    ''' <summary>
    ''' Gibt zurück ob die Ekneingabe zum Editieren zugelassen ist
    ''' 20.07.11
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property VKEingabeZugelassen() As Boolean
        Get
            ' Price editing needs at least one row, a selected row and permission from the main
            ' form. Without rows or a selection it is always off.
            If Not Rows Is Nothing AndAlso Rows.Rows.Count > 0 AndAlso PositionSelektiert() Then
                Return m_HauptForm.AktionZugelassen(clsUiKasseMain.AktionenBeimErfassen.PreisAendern)
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' gibt zurück ob die Mengen zum Editieren frei gegeben ist
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MengenEingabeZugelassen() As Boolean
        Get
            If Not Rows Is Nothing AndAlso Rows.Rows.Count > 0 AndAlso PositionSelektiert() Then
                Return m_HauptForm.AktionZugelassen(clsUiKasseMain.AktionenBeimErfassen.MengeAendern)
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' gibt zurück ob aktuell eine Position in der Liste selektiert ist
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PositionSelektiert_MerkenGesetzt() As Boolean
        Return Not m_SelectedItemList_Merken Is Nothing AndAlso m_SelectedItemList_Merken.Count > 0
    End Function
    ''' <summary>
    ''' gibt zurück ob aktuell eine Position in der Liste selektiert ist
    ''' 13.07.11 bereinigt um merkfelder benutzug
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PositionSelektiert() As Boolean
        ' A row with LfdNummer 0 or below counts as not selected.
        Return Not SelektierteZeile Is Nothing AndAlso SelektierteZeile.LfdNummer > 0
    End Function

    Private Function PositionenVorhanden() As Boolean
        Return Not Rows Is Nothing AndAlso Rows.Rows.Count > 0
    End Function
    ''' <summary>
    ''' Funktioniert die Anzeige der AnzeigeBelegSumme inkl sonstiger Felder die mit der Anzeige zusammenhängen
    ''' 16.11.12 ruft Form noch auf deswegen Public gesetzt zu lassen 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AnzeigeBelegSummeAktualisieren()
        If Not m_HauptForm.objPositionen.Rows Is Nothing Then
            Debug.Print("AnzeigeBelegSummeAktualisieren")
            PropertyChanged("AktRabatt")
            PropertyChanged("AnzeigeExemplare")
            PropertyChanged("AnzeigeBelegSumme")

            'ZahlenDisplay aktualisieren
            If m_HauptForm.KassenModus = clsUiKasseMain.eModus.Erfassen AndAlso Not UtilDouble.NumLeer(AnzeigeBelegSumme) _
                                                                                    AndAlso PositionenVorhanden() AndAlso PositionSelektiert() Then
                If Me.SelektierteZeile.Bezeichnung <> "" Then
                    Quatero.Kasse.Daten.DiverseFunktionen.DisplayAnzeigen(Me.SelektierteZeile.Bezeichnung, Me.SelektierteZeile.VK)
                ElseIf Me.SelektierteZeile.MatchCode <> "" Then
                    Quatero.Kasse.Daten.DiverseFunktionen.DisplayAnzeigen(Me.SelektierteZeile.MatchCode, Me.SelektierteZeile.VK)
                End If
            End If
        End If
    End Sub

    Private Sub BelegDatumAktualisieren()
        ' Any failure, including a missing head row, is caught and ignored, so adding a line never
        ' stops here.
        Try
            ' DateDiff counts the minute boundaries passed since ZahlungsZeit. With more than 30,
            ' the receipt head gets the current date and time and is saved, so a receipt left open
            ' for a while is dated again when lines are added. After 31 minutes the date moves;
            ' after 30 it does not.
            If (DateDiff(DateInterval.Minute, m_HauptForm.objBelegeDaten.Rows(0).ZahlungsZeit, Now) > 30) Then
                m_HauptForm.objBelegeDaten.Rows(0).Datum = Now()
                m_HauptForm.objBelegeDaten.Rows(0).ZahlungsZeit = Now()
                m_HauptForm.objBelegeDaten.Rows(0).Speichern()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Neue Position aufnehmen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL) As Boolean
        Dim funkOK As Boolean = True
        Try
            m_HauptForm.KassenTitelSetzen("NeuerVorgang 1", False)
            BelegDatumAktualisieren()
            m_HauptForm.KassenTitelSetzen("NeuerVorgang 2", False)
            AdrNummer = m_HauptForm.objBelegeDaten.Rows(0).AdrNummer  'Wegen Rabattbestimmung
            ' Must be set before Rows.NeuerVorgang, so that the new line is created with the
            ' customer of the receipt head.
            Rows.AdrNummer = AdrNummer
            Me.Rows.NeuerVorgang(ArtikelDaten)
            m_HauptForm.KassenTitelSetzen("NeuerVorgang 3", False)

            m_HauptForm.objArtikel_DetailsAnzeigen.LetzterEK = ArtikelDaten.LetztEkDatum
            m_HauptForm.objArtikel_DetailsAnzeigen.LetzterVK = ArtikelDaten.BewegungsDatum
            m_HauptForm.objArtikel_DetailsAnzeigen.LagerBestand = ArtikelDaten.LagerBestand
            m_HauptForm.objArtikel_DetailsAnzeigen.MwstSatz = ArtikelDaten.MwstSatz & " %"
            m_HauptForm.KassenTitelSetzen("NeuerVorgang 4", False)
            m_HauptForm.TELNOREN_PreisSetzen(True)
            ' Reached only when every step above succeeded. On an exception the search term stays,
            ' the error text is shown and False is returned.
            m_HauptForm.SuchBegriff = ""
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function
    ''' <summary>
    ''' Positionen Holen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Get_Positionen()
        Rows.KassenNr = KassenNummer
        Rows.BelegNr = BelegNr
        Rows.AdrNummer = UtilInt.NZ(AdrNummer)
        Rows.Get_Vorgänge()
        ' The keys are copied in before loading, so the set reads the current receipt. Afterwards
        ' the form's current row goes back to the first.
        m_HauptForm.AktuelleZeile = 0
    End Sub

    ''' <summary>
    ''' Neue Position aufnehmen für Schulbuchbestellung
    ''' </summary>
    ''' <param name="ReservierungsNummer"></param>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_SchulbuchArtikel(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL, _
                                                  ByVal ReservierungsNummer As String) As Boolean
        ' The receipt date is checked before the Try. It handles its own errors, so nothing from
        ' it reaches the catch below. The same holds for the other NeuerVorgang variants.
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_SchulbuchArtikel(ArtikelDaten, ReservierungsNummer)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function

    ''' <summary>
    ''' Neuer Vorgang für die LehrmittelGutscheinVerrechnung
    ''' </summary>
    ''' <param name="ArtikelDaten">daten des artikels</param>
    ''' <param name="ReservierungsNummer">und die reservierungsnummer</param>
    ''' <returns>bug</returns>
    ''' <remarks>
    ''' dient dazu im vorgangs artikel die info aufzunehmen, diesen artikel jetzt gemäss dem preis für lehrmittelgutschein abrechnen
    ''' und sonst eigentlich gleich dem anzahlung verrechnen vorgang!
    ''' </remarks>
    Public Function NeuerVorgang_LehrmittelGutscheinVerrechnen(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL, _
                                                      ByVal ReservierungsNummer As String) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_LehrmittelGutscheinVerrechnen(ArtikelDaten, ReservierungsNummer)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function

    ''' <summary>
    ''' Neuer Vorgang für verrechnung einer Anzahlung
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_AnzahlungVerrechnen(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL, _
                                                     ByVal ReservierungsNummer As String) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_AnzahlungVerrechnen(ArtikelDaten, ReservierungsNummer)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK

    End Function
    ''' <summary>
    ''' Neuer Vorgang für verrechnung einer Anzahlung
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_AnzahlungVerrechnen(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_AnzahlungVerrechnen(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK

    End Function
    ''' <summary>
    ''' Neuer Vorgang für Anzahlung (Vorauszahlung für das RABATT_ARTIKEL_KNZ = "ANZ";
    ''' nicht mndst eine Position vorhanden um Anzahlung wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Anzahlung(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Anzahlung(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang für Anzahlung (Vorauszahlung für das RABATT_ARTIKEL_KNZ = "ANZ";
    ''' nicht mndst eine Position vorhanden um Anzahlung wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Anzahlung(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Anzahlung(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang für Anzahlung (Vorauszahlung für das RABATT_ARTIKEL_KNZ = "GSR";
    ''' nicht mndst eine Position vorhanden um Anzahlung wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Gutschrift(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan, Optional ByVal GutscheinVonKasse As Integer = 0) As Boolean
        'Wenn extern kein wert vorgeben wird, gilt die aktuelle Kasse NR
        If GutscheinVonKasse = -1 Then
            ' Only -1 is replaced by this till's number. The default 0 and any other value are
            ' passed to Rows.NeuerVorgang_Gutschrift as given.
            GutscheinVonKasse = m_HauptForm.KassenNr
        End If
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Gutschrift(ArtikelDaten, GutscheinVonKasse)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang für Gutschein (Vorauszahlung für das GUTSCHEIN_ARTIKEL_KNZ = "GSN";
    ''' nicht mndst eine Position vorhanden um Gutschein wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Gutschein(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Gutschein(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try

        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang für Gutschein (Vorauszahlung für das GUTSCHEIN_ARTIKEL_KNZ = "GSN";
    ''' nicht mndst eine Position vorhanden um Gutschein wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Gutschein(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Gutschein(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try

        Return funkOK
    End Function

    ''' <summary>
    ''' Neuer Vorgang Rechnung;
    ''' nicht mndst eine Position vorhanden um Gutschein wieder als Artikelposition auszuweisen
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Rechnung(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Rechnung(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try

        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang Lieferschein;
    ''' nicht mndst eine Position vorhanden um Gutschein wieder als Artikelposition auszuweisen
    ''' DORDEREL VERSION (20.01.13)
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang_Lieferschein(ByVal ArtikelDaten As Daten.ArtikelSatz_DORDEREL) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Lieferschein(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try

        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang Lieferschein (EVROVAN VERSION)
    ''' </summary>
    ''' <param name="ArtikelDaten">datenpaket mit daten zum VK</param>
    ''' <returns>gibt base bzw. bug</returns>
    ''' <remarks>erzeugt eine vorgangsposition in daten.Vorgang (geht über me.rows)</remarks>
    Public Function NeuerVorgang_Lieferschein(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan) As Boolean
        BelegDatumAktualisieren()
        Dim funkOK As Boolean = True
        Try
            Me.Rows.NeuerVorgang_Lieferschein(ArtikelDaten)
            AnzeigeBelegSummeAktualisieren()
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try

        Return funkOK
    End Function
    ''' <summary>
    ''' Neuer Vorgang
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>
    Public Function NeuerVorgang(ByVal ArtikelDaten As Daten.ArtikelSatz_Evrovan, Optional ByVal PreisIstBrutto As Boolean = False) As Boolean
        Dim funkOK As Boolean = True
        Try
            BelegDatumAktualisieren()
            ' Unless the caller passes True, the price in ArtikelDaten is treated as not gross.
            Me.Rows.NeuerVorgang(ArtikelDaten, PreisIstBrutto)

            m_HauptForm.objArtikel_DetailsAnzeigen.LetzterEK = ArtikelDaten.LetztEkDatum
            m_HauptForm.objArtikel_DetailsAnzeigen.LetzterVK = ArtikelDaten.BewegungsDatum
            m_HauptForm.objArtikel_DetailsAnzeigen.LagerBestand = ArtikelDaten.LagerBestand
            m_HauptForm.objArtikel_DetailsAnzeigen.MwstSatz = ArtikelDaten.MwstSatz & " %"
            AnzeigeBelegSummeAktualisieren()
            m_HauptForm.SuchBegriff = ""
        Catch ex As Exception
            funkOK = False
            MsgBox(ex.ToString())
        End Try
        Return funkOK
    End Function
    ''' <summary>
    ''' Artikel Suche über SuchFenster starten
    ''' und wenn ein Satz zurück kommt Daten übernehmen
    ''' FUNKTIONIERT für NICHT Barcodesuche
    ''' 03.06.12
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ArtikelSuchFensterÖffnen()
        Dim objArtikelDaten As New Daten.clsArtikelHandling_DORDEREL
        objArtikelDaten.KundenRabatt = Me.KundenRabatt
        Dim GefundenOK As Boolean = objArtikelDaten.SuchFensterÖffnen()
        ' A line is added only for a hit from the search window. The customer's discount is handed
        ' over before the window opens.
        If GefundenOK = True Then
            NeuerVorgang(objArtikelDaten)
        End If
    End Sub
    ''' <summary>
    ''' Sucht und Korrigiert die Daten anhand einer SuchNr
    ''' </summary>
    ''' <param name="ArtikelIdent"></param>
    ''' <remarks></remarks>
    Public Sub ArtikelDatenSuchen(ByVal ArtikelIdent As Integer)
        Dim objArtikelDaten As New Daten.clsArtikelHandling_DORDEREL(ArtikelIdent)
        objArtikelDaten.KundenRabatt = Me.KundenRabatt
        Dim GefundenOK As Boolean = objArtikelDaten.Nachlesen()
        If GefundenOK = False Then
            Exit Sub
        End If
        'Menge aktualisieren
        objArtikelDaten.Menge = (UtilDouble.NZ(m_HauptForm.MengeAusEingabe, 0))
        ' The entered quantity is used once and then cleared, so the next article starts without
        ' it. No entry gives Menge 0, and the quantity price below is skipped.
        m_HauptForm.MengeAusEingabe = Nothing
        'Mengenpreis suchen
        If objArtikelDaten.Menge > 1 Then
            Dim artikel As New ArtikelBase(ArtikelIdent, Nothing)

            objArtikelDaten.Vk2 = artikel.getPriceInfo(objArtikelDaten.Menge).VK
            objArtikelDaten.Vk1 = artikel.getPriceInfo(objArtikelDaten.Menge).VK_Rabattiert
            ' Here Staffelrabatt (a fraction, so 0.1 gives 10) replaces Rabatt outright. In
            ' ArtikelEintragen only a larger value replaces it.
            objArtikelDaten.Rabatt = artikel.getPriceInfo(objArtikelDaten.Menge).Staffelrabatt * 100
            If objArtikelDaten.Rabatt > 0 AndAlso DiverseFunktionen.IstRabattierbar(UtilInt.NZ(objArtikelDaten.ArtikelID, 0)) Then
                objArtikelDaten.Rabattierbar = True
            End If
        End If
        NeuerVorgang(objArtikelDaten)
    End Sub

    ''' <summary>
    ''' Sucht und Korrigiert die Daten anhand einer SuchNr
    ''' </summary>
    ''' <param name="HKZ"></param>
    ''' <param name="Bestellnr"></param>
    ''' <remarks></remarks>
    Public Sub ArtikelDatenSuchen(ByVal HKZ As String, ByVal Bestellnr As String)

    End Sub
    ''' <summary>
    ''' Prüft ob der Artikel als Reservation hinterlegt ist
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ArtikelPrüfenObvonKundebestellt()
    End Sub

    ''' <summary>
    ''' Sucht und Korrigiert die Daten anhand des Suchstrings
    ''' 10.12.12 Mengenpreise implementiert
    ''' 13.05.13 Vollständig überarbeitet (Mengenpreise, Menge>1 Abfragen)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ArtikelDatenSuchen(ByRef objArtikelDaten As Daten.clsArtikelHandling_DORDEREL, Optional ByVal KeineSucheNachReservierung As Boolean = False, Optional ByVal VollTextSuche As Boolean = True)
        ' A new search object replaces the caller's one through ByRef, so the caller sees the
        ' found data even when no line is added.
        objArtikelDaten = New Daten.clsArtikelHandling_DORDEREL(m_HauptForm.SuchBegriff)
        objArtikelDaten.VollTextSuche = VollTextSuche
        objArtikelDaten.KundenRabatt = UtilDouble.NZ(KundenRabatt, 0)
        objArtikelDaten.AdrNummer = AdrNummer
        Dim GefundenOK As Boolean = objArtikelDaten.SucheEinenArtikel()
        If GefundenOK = True Then
            ArtikelEintragen(objArtikelDaten, KeineSucheNachReservierung)
            Exit Sub
        End If
        m_HauptForm.ExecSchnellSuche_Start()
        ' The quick search result is taken over only when it holds exactly one article. With none
        ' or several hits, no line is added.
        If Me.m_HauptForm.objArtikelGefunden.objArtikelDaten.Rows.Count = 1 Then
            ' The hit is read again by its ID. Only a successful read adds the line, moves the
            ' focus to the search field and calls ArtikelGefundenEnde.
            objArtikelDaten.ArtikelID = Me.m_HauptForm.objArtikelGefunden.objArtikelDaten.Rows(0).ArtikelIdent
            GefundenOK = objArtikelDaten.Nachlesen()
            If GefundenOK = True Then
                ArtikelEintragen(objArtikelDaten, KeineSucheNachReservierung)
                m_HauptForm.DoSuchbegriffFocusSetzen(False)
                m_HauptForm.objArtikelGefunden.ArtikelGefundenEnde()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Funktion um beim ArtikelDatenSuchen zu erleichtern
    ''' setzt die Artikel/Schulbuchthematik in Setuation korrekt
    ''' </summary>
    ''' <param name="objArtikelDaten"></param>
    Private Sub ArtikelEintragen(ByRef objArtikelDaten As Daten.clsArtikelHandling_DORDEREL, Optional ByVal KeineSucheNachReservierung As Boolean = False)
        m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 05", False)
        ' Unless KeineSucheNachReservierung is set, only a school-book article goes on from here.
        ' Any other hit leaves the method without adding a line.
        If Not KeineSucheNachReservierung Then
            m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 06", False)
            If objArtikelDaten.ArtikelKommtVonOrt = Daten.ArtikelSatz_DORDEREL.eArtikelKommtVonOrt.NurLagerArtikel Then
                m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 07", False)
                'hier muss sowohl bei suchbegriff 0392201107 Als auch 3941094301 weitere Verarbeitung stattfinden
            Else
                m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 08", False)
                Exit Sub
            End If
        End If
        m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 09", False)
        'Menge ist hier die eingegebene Menge
        objArtikelDaten.Menge = UtilDouble.NZ(m_HauptForm.MengeAusEingabe, 0)
        Dim artikel As New ArtikelBase(objArtikelDaten.ArtikelID, Nothing)
        'Mengenpreis suchen
        'wir suchen einen Mengenpreis wenn die Menge über einer ist
        'und ausserdem ein Artikel gefunden wurde der kein Schulbuchartikel ist
        'sondern in der vksatztablle nachgeschlagen wird
        'ausserdem machen wir das alles nicht wenn wir eine ISSN haben, weil der artikel immer eine menge von 1 hat
        If UtilInt.NZ(objArtikelDaten.ArtikelID, 0) > 0 And objArtikelDaten.Menge > 1 Then
            m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 10", False)
            m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 11", False)
            Dim suchtyp As LiBraSBiblio.WhichKeyType

            ' The search term picks the branch. For GtinIsbnEanMCodeUndWeiter the ISSN lookup is
            ' used, based on the current Vk2. All other key types use getPriceInfo, run through
            ' VK2FeldSetzen with the VAT code.
            suchtyp = ArtikelBase.WhichKey(objArtikelDaten.Suchbegriff, False)
            If suchtyp <> LiBraSBiblio.WhichKeyType.eIsISSN Then
                objArtikelDaten.Vk2 = Vorgabewerte.VK2FeldSetzen(UtilDouble.NZ(artikel.getPriceInfo(objArtikelDaten.Menge).VK, 0), UtilInt.NZ(objArtikelDaten.MwstKz))
                ' Vk1 is replaced only when the quantity lookup gives a discounted price that
                ' NumLeer does not count as empty. Otherwise the Vk1 from the search stays.
                If Not UtilDouble.NumLeer(UtilDouble.NZ(artikel.getPriceInfo(objArtikelDaten.Menge).VK_Rabattiert, 0)) Then
                    objArtikelDaten.Vk1 = Vorgabewerte.VK2FeldSetzen(UtilDouble.NZ(artikel.getPriceInfo(objArtikelDaten.Menge).VK_Rabattiert, 0), UtilInt.NZ(objArtikelDaten.MwstKz))
                End If
                'Rabatt rausfinden und setzen
                Dim staffelrabatt As Double = UtilDouble.NZ(artikel.getPriceInfo(objArtikelDaten.Menge).Staffelrabatt * 100, 0)
                'staffelrabatt ausweisen da größer als von verlag
                'aber evtl immer überschreiben wenn in getpriceinfo nur der rabatt aus der staffelrabatttabelle übermittelt wird
                If staffelrabatt > UtilDouble.NZ(objArtikelDaten.Rabatt) Then
                    objArtikelDaten.Rabatt = staffelrabatt
                End If
            Else
                objArtikelDaten.Vk2 = UtilDouble.NZ(artikel.getPriceInfoISSN(objArtikelDaten.Menge, objArtikelDaten.Vk2).VK, 0)
                ' Vk2 was already replaced on the line above, so this lookup and the one below get
                ' the quantity VK as their base, not the VK from the search.
                objArtikelDaten.Vk1 = UtilDouble.NZ(artikel.getPriceInfoISSN(objArtikelDaten.Menge, objArtikelDaten.Vk2).VK_Rabattiert, 0)
                'Rabatt rausfinden und setzen
                Dim staffelrabatt As Double = UtilDouble.NZ(artikel.getPriceInfoISSN(objArtikelDaten.Menge, objArtikelDaten.Vk2).Staffelrabatt * 100, 0)
                'staffelrabatt ausweisen da größer als von verlag
                'aber evtl immer überschreiben wenn in getpriceinfo nur der rabatt aus der staffelrabatttabelle übermittelt wird
                If staffelrabatt > UtilDouble.NZ(objArtikelDaten.Rabatt) Then
                    objArtikelDaten.Rabatt = staffelrabatt
                End If
            End If

            m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 12", False)
            ' Rabattierbar is only ever set to True here and never reset. A discount of 0 leaves
            ' the flag as the search returned it.
            If objArtikelDaten.Rabatt > 0 AndAlso DiverseFunktionen.IstRabattierbar(CInt(objArtikelDaten.ArtikelID)) Then
                objArtikelDaten.Rabattierbar = True
            End If
            m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 13", False)
        End If
        m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 14", False)
        NeuerVorgang(objArtikelDaten)
        m_HauptForm.KassenTitelSetzen("ArtikelDatenSuchen 15", False)
    End Sub


    #Region "Events"
    Public Sub New(ByVal hauptForm As clsUiKasseMain)
        m_HauptForm = hauptForm
        ' Till and receipt number are copied once from the main form. Later changes there reach
        ' this object only when these properties are set again.
        Me.KassenNummer = m_HauptForm.KassenNr
        Me.BelegNr = m_HauptForm.BelegNr
    End Sub
    ''' <summary>
    ''' Event um die UI zu benachrichtigen
    ''' </summary>
    ''' <remarks></remarks>
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Feuert Event
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PropertyChanged(ByVal Name As String)
        ' Name must match a public property name exactly, or bound controls do not refresh.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region
End Class
