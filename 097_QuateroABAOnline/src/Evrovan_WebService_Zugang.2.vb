' Option Compare Text makes every string comparison in this form case-insensitive, which matters
' for the default-value checks in ArtikelChecken. The form edits the settings for web-service
' access and reacts to whether the installation runs as Büro or Notebook. The constructor runs
' Init right after InitializeComponent, so the status, dealer and location combo boxes are filled
' before the Load event. Load then reads those combos to create missing default articles and sets
' which fields are visible. Event handlers keep paired controls consistent (user and password
' boxes, print count and print checkbox) and write edited number ranges and the email text back at
' once.
Option Compare Text
Imports Microsoft.Office

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Registry

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Partial Public Class Evrovan_WebService_Zugang
    Inherits Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' The values 1 and 2 are the same IDs that cbxStandOrtSetzen puts in the location lists, and
    ''' Init compares them with Standort.
    ''' </summary>
    Public Enum eStandort
        Büro = 1
        Notebook = 2
    End Enum

    ''' <summary>
    ''' Both location combos are bound to one DataTable, so within the form's binding context they
    ''' share a current position, and changing the selection in one moves the other.
    ''' </summary>
    Private Sub cbxStandOrtSetzen()
        Dim dtStandOrt As New DataTable
        dtStandOrt.Columns.Add("ID", GetType(Integer))
        dtStandOrt.Columns.Add("Bezeichnung", GetType(String))

        dtStandOrt.Rows.Add(1, "Büro")
        dtStandOrt.Rows.Add(2, "Notebook")

        cbxStandort.DataSource = dtStandOrt
        cbxStandort.DisplayMember = "Bezeichnung"
        cbxStandort.ValueMember = "ID"

        cbxStandOrt2.DataSource = dtStandOrt
        cbxStandOrt2.DisplayMember = "Bezeichnung"
        cbxStandOrt2.ValueMember = "ID"


    End Sub

    Private Sub btnPfadtesten_Click(sender As Object, e As EventArgs) Handles btnPfadtesten.Click
        Dim AP As New Quatero.Basis.Vorgaben.Artikel_Datanorm
        AP.DatanormPfadTesten(ClientServerPfad.Text, ServerPfad.Text, True)
    End Sub

    ''' <summary>
    ''' Returns "" when the dialog is cancelled, so a cancelled search clears the path box that
    ''' called it.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim RC As DialogResult
        Dim Order As String = ""
        Dim ThumbsUp As String = ""
        Dim LogoVei As String = ""
        Dim PDFExts As String = ""
        RC = OrdnerSuchen.ShowDialog
        If RC = Windows.Forms.DialogResult.OK Then
            Order = OrdnerSuchen.SelectedPath
        End If
        Return Order
    End Function

    ''' <summary>
    ''' The chosen folder, or an empty string on cancel, overwrites the box.
    ''' </summary>
    Private Sub ClientServerPfad_Suchen_Click(sender As Object, e As EventArgs) Handles ClientServerPfad_Suchen.Click
        ClientServerPfad.Text = OrdnerWählen()
    End Sub

    Private Sub ServerPfad_Suchen_Click(sender As Object, e As EventArgs) Handles ServerPfad_Suchen.Click
        ServerPfad.Text = OrdnerWählen()
    End Sub

    ''' <summary>
    ''' Adds each of the five web status names to KT_ABA_Status only when DLookUp finds no row for
    ''' it, so repeated calls create no duplicates. It then loads the distinct names into four
    ''' combos.
    ''' </summary>
    Public Sub grdCmbxAuftragStatusBesetzen()
        Dim col As DataTable
        'prüfen ob Value bereits existiert
        If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "BEZEICHNUNG='verrechnen WEB'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO KT_ABA_Status (Bezeichnung) Values ('verrechnen WEB')")
        If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "BEZEICHNUNG='zu senden WEB'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO KT_ABA_Status (Bezeichnung) Values ('zu senden WEB')")
        If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "BEZEICHNUNG='auf WEB'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO KT_ABA_Status (Bezeichnung) Values ('auf WEB')")
        If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "BEZEICHNUNG='in Bearbeitung'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO KT_ABA_Status (Bezeichnung) Values ('in Bearbeitung')")
        If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "BEZEICHNUNG='Leistung erbracht'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO KT_ABA_Status (Bezeichnung) Values ('Leistung erbracht')")

        col = New DataTable
        ' Each combo gets its own DataTable from a separate query, so unlike the location combos
        ' their selections stay independent. Value and display are both Bezeichnung, so the
        ' selected value is the status text itself.
        col = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")
        cbxStatusNachÜbertragung.DataSource = col
        cbxStatusNachÜbertragung.DisplayMember = "Bezeichnung"
        cbxStatusNachÜbertragung.ValueMember = "Bezeichnung"

        Dim colVerrechnet As New DataTable
        colVerrechnet = New DataTable
        colVerrechnet = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")
        cbxWurdeVerrechnet.DataSource = colVerrechnet
        cbxWurdeVerrechnet.DisplayMember = "Bezeichnung"
        cbxWurdeVerrechnet.ValueMember = "Bezeichnung"

        Dim colNachBearbNote As New DataTable
        colNachBearbNote = New DataTable
        colNachBearbNote = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")
        cbxNachBearbNote.DataSource = colNachBearbNote
        cbxNachBearbNote.DisplayMember = "Bezeichnung"
        cbxNachBearbNote.ValueMember = "Bezeichnung"

        Dim colÜberNote As New DataTable
        colÜberNote = New DataTable
        colÜberNote = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")
        cbxNachÜberNote.DataSource = colÜberNote
        cbxNachÜberNote.DisplayMember = "Bezeichnung"
        cbxNachÜberNote.ValueMember = "Bezeichnung"

    End Sub

    ''' <summary>
    ''' Fills a two-column combo with dealer number and name, sorted by Sortierung; "75;200" gives
    ''' the column widths in the same order as the captions.
    ''' </summary>
    Private Sub HändlerComboSetzen(ByRef cbo As EvrovanMCComboBox)
        Dim Sytax As String
        Dim VCapt(1) As String
        Dim Breiten As String = "75;200"
        Sytax = "SELECT Nummer, Name  FROM Händler Order BY Sortierung"
        VCapt(0) = "Nummer"
        VCapt(1) = "Name"

        cbo.MehrspaltigeComboBoxSetzen(Sytax, 2, VCapt, Breiten, False)
    End Sub

    ''' <summary>
    ''' Inserts a default article only while the dealer combo and order-number box still hold the
    ''' default pair and no matching Artikel row exists. Because of Option Compare Text,
    ''' "anfahrt001" also passes the check, but the row that gets inserted always uses the fixed
    ''' text 'Anfahrt001'.
    ''' </summary>
    Private Sub ArtikelChecken()
        If cbxHKZ_Anfahrt.Text = "0001" AndAlso tbxBestellnr_Anfahrt.Text = "Anfahrt001" Then
            If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("BestellNr", "Artikel", "HKZ='0001' AND BestellNr='Anfahrt001'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO Artikel (HKZ,BestellNr,Text1) Values ('0001','Anfahrt001','Anfahrt')")
        End If

        If cbxHKZ_Arbeit.Text = "0001" AndAlso tbxBestellNr_Arbeit.Text = "MonteurStd001" Then
            If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("BestellNr", "Artikel", "HKZ='0001' AND BestellNr='MonteurStd001'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO Artikel (HKZ,BestellNr,Text1) Values ('0001','MonteurStd001','Monteurstunde')")
        End If

        If cbxHKZ_Pause.Text = "0001" AndAlso tbxBestellNr_Pause.Text = "Pause001" Then
            If IsStringLeer(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("BestellNr", "Artikel", "HKZ='0001' AND BestellNr='Pause001'")) Then RegieDaten.RegieAuftrag.SqlConnector.RunSql("INSERT INTO Artikel (HKZ,BestellNr,Text1) Values ('0001','Pause001','Pause')")
        End If
    End Sub
    ''' <summary>
    ''' The order matters: the dealer combos must be filled here, before ArtikelChecken reads their
    ''' Text in Load. An error anywhere is shown in a message box and stops the rest of Init, but
    ''' the constructor still finishes.
    ''' </summary>
    Private Sub Init()
        Try
            grdCmbxAuftragStatusBesetzen()

            HändlerComboSetzen(cbxHKZ_Anfahrt)
            HändlerComboSetzen(cbxHKZ_Arbeit)
            HändlerComboSetzen(cbxHKZ_Pause)

            HändlerComboSetzen(cbxHKZ_GC)

            cbxStandOrtSetzen()
            ' An empty Standort falls back to the global ABA_AktuellerStandort, with 1 (Büro) as
            ' the default.
            If UtilInt.NumLeer(Standort) Then Standort = UtilInt.NZ(globalVorgaben.ABA_AktuellerStandort, 1)
            If Standort = eStandort.Büro Then
                grpLokal_EinstellungenAnzeige.Visible = True
                grpLokal_Verarbeitung.Visible = True

                ' Büro shows the local groups, removes the notebook data tab and hides the local
                ' number boxes. Notebook does the reverse and also removes the email, evaluation
                ' and global tabs.
                Notebook.TabPages.Remove(TabNotebookDaten)
                LokaleNummernkreiseSichtbar(False)
            ElseIf Standort = eStandort.Notebook Then
                LokaleNummernkreiseSichtbar(True)

                Notebook.TabPages.Remove(tabEmail)
                Notebook.TabPages.Remove(tabAuswertung)
                Notebook.TabPages.Remove(tabGlobal)
                grpLokal_EinstellungenAnzeige.Visible = False
                grpLokal_Verarbeitung.Visible = False

                'NummernKreise für ABA-Online(NoteBook)
                Dim NKr As New Nummernkreise
                ' Shows the notebook's current process and work-order numbers so that they can be
                ' edited. Edits are written back by the TextDurchEingabeGeaendert handlers below.
                NKr.NummernKreiseLesen()
                tbxVorgangsNummer.Text = NKr.VorgangsNummer
                tbxAbaNummer.Text = NKr.ArbeitsAuftragsNummer
            Else
                ' Any other value only shows this message, and the tabs and groups stay as the
                ' designer set them.
                MsgBox(CStr(CInt(Standort)) + ": Standort wird nicht verarbeitet")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub LokaleNummernkreiseSichtbar(Sichtbar As Boolean)
        tbxVorgangsNummer.Visible = Sichtbar
        tbxAbaNummer.Visible = Sichtbar

        lblTbxVorgangsNummer.Visible = Sichtbar
        lblTbxABANummer.Visible = Sichtbar
    End Sub

    ''' <summary>
    ''' Init runs inside the constructor, not in Load, so the controls already exist and the combos
    ''' are filled before the Load handler runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Sub Evrovan_WebService_Zugang_Load(sender As Object, e As EventArgs) Handles Me.Load
        ArtikelChecken()
        ' Uses the same call as chkStundenVerrechnen_Click, so the StundenWandeln fields start out
        ' matching the checkbox's loaded state.
        FelderEinAusBlenden("StundenWandeln;", UtilBool.NZ(chkStundenVerrechnen.Checked))
        AnzeigeSetzen()

        tbxEmailText.Text = UtilString.NZ(globalVorgaben.GET_ABA_Email_Text, "")
    End Sub

    Public Enum DateiArt
        PDF = 1
        PNG = 2
    End Enum

    ''' <summary>
    ''' Any value other than PDF gets the PNG filter. A cancelled dialog returns "", which clears
    ''' the target box.
    ''' </summary>
    Private Function DateiWählen(Art As DateiArt) As String
        Dim openFileDialog1 As New OpenFileDialog
        If Art = DateiArt.PDF Then
            openFileDialog1.Filter = "PDF Dateien (*.pdf)|*.pdf"
        Else
            openFileDialog1.Filter = "PNG Dateien (*.png)|*.png"
        End If
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return openFileDialog1.FileName
        Else
            Return ""
        End If
    End Function

    Private Sub chkStundenVerrechnen_Click(sender As Object, e As EventArgs) Handles chkStundenVerrechnen.Click
        If chkStundenVerrechnen.Checked Then
            FelderEinAusBlenden("StundenWandeln;", True)
        Else
            FelderEinAusBlenden("StundenWandeln;", False)
        End If
    End Sub

    Private Sub btnAgbsSuchen_Click(sender As Object, e As EventArgs) Handles btnAgbsSuchen.Click
        tbxAgbs.Text = DateiWählen(DateiArt.PDF)
    End Sub

    Private Sub btnLogoSuchen_Click(sender As Object, e As EventArgs) Handles btnLogoSuchen.Click
        tbxPng.Text = DateiWählen(DateiArt.PNG)
    End Sub


    ''' <summary>
    ''' Saves the form's values and re-reads the global settings first, so NoteBookInit.Start works
    ''' with the values just edited rather than stale ones.
    ''' </summary>
    Private Sub btnNoteInit_Click(sender As Object, e As EventArgs) Handles btnNoteInit.Click
        SaveVorgabewerte()
        globalVorgaben.Nachlesen()
        Dim NBInit As New RegieDaten.NoteBookInit
        NBInit.Start()
    End Sub

    Private Sub tbxVorgangsNummer_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxVorgangsNummer.TextDurchEingabeGeaendert
        Dim Nummernkreis As New Nummernkreise
        ' Every typed change is written at once as the manual number for KleinteileVorgang; the
        ' next handler does the same for ArbeitsAuftrag.
        Nummernkreis.NummerManuellEintragen(tbxVorgangsNummer.Text, Nummernkreise.Beleg.KleinteileVorgang)
    End Sub

    Private Sub tbxAbaNummer_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxAbaNummer.TextDurchEingabeGeaendert
        Dim Nummernkreis As New Nummernkreise
        Nummernkreis.NummerManuellEintragen(tbxAbaNummer.Text, Nummernkreise.Beleg.ArbeitsAuftrag)
    End Sub

    ''' <summary>
    ''' chkZeiterfassung is only offered while chkProMonteurEinePos is checked.
    ''' </summary>
    Private Sub AnzeigeSetzen()

        'Monteur-Abrechnung
        chkZeiterfassung.Visible = chkProMonteurEinePos.Checked

    End Sub

    Private Sub VorgabeCheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles chkProMonteurEinePos.CheckedChanged
        ' Unchecks chkZeiterfassung before hiding it, so a hidden box is never left checked.
        If Not chkProMonteurEinePos.Checked Then chkZeiterfassung.Checked = False

        AnzeigeSetzen()
    End Sub

    ''' <summary>
    ''' These four handlers mirror the two user boxes and the two password boxes in pairs, so both
    ''' places show the same value whichever one is edited.
    ''' </summary>
    Private Sub tbxWebBenutzer_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxWebBenutzer.TextWurdeGeaendert
        tbxBenutzer.Text = tbxWebBenutzer.Text
    End Sub

    Private Sub tbxWebPasswort_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxWebPasswort.TextWurdeGeaendert
        tbxPasswort.Text = tbxWebPasswort.Text
    End Sub

    Private Sub tbxBenutzer_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxBenutzer.TextWurdeGeaendert
        tbxWebBenutzer.Text = tbxBenutzer.Text
    End Sub

    Private Sub tbxPasswort_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxPasswort.TextWurdeGeaendert
        tbxWebPasswort.Text = tbxPasswort.Text
    End Sub

    Private Sub chkArtikelNummerÜbertragen_Click(sender As Object, e As EventArgs) Handles chkArtikelNummerÜbertragen.Click
        ' Shown on every click, whether the box is being checked or unchecked.
        EvrovanMsgBox.Show("Um diese Funktionalität zu nutzen, müssen Sie die Artikelstammdaten erneut übertragen", EvrovanMsgBoxStyle.ButtonOKOnly)
    End Sub

    Private Sub btnDoks_Click(sender As Object, e As EventArgs) Handles btnDoks.Click
        Dim Doks As New Dokumente.StandardDokumente(Dokumente.Daten.Sätze.Dokumente.Programmteile.ABA_Online)
        Doks.Show()
    End Sub

    Private Sub tbxAnzahlDruckeVorSenden_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxAnzahlDruckeVorSenden.TextWurdeGeaendert
        ' A count above zero checks the box, for example "3". A count of "0" or an empty box (NZ
        ' default 0) unchecks it.
        chkDruckVorDemSenden.Checked = UtilInt.NZ(tbxAnzahlDruckeVorSenden.Text, 0) > 0
    End Sub

    Private Sub chkDruckVorDemSenden_CheckedChanged(sender As Object, e As EventArgs) Handles chkDruckVorDemSenden.CheckedChanged
        If chkDruckVorDemSenden.Checked Then
            ' Checking the box with a count below 1 sets the count to 1, so a checked box never
            ' goes with zero prints. Unchecking it leaves the count as it is.
            If UtilInt.NZ(tbxAnzahlDruckeVorSenden.Text, 0) < 1 Then
                tbxAnzahlDruckeVorSenden.Text = CStr(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saved both on each typed change and on LostFocus, so the global email text follows the box
    ''' without a separate save step.
    ''' </summary>
    Private Sub tbxEmailText_TextChanged(sender As Object, e As EventArgs) Handles tbxEmailText.TextDurchEingabeGeaendert, tbxEmailText.LostFocus
        globalVorgaben.SET_ABA_Email_Text(tbxEmailText.Text)
    End Sub

    Private Sub EvrovanLabel7_Click(sender As Object, e As EventArgs) Handles EvrovanLabel7.Click
    End Sub

    Private Sub grpLokal_Verarbeitung_Enter(sender As Object, e As EventArgs) Handles grpLokal_Verarbeitung.Enter
    End Sub
End Class
