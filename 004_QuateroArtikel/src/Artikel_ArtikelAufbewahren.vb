' Shows the articles marked as deleted for one dealer code, held in m_hkz. The user can delete
' them for good or restore them, either all at once with the buttons or one row at a time from a
' right-click menu. On Shown the dealer grid is loaded and a start date is set, m_hkz is settled,
' and the article grid is filled. Any change of dealer, date or data calls ArtikelGridSetzen
' again, which rebuilds the article grid through Artikel_GridsManagen. Each delete or restore
' first checks the Artikel_Bearbeiten right and asks for confirmation. It then hands a Bestellnr
' range and a date to Artikel_DatenHandling.
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten.Artikel_SqlConnector

Public Class Artikel_GelöschteBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Dealer code that scopes every query here, including the DMin/DMax filters. It comes from the
    ''' constructor and can be replaced in Shown or by a click in the dealer grid.
    ''' </summary>
    Private m_hkz As String
    ''' <summary>
    ''' Declared WithEvents so m_grdHändler_CellClick is wired. It is assigned only in Shown, so
    ''' that handler cannot fire before the form is shown.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView


    ''' <summary>
    ''' Gridanzeige gelöschte Artikel in grdArtikel befüllen
    ''' </summary>
    ''' <param name="Zurück">Wenn true wird auf die ersten x Sätze hochgeblättert</param>
    ''' <remarks>Wurde von Weitersuchen gesetzt um leere Grids zu verhindern. Der Code  wurde von dort in eine öffentliche Sub geholt</remarks>
    Public Sub ArtikelGridSetzen(Optional ByVal Zurück As Boolean = False)
        ' A new search object is built on every call, so no search settings carry over between
        ' refreshes.
        Dim ArtikelSuche As New Artikel_GridsManagen
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the grid fill blocks the UI thread.
        Application.DoEvents()
        ArtikelSuche.ZurückBlättern = Zurück
        ArtikelSuche.InEigenerHKZSuchen = False
        ArtikelSuche.AlleHändler = False
        ArtikelSuche.HKZ = m_hkz
        ' The search term is always empty. Only the dealer code, the deleted-filter and the date
        ' narrow the result.
        ArtikelSuche.SuchBegriff = ""
        ' An empty date box leaves LöschenDatum unset, so Artikel_GridsManagen's own default
        ' applies.
        If Not IsStringLeer(txtVonDatum.Text) Then ArtikelSuche.LöschenDatum = txtVonDatum.Text
        ArtikelSuche.AnzeigeArt = Quatero.Artikel.ArtikelSuche.AnzeigeArtArtikel.Gelöschte
        ArtikelSuche.SucheSortieren = Quatero.Artikel.ArtikelSuche.SucheSortieren.BestellNr
        ' The result is ignored. If the fill fails, the grid keeps its old content and the cursor
        ' is still reset below.
        If ArtikelSuche.ArtikelGridSetzen(grdArtikel, bNavArtikel, False, False) Then
        Else
            'wenn es grade nicht läuft ist es auch egal
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Hkz may be empty. Shown then takes the first row of the dealer grid instead.
    ''' </summary>
    Public Sub New(ByVal Hkz As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen unterhalb des InitializeComponent()-Aufrufs hinzu.
        m_hkz = Hkz
    End Sub
    Private Sub Artikel_GelöschteBearbeiten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
    Private Sub LöschenVorDatum_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenVorDatum.SelectionChangeCommitted
        ' Copies the start of the chosen range into the date box, then rebuilds the grid with that
        ' date.
        txtVonDatum.Text = LöschenVorDatum.GetEingrenzung.Von
        ArtikelGridSetzen()
    End Sub
    ''' <summary>
    ''' Löschen eines bestimmten Händlerbestand, oder einer Positionsnummer
    ''' </summary>
    Private Sub LöschenStart(ByVal VonBestellNummer As String, ByVal BisBestellNummer As String, _
                             ByVal MitLagerLöschen As Boolean, ByVal VerwendeteNichtLöschen As Boolean, _
                             ByVal Löschdatum As Date)
        ' Shared by the bulk delete and the single-row delete. Those callers differ only in the
        ' range, the date and the two flags.
        Dim LöschenDaten As New Artikel_DatenHandling(m_hkz)
        LöschenDaten.VonBestellNummer = VonBestellNummer
        LöschenDaten.BisBestellNummer = BisBestellNummer
        LöschenDaten.LöschenVorDatum = Löschdatum
        ' Empty Bedingung, so no extra condition beyond the Bestellnr range and the date.
        LöschenDaten.Bedingung = ""
        LöschenDaten.PhysikalischLöschen = True 'nur wenn auf gelöscht gefiltert wurde
        LöschenDaten.MitLagerLöschen = MitLagerLöschen
        LöschenDaten.VerwendeteArtikelNichtLöschen = VerwendeteNichtLöschen
        LöschenDaten.ArtikelLöschen(False, True)
    End Sub
    ''' <summary>
    ''' Wiederherstellen eines bestimmten Händlerbestand, oder einer Positionsnummer
    ''' </summary>
    Private Sub WiederherstellenStart(ByVal VonBestellNummer As String, ByVal BisBestellNummer As String, _
                             ByVal Löschdatum As Date)
        ' Restore needs only the range and the date. The lager and used-article flags of
        ' LöschenStart have no counterpart here.
        Dim LöschenDaten As New Artikel_DatenHandling(m_hkz)
        LöschenDaten.VonBestellNummer = VonBestellNummer
        LöschenDaten.BisBestellNummer = BisBestellNummer
        LöschenDaten.LöschenVorDatum = Löschdatum
        LöschenDaten.ArtikelGeLöschte_Wiederherstellen()
    End Sub

    Private Sub Löschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        Dim Antwort As Quatero.Basis.Forms.EvrovanMsgBoxResult
        Dim Löschdatum As Date, VonBestellNummer As String, BisBestellNummer As String
        Dim VerwendeteNichtLöschen As Boolean, MitLagerLöschen As Boolean
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", _
                                                 Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            Return
        End If
        Antwort = Quatero.Basis.Forms.EvrovanMsgBox.Show(
            "Alle Artikel werden endgültig gelöscht", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo + Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonYes,
            "Artikel löschen", "Abbrechen", "Artikel endgültig")
        If Antwort = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' The range that covers every article of the dealer runs from the smallest to the
            ' largest Bestellnr in Artikel for m_hkz. Quotes are doubled so a code like O'K
            ' becomes 'O''K' and the SQL literal stays intact.
            VonBestellNummer = SqlConnector.DMin("Bestellnr", "Artikel", "HKZ='" & Replace(m_hkz, "'", "''") & "'")
            BisBestellNummer = SqlConnector.DMax("Bestellnr", "Artikel", "HKZ='" & Replace(m_hkz, "'", "''") & "'")
            ' StringToDate("01.01.2010") is the fallback handed to NZ when the date box gives no
            ' usable date.
            Löschdatum = Basis.Datentypen.UtilDate.NZ(txtVonDatum.Text, StringToDate("01.01.2010")) 'das ist da aufgehoben als in NULL
            ' The two flags are always opposites. For example, a checked box gives MitLagerLöschen
            ' False and VerwendeteNichtLöschen True.
            MitLagerLöschen = Not chkVerwendeteNichtLöschen.Checked
            VerwendeteNichtLöschen = chkVerwendeteNichtLöschen.Checked 'wird im Lager und bei der Kasse ermittelt
            LöschenStart(VonBestellNummer, BisBestellNummer, MitLagerLöschen, VerwendeteNichtLöschen, Löschdatum)
            ArtikelGridSetzen()
        End If
    End Sub
    Private Sub VonDatum_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVonDatum.TextWurdeGeaendert
        ArtikelGridSetzen()
    End Sub

    Private Sub m_grdHändler_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_grdHändler.CellClick
        ' Guard for an empty dealer grid. SelectedRows(0) is then read from the grid, assuming the
        ' click left a row selected.
        If ctlHändlerGrid.grdHändler.RowCount > 0 Then
            ' Switching dealer changes the scope of every later delete and restore, and the grid
            ' is rebuilt at once.
            m_hkz = ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value
            ArtikelGridSetzen()
        End If
    End Sub

   
    ''' <summary>
    ''' Has no Handles clause. It is attached through PopUp.AddItem in grdArtikel_MouseClick, so it
    ''' acts on the row that handler selected.
    ''' </summary>
    Protected Sub popUp_Artikel_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Antwort As Quatero.Basis.Forms.EvrovanMsgBoxResult
        Dim Löschdatum As Date, VonBestellNummer As String, BisBestellNummer As String
        Dim VerwendeteNichtLöschen As Boolean, MitLagerLöschen As Boolean
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", _
                                                 Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            Return
        End If
        Antwort = Quatero.Basis.Forms.EvrovanMsgBox.Show("Der aktuelle Artikel wird endgültig gelöscht", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, "Artikel löschen", "Abbrechen", "Artikel endgültig löschen")
        If Antwort = MsgBoxResult.Yes Then
            ' Von and Bis get the same Bestellnr, so the range holds exactly one article. NZ turns
            ' a null cell into "".
            VonBestellNummer = Basis.Datentypen.UtilString.NZ(grdArtikel.SelectedRows(0).Cells("BestellNr").Value, "")
            BisBestellNummer = Basis.Datentypen.UtilString.NZ(grdArtikel.SelectedRows(0).Cells("BestellNr").Value, "")
            ' Unlike the button paths, the date does not come from txtVonDatum. A fixed far-future
            ' date is passed as LöschenVorDatum.
            Löschdatum = StringToDate("01.01.2199") ''Löschen ab heute
            MitLagerLöschen = Not chkVerwendeteNichtLöschen.Checked
            VerwendeteNichtLöschen = chkVerwendeteNichtLöschen.Checked 'wird im Lager und bei der Kasse ermittelt
            LöschenStart(VonBestellNummer, BisBestellNummer, MitLagerLöschen, VerwendeteNichtLöschen, Löschdatum)
            ArtikelGridSetzen()
        End If
    End Sub
    ''' <summary>
    ''' Single-row counterpart of btnWiederherstellen_Click. It uses the same one-Bestellnr range
    ''' and fixed date as the single delete.
    ''' </summary>
    Protected Sub popUp_Artikel_Wiederherstellen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Löschdatum As Date, VonBestellNummer As String, BisBestellNummer As String
        Dim Antwort As Quatero.Basis.Forms.EvrovanMsgBoxResult
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", _
                                                 Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            Return
        End If
        Antwort = Quatero.Basis.Forms.EvrovanMsgBox.Show("Der aktuelle Artikel wird wiederhergestellt", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, "Artikel wiederherstellen", "Abbrechen", "Gelöschten Artikel wiederherstellen")
        If Antwort = MsgBoxResult.Yes Then
            VonBestellNummer = Basis.Datentypen.UtilString.NZ(grdArtikel.SelectedRows(0).Cells("BestellNr").Value, "")
            BisBestellNummer = Basis.Datentypen.UtilString.NZ(grdArtikel.SelectedRows(0).Cells("BestellNr").Value, "")
            Löschdatum = StringToDate("01.01.2199") ''Löschen ab heute
            WiederherstellenStart(VonBestellNummer, BisBestellNummer, Löschdatum)
            ArtikelGridSetzen()
        End If
    End Sub
    Private Sub grdArtikel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseClick
        Dim PopUp As Quatero.Basis.Forms.PopUp
        ' HitTest gives -1 for the header or empty space below the rows, and such clicks are
        ' ignored.
        Dim RowIndex As Integer = grdArtikel.HitTest(e.X, e.Y).RowIndex
        If RowIndex >= 0 Then
            ' The row is selected before the menu opens, because both menu handlers read
            ' SelectedRows(0).
            grdArtikel.Rows(RowIndex).Selected = True
            If e.Button = Windows.Forms.MouseButtons.Right Then
                PopUp = New Quatero.Basis.Forms.PopUp(Me)
                PopUp.AddItem("Löschen", AddressOf popUp_Artikel_Löschen_Click)
                PopUp.AddItem("Wiederherstellen", AddressOf popUp_Artikel_Wiederherstellen_Click)
                PopUp.Show()
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                grdArtikel.Rows(RowIndex).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Bulk counterpart of the single restore. It works like Löschen_Click but calls
    ''' WiederherstellenStart over the dealer's whole Bestellnr range.
    ''' </summary>
    Private Sub btnWiederherstellen_Click(sender As System.Object, e As System.EventArgs) Handles btnWiederherstellen.Click
        Dim Antwort As Quatero.Basis.Forms.EvrovanMsgBoxResult
        Dim Löschdatum As Date, VonBestellNummer As String, BisBestellNummer As String
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", _
                                                 Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            Return
        End If
        Antwort = Quatero.Basis.Forms.EvrovanMsgBox.Show(
            "Alle gelöschten Artikel werden wiederhergestellt", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo + Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonYes,
            "Artikel wiederherstellen", "Abbrechen", "Gelöschte Artikel wiederherstellen")
        If Antwort = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' Same min/max range with escaped quotes as in Löschen_Click.
            VonBestellNummer = SqlConnector.DMin("Bestellnr", "Artikel", "HKZ='" & Replace(m_hkz, "'", "''") & "'")
            BisBestellNummer = SqlConnector.DMax("Bestellnr", "Artikel", "HKZ='" & Replace(m_hkz, "'", "''") & "'")
            ' Same date fallback as the bulk delete, so both buttons work on the same cutoff.
            Löschdatum = Basis.Datentypen.UtilDate.NZ(txtVonDatum.Text, StringToDate("01.01.2010")) 'das ist da aufgehoben als in NULL
            WiederherstellenStart(VonBestellNummer, BisBestellNummer, Löschdatum)
            ArtikelGridSetzen()
        End If
    End Sub

    Private Sub Artikel_GelöschteBearbeiten_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' The inner grid of the dealer control is captured here, which is also when its CellClick
        ' handler becomes active.
        m_grdHändler = ctlHändlerGrid.grdHändler
        ' Restricts the dealer list to dealers with deleted articles before the first
        ' Refresh_Grid.
        m_grdHändler.NurGelöschteErmitteln = True
        m_grdHändler.DatenSourceFestlegen = EvrovanHändlerGridView.SourceFestlegen.AllegemeinenHändler
        m_grdHändler.Refresh_Grid()
        ' Presets the range to "Letztes Jahr" and copies its start into the date box, the same way
        ' the range selection handler does.
        LöschenVorDatum.Text = "Letztes Jahr"
        chkVerwendeteNichtLöschen.Checked = True
        txtVonDatum.Text = LöschenVorDatum.GetEingrenzung.Von
        ' With no code from the constructor, the first dealer row is selected and used. If the
        ' grid is empty, m_hkz stays empty.
        If IsStringLeer(m_hkz) Then
            If ctlHändlerGrid.grdHändler.RowCount > 0 Then
                ctlHändlerGrid.grdHändler.Rows(0).Selected = True
                m_hkz = ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value
            End If
        Else
            ' A given code is passed to the dealer grid so that row is marked instead of the first
            ' one.
            ctlHändlerGrid.grdHändler.HKZ = m_hkz
            ctlHändlerGrid.grdHändler.HändlerMarkieren()
        End If
        ' The load handler is empty, so the article grid is first filled here, after dealer and
        ' date are set.
        ArtikelGridSetzen()
    End Sub

End Class
