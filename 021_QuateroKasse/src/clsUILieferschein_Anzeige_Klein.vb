' Drives a panel for finding a delivery note in KleinteilKopf/KleinteilElemente and taking it over
' into the main form's current receipt. A search term fills dtGefundeneLieferscheine. Picking a
' row sets VorgangNr, which loads that note's positions into dtGefundeneLieferscheine_Vorgänge and
' relabels the OK button. When positions may be chosen one by one, the Kopieren column in
' KleinteilElemente holds the current choice, and it is cleared whenever a different note is
' loaded. The OK command books a header line plus the chosen positions, marks them Verarbeitet and
' closes the note once nothing is left; LieferscheinSuchenEnde then returns the main form to entry
' mode.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports BelleTra.Artikel
Imports Quatero.Basis.Datentypen

Public Class clsUILieferschein_Anzeige_Klein
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The interface event is private under another name, so bindings still see PropertyChanged
    ''' while code raises it only through the Friend sub below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the change notification for the given property name; callers must pass the exact
    ''' bound name, since no check is made.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Dim m_VorgangNr As String
    Public Property LieferscheinNr As String
    Public Property GesamtBetrag As Double
    Public Property VorgangNr As String
        Get
            Return m_VorgangNr
        End Get
        Set(value As String)
            m_VorgangNr = value
            ' Assigning a number reloads the position list immediately, so any code that sets
            ' VorgangNr also triggers the Kopieren reset in
            ' GefundeneLieferscheineAnzeigen_Vorgänge when the number changes.
            If UtilInt.NumLeer(m_VorgangNr) = False Then
                GefundeneLieferscheineAnzeigen_Vorgänge()
            End If
        End Set
    End Property

    Public Property Suchbegriff As String
    Private m_HautpForm As clsUiKasseMain
    Private m_dtGefundeneLieferscheine As DataTable
    Private m_dtGefundeneLieferscheine_Vorgänge As DataTable
    Private m_Lieferschein_GefundenVisibility As Visibility = Windows.Visibility.Visible
    ''' <summary>
    ''' Two separate data objects are used so that the search list and the position list keep their
    ''' own state; the second one's VorgangNummer records which note was loaded last.
    ''' </summary>
    Private Property objLieferscheinDaten As clsDaten_Rechnungen
    Private Property objLieferscheinDaten_Vorgänge As clsDaten_Rechnungen

    Public Sub SucheAbbrechen()
        LieferscheinSuchenEnde()
    End Sub

    Private Function VorgangNummerZahl() As Long
        ' Parses the trimmed number with the invariant culture for use in SQL; an empty or
        ' non-numeric VorgangNr throws a FormatException here.
        Return Long.Parse(VorgangNr.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture)
    End Function

    Dim m_AktuelleZeile_Lieferschein_SchnellSuche As Object

    Private Sub Init()
        objLieferscheinDaten = New clsDaten_Rechnungen
        objLieferscheinDaten_Vorgänge = New clsDaten_Rechnungen

        ' Overrides the field's initial Visible, so a new panel starts with the result list
        ' hidden.
        Lieferschein_GefundenVisibility = Windows.Visibility.Hidden
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        m_HautpForm = hauptForm
        Init()
    End Sub

    Private isMarkiert As Boolean = False

    Private cmdMarkieren As UiDelegateCommand

    Public ReadOnly Property Markieren As ICommand
        Get
            ' The command is created on first access and cached, so every binding gets the same
            ' instance.
            If cmdMarkieren Is Nothing Then cmdMarkieren = New UiDelegateCommand(Sub() ExecMarkieren())
            Return cmdMarkieren
        End Get
    End Property
    Public ReadOnly Property Markieren_Visible As Visibility
        Get
            ' Read fresh from the global defaults on each access; no change notification is raised
            ' if that setting changes later.
            If VorgabenVerwalten.globalVorgaben().Lieferschein_MitPositionswahl = True Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Get
    End Property

    Private m_btnOK_Text As String = "OK"

    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(value As String)

            ' Any value other than "OK" is treated as a delivery note number and wrapped, e.g.
            ' "4711" becomes "Lieferschein: 4711 übernehmen"; "OK" restores the plain caption.
            If value <> "OK" Then
                m_btnOK_Text = "Lieferschein: " & value & " übernehmen"
            Else
                m_btnOK_Text = value
            End If
            PropertyChanged("btnOK_Text")
        End Set
    End Property

    Public ReadOnly Property TextGroesse As Integer
        Get
            ' Grows the font by one step per 5 pixels of row height above 30. The division is
            ' floating point and the sum is converted back to Integer, so with an integer base a
            ' height of 43 adds 2.6, which rounds to 3, while 30 adds nothing.
            Return m_HautpForm.TextGroesse_Positionen_MinusZwei + (UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5
        End Get
    End Property

    Public Property ZeilenHöhe As Integer
        Get
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_FakturaVorgangSuchen
        End Get
        Set(value As Integer)
            ' The height lives in the shared global defaults, so it persists beyond this panel;
            ' TextGroesse is notified as well because it is derived from this value.
            VorgabenVerwalten.globalVorgaben().ZeilenHöhe_FakturaVorgangSuchen = value
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
        End Set
    End Property

    Private m_SelectedItemList As Object

    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            m_SelectedItemList = value
            PropertyChanged("SeletedItmeList")

            ' Each selection change re-reads the chosen note, which in turn reloads its positions.
            LieferscheinNummerLesen()
        End Set
    End Property

    Public Sub ExecMarkieren()
        Dim strMitKopieren As String
        ' Without a loaded note there is no KopfNummer to update.
        If UtilString.IsStringLeer(VorgangNr) Then Return


        strMitKopieren = ""

        ' Toggles all positions of the note at once: the first press sets Kopieren=1 on every row
        ' and the next press sets 0. The flag belongs to the panel rather than to a note, so it
        ' carries over when another note is selected.
        If isMarkiert = False Then
            isMarkiert = True
            strMitKopieren = "Kopieren=1"
        Else
            isMarkiert = False
            strMitKopieren = "Kopieren=0"
        End If

        Dim blnOK As Boolean = False
        Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set " & strMitKopieren & " WHERE KopfNummer=" & VorgangNummerZahl())
        ' Reloads so that the grid shows the new Kopieren state from the database.
        GefundeneLieferscheineAnzeigen_Vorgänge()


    End Sub

    Public Property dtGefundeneLieferscheine As DataTable
        Get
            Return m_dtGefundeneLieferscheine
        End Get
        Set(value As DataTable)
            m_dtGefundeneLieferscheine = value
            PropertyChanged("dtGefundeneLieferscheine")
        End Set
    End Property

    Public Property dtGefundeneLieferscheine_Vorgänge As DataTable
        Get
            Return m_dtGefundeneLieferscheine_Vorgänge
        End Get
        Set(value As DataTable)
            m_dtGefundeneLieferscheine_Vorgänge = value
            PropertyChanged("dtGefundeneLieferscheine_Vorgänge")
        End Set
    End Property

    Private m_SuchbegriffFocusSetzen_LSSuche As Boolean

    Public Property SuchbegriffFocusSetzen_LSSuche As Boolean
        Get
            Return m_SuchbegriffFocusSetzen_LSSuche
        End Get
        Set(value As Boolean)
            m_SuchbegriffFocusSetzen_LSSuche = value
            PropertyChanged("SuchbegriffFocusSetzen_LSSuche")
        End Set
    End Property

    Public Property Lieferschein_GefundenVisibility As Visibility
        Get
            Return m_Lieferschein_GefundenVisibility
        End Get
        Set(ByVal vNewValue As Visibility)
            m_Lieferschein_GefundenVisibility = vNewValue
            PropertyChanged("LieferscheinVisibility")
        End Set
    End Property
    Private Sub LieferscheinNummerLesen()


        ' The selection is accessed late-bound; it is expected to be a list of rows that have
        ' "Vorgang" and "LieferscheinNummer" columns. Only the first selected row is used.
        If Not SelectedItemList Is Nothing AndAlso SelectedItemList.Count > 0 AndAlso Not dtGefundeneLieferscheine Is Nothing AndAlso dtGefundeneLieferscheine.Rows.Count > 0 Then
            VorgangNr = SelectedItemList(0).Item("Vorgang")
            LieferscheinNr = UtilString.NZ(SelectedItemList(0).Item("LieferscheinNummer"))
            btnOK_Text = LieferscheinNr
            ' The VorgangNr setter has already loaded the list; by this second call the data
            ' object already has the same number, so the marks are not cleared again.
            GefundeneLieferscheineAnzeigen_Vorgänge()
        Else
            btnOK_Text = "OK"
            ' With no usable selection the button caption and the note number are reset, so OK and
            ' Markieren then do nothing.
            VorgangNr = ""
        End If

    End Sub

    Private cmddoBtnAbbrechen As UiDelegateCommand

    Public ReadOnly Property doBtnAbbrechen As ICommand
        Get
            If cmddoBtnAbbrechen Is Nothing Then cmddoBtnAbbrechen = New UiDelegateCommand(Sub() LieferscheinSuchenEnde())
            Return cmddoBtnAbbrechen
        End Get
    End Property

    Private cmddoBtnOK As UiDelegateCommand

    Public ReadOnly Property doBtnOK As ICommand
        Get
            If cmddoBtnOK Is Nothing Then cmddoBtnOK = New UiDelegateCommand(Sub() LieferscheinInKassenVorgangBuchen())
            Return cmddoBtnOK
        End Get
    End Property
    Private Property AdrName As String
    Private Property AdrGruppe As Integer
    Private Property AdrNummer As Integer
    Private Property Druckdatum As Date

    Private Sub LieferscheinInfos(dt As DataTable)

        ' On a missing or empty result the address and date properties keep their earlier values.
        If dt Is Nothing = True Then Return
        If dt.Rows.Count = 0 Then Return

        AdrName = UtilString.NZ(dt.Rows(0)("Name1"), "")
        AdrNummer = UtilInt.NZ(dt.Rows(0)("KundenNummer"), 0)
        AdrGruppe = UtilInt.NZ(dt.Rows(0)("Gruppe"), 0)
        Druckdatum = UtilDate.NZ(dt.Rows(0)("DruckDatum"))

    End Sub
    Private Sub LieferscheinInfos_Lesen(Nummer As String)
        ' The text overload doubles single quotes before embedding the number in the query.
        Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData("Select Name1, KundenNummer, Gruppe, RechnungsDatum as DruckDatum From KleinteilKopf WHERE Nummer='" & Replace(Nummer, "'", "''") & "'")
        LieferscheinInfos(dt)
    End Sub

    Private Sub LieferscheinInfos_Lesen(Nummer As Integer)
        Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData("Select Name1, KundenNummer, Gruppe, RechnungsDatum as DruckDatum From KleinteilKopf WHERE Nummer=" & Nummer)
        LieferscheinInfos(dt)
    End Sub

    Private Sub AdresseInBeleg()
        If Not UtilInt.NumLeer(AdrNummer) Then
            ' The parentheses around AdrNummer pass it by value, so the called method cannot
            ' change this property even if its parameter is ByRef.
            m_HautpForm.KundenInfosInBeleg((AdrNummer), AdrGruppe, True, True, False)
        End If

    End Sub
    Public Sub LieferscheinInKassenVorgangBuchen()

        Try
            ' Stored in Wie_Bezahlt when the note is closed; the timestamp uses the current
            ' culture's format.
            Dim bezahlt_Wie As String = Now.ToString & " in Kasse"
            If UtilString.IsStringLeer(VorgangNr) Then Exit Sub
            Dim nr As Long = VorgangNummerZahl()

            Dim blnFakturaAlleMenge As Boolean = False


            blnFakturaAlleMenge = False
            If VorgabenVerwalten.globalVorgaben().Lieferschein_MitPositionswahl = True Then
                Dim strArtikelnummerMenge As String
                ' The marks are rebuilt from the grid's OK column instead of trusting earlier
                ' Markieren clicks: all rows are cleared first, then each checked row is set.
                Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Kopieren=0 WHERE KopfNummer=" & nr)
                For Each dtRow As DataRow In dtGefundeneLieferscheine_Vorgänge.Rows
                    If dtRow.Item("OK") <> 0 Then
                        Dim lfdNr As Long = System.Convert.ToInt64(dtRow.Item("LaufendeNummer"), CultureInfo.InvariantCulture)
                        Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Kopieren=1 WHERE KopfNummer=" & nr & " AND LaufendeNummer=" & lfdNr)

                        ' If the checked row belongs to a bundle, every row with the same
                        ' BundleArtikel is also marked, so bundle parts are taken over together
                        ' even when only one was ticked.
                        strArtikelnummerMenge = Vorgabewerte.SqlConnector.DLookUp("BundleArtikel", "KleinteilElemente", "KopfNummer=" & nr & " AND LaufendeNummer=" & lfdNr)
                        If strArtikelnummerMenge <> "" Then
                            Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Kopieren=1 WHERE KopfNummer=" & nr & " AND BundleArtikel='" & Replace(strArtikelnummerMenge, "'", "''") & "'")
                        End If

                    End If
                Next
            End If

            ' Loads customer, group and print date from the note header, then passes the customer
            ' to the receipt when a customer number is present.
            LieferscheinInfos_Lesen(CInt(VorgangNr))
            AdresseInBeleg()

            '-- Lieferstand
            Dim s As New ArtikelSatz_DORDEREL()
            s.Bezeichnung = "LS: " & VorgangNr
            s.Matchcode = "Lieferschein: " & LieferscheinNr & " vom: " & Druckdatum
            s.Menge = 0
            s.MwstKz = 3
            s.ArtikelNummer = VorgangNr
            s.Vk1 = 0
            s.Vk2 = 0
            m_HautpForm.objPositionen.NeuerVorgang_Lieferschein(s)


            Dim dtKleinteil As DataTable
            If VorgabenVerwalten.globalVorgaben().Lieferschein_MitPositionswahl = True Then
                ' SQL AND binds before OR, so this selects the marked, unprocessed positions of
                ' the note plus all of its GS rows that are already processed. The branch below
                ' omits the Kopieren test and so takes every unprocessed position.
                dtKleinteil = Vorgabewerte.SqlConnector.GetData("SELECT * FROM KleinteilElemente WHERE Kopieren<>0 AND KopfNummer=" & nr & " AND Verarbeitet=0 or (KopfNummer=" & nr & " AND Kennziffer = 'GS' AND Verarbeitet<>0)")
            Else
                dtKleinteil = Vorgabewerte.SqlConnector.GetData("SELECT * FROM KleinteilElemente WHERE KopfNummer=" & nr & " AND Verarbeitet=0 or (KopfNummer=" & nr & " AND Kennziffer = 'GS' AND Verarbeitet<>0)")
            End If

            If dtKleinteil Is Nothing = False Then
                For Each dtRow As DataRow In dtKleinteil.Rows
                    ' The same ArtikelSatz_DORDEREL is refilled from each row before it is handed
                    ' to NeuerVorgang.
                    Quatero.Kasse.Daten.clsDaten_Rechnungen.POsitionMitLSDatenBesetzen(s, dtRow)
                    m_HautpForm.objPositionen.NeuerVorgang(s)
                Next
            End If

            ' With position choice only the taken rows are marked processed, and the header is
            ' closed only when none remain. For example, taking 3 of 5 positions leaves 2 open and
            ' the note stays active; taking those 2 later brings the count to 0 and closes it.
            If VorgabenVerwalten.globalVorgaben().Lieferschein_MitPositionswahl = True Then
                Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Verarbeitet=1  Where Kopieren <>0 AND KopfNummer=" & nr)
                Dim anz As Integer = UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("LaufendeNummer", "KleinteilElemente", "KopfNummer=" & nr & " AND Verarbeitet=0"), 0)
                If anz = 0 Then
                    Vorgabewerte.SqlConnector.RunSql("Update KleinteilKopf Set Abgeschlossen=1, Bezahlt = 1, InAktiv = 1, Wie_Bezahlt ='" & bezahlt_Wie & "' Where Nummer=" & nr)
                End If

            Else
                ' Without position choice the whole note is processed and closed in one step.
                Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Verarbeitet=1  Where KopfNummer=" & nr)
                Vorgabewerte.SqlConnector.RunSql("Update KleinteilKopf Set Abgeschlossen=1, Bezahlt = 1, InAktiv = 1, Wie_Bezahlt ='" & bezahlt_Wie & "' Where Nummer=" & nr)
            End If

            ' Tells the main form that note lines were added, then closes the panel.
            m_HautpForm.LSWurdeEingefügt = True
            LieferscheinSuchenEnde()
        Catch ex As Exception
            ' Only reports the error; updates issued before the exception are not reversed here.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub LieferscheinSuchenEnde()
        ' Shared exit for cancel, Escape, SucheAbbrechen and a finished takeover: it re-enables
        ' the main form's buttons, hides both result panels and returns to entry mode.
        m_HautpForm.FunktionsButtonsEnabled = True
        m_HautpForm.Lieferschein_GefundenVisibility = Visibility.Hidden
        m_HautpForm.Lieferschein_Vorgänge_GefundenVisibility = Visibility.Hidden
        m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub

    Public Sub LieferscheinSucheKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Escape Then
            ' Marked handled so that Escape goes no further than closing the search.
            e.Handled = True
            LieferscheinSuchenEnde()
        End If
    End Sub

    Public Sub GefundeneLieferscheineAnzeigen()

        ' NZ turns an unset search term into a string before querying.
        dtGefundeneLieferscheine = objLieferscheinDaten.GetLieferschein_DT(UtilString.NZ(Suchbegriff))
        ' The setter does not compare values, so assigning True raises the notification on every
        ' search and lets the view move focus back to the search box each time.
        SuchbegriffFocusSetzen_LSSuche = True

    End Sub

    Public Sub GefundeneLieferscheineAnzeigen_Vorgänge()

        ' A different note than the one last loaded means the old choice no longer applies, so in
        ' position-choice mode all Kopieren marks of the new note are cleared before it is shown.
        If objLieferscheinDaten_Vorgänge.VorgangNummer <> VorgangNr Then
            Dim blnMarkierung As Boolean = False
            If VorgabenVerwalten.globalVorgaben().Lieferschein_MitPositionswahl = True Then
                Vorgabewerte.SqlConnector.RunSql("Update KleinteilElemente Set Kopieren=0 WHERE KopfNummer=" & VorgangNummerZahl())
            End If
        End If

        objLieferscheinDaten_Vorgänge.VorgangNummer = VorgangNr


        ' The data object reads the note to load from the VorgangNummer set just above, so that
        ' assignment must come first.
        dtGefundeneLieferscheine_Vorgänge = objLieferscheinDaten_Vorgänge.GetLieferschein_Vorgänge_DT("", True, 0)

    End Sub

End Class
