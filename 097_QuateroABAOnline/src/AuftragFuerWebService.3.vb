' Implements the job form that edits jobs and sends them to the web service, and it behaves
' differently for the office and notebook locations held in m_Standort. Load calls Init, which
' reads the fitter, fills the job grid and combos, and sets up controls for the location; if Init
' fails, Shown closes the form. Sending runs through AuftragSenden: it sets the status text,
' saves, then LosGehts either sends directly (office) or starts printing (notebook). SendenStarten
' reads the printed PDF and finishes the send through VorgangSenden, which passes signature data
' to the shared clsAllgemein object. Option Compare Text makes every string comparison below
' case-insensitive.
Option Compare Text

Imports System.Collections.Generic
Imports System.Windows.Forms
Imports Quatero.Adressen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel_Suchen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.Debitoren.Rechnung
Imports Quatero.Dokumente
Imports Quatero.Dokumente.Daten
Imports Quatero.Druckengine.Interfaces
Imports Quatero.Unterschrift
Imports Quatero.Lager

Imports Terminplaner1.StartsyktermineCore
Imports Quatero.Terminplaner
Imports Quatero.Basis.Registry
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten


Partial Public Class AuftragFuerWebService
    Inherits EvrovanForm

    ''' <summary>
    ''' Returns False when MonteurLesen fails or the location is neither office nor notebook; Load
    ''' then marks the form to be closed. m_BeimLaden stays True until Shown clears it.
    ''' </summary>
    Private Function Init() As Boolean
        Dim blnRet As Boolean
        blnRet = True
        m_BeimLaden = True
        MyBase.EvrovanFormTabWithEnterExcludeControls.Add(tbxLangtext)
        m_Standort = VorgabenVerwalten.globalVorgaben().ABA_AktuellerStandort


        ' With the doubled-height table option, tab headers are enlarged to 50 by 50 so they are
        ' easier to touch.
        If VorgabenVerwalten.globalVorgaben().ABA_Tabellen_DoppelteHöhe = True Then
            tabs.ItemSize = New Size(50, 50)
            tabs.Refresh()
        End If
        If MonteurLesen() Then
            'Enabled wird nicht auf false gesetzt, wenn Aufträge per Datagrid bearbeitet werden können
            MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnSenden)
            MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnBearbeiten)
            MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmbStatus)
            MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxAdressInfoZeile)
            drpGeräteSetzen()
            ' Fills the grid with active (non-archived) jobs and no preselected job; Load refills
            ' it with m_Vorgang once Init succeeds.
            grdAufträgeSetzen("", False)
            grdAufträge_MemVarSetzen()
            LoadComboBaustelle()
            LoadComboRechnung()
            AuftragEnableSetzen(False, False)
            Dim clsArtikel_Formular As New Artikel.Artikel_FormularControls
            clsArtikel_Formular.MengenEinheitenComboSetzen(cbxMengeneinheit)
            Dim ControlBesetzung As New ControlsBesetzen
            ControlBesetzung.AuszuführendeArbeitenComboSetzen(cboAuszuführendeArbeiten)
            ControlBesetzung.AuszuführendeArbeitenComboSetzen(cboAusgeführteArbeiten)
            ' The sync direction always matches the configured location and cannot be changed on
            ' this form.
            drpAbgleichRichtung.SelectedItem = VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort.ToString()
            drpAbgleichRichtung.Enabled = False

            Form_Funktionen.drpLokalenStatusBesetzen(cmbStatus)
            AuftragWebForm = Me
            ' Controls tagged "Büro;" are shown only at the office location.
            MyBase.FelderEinAusBlenden("Büro;", m_Standort = NotebookAbgleich.AuftragsTyp.Buero)
            ' Office: prices, export and appointment request are available, the status is
            ' editable, and the equipment and measurement tabs are removed. Notebook: the device
            ' options decide whether the invoice address group is shown, and status editing is
            ' locked.
            Select Case m_Standort
                Case NotebookAbgleich.AuftragsTyp.Buero
                    PreiseAnzeigen = True
                    btnExport.Visible = True
                    lblAusstattung.Text = "Ausstattung (nur beim Einsatz der QUATERO WWS)"
                    lblMesswerte.Text = "Messwerte (nur beim Einsatz der QUATERO WWS)"
                    btnTerminanfrage.Visible = True
                    cmbStatus.Enabled = True
                    tabs.TabPages.Remove(tabs.TabPages("tabAusstattung"))
                    tabs.TabPages.Remove(tabs.TabPages("tabMesswerte"))
                Case NotebookAbgleich.AuftragsTyp.Notebook
                    GeräteOptionenLesen()
                    grpRechnungsAdresse.Visible = m_RechnungsAdresseAnzeigen
                    btnBaustelleGleichRgAdr.Visible = m_RechnungsAdresseAnzeigen
                    btnExport.Visible = False

                    btnTerminanfrage.Visible = False

                    cmbStatus.Enabled = False

                    tbxVk.Visible = PreiseAnzeigen
                    lblVK.Visible = PreiseAnzeigen
                    ' Assigns the integer 1, which becomes the text "1" through implicit
                    ' conversion.
                    tbxMenge.Text = 1 'jetzt muß Menge immer 1 sein, weil Preise direkt eingepflegt werden
                ' Any other location value is unsupported and makes Init fail.
                Case Else
                    MsgBox("Init unterstützt das Gerät noch nicht")
                    blnRet = False
            End Select
        Else
            blnRet = False
        End If
        Return blnRet
    End Function

    ''' <summary>
    ''' Sets the same defaults as the parameterless constructor, then keeps the job number, which
    ''' Load uses to select that job in the grid. The location starts as office until Init reads the
    ''' configured value.
    ''' </summary>
    Public Sub New(ByVal VorgangNummer As String)
        m_BeimLaden = True
        m_BeimAnlegen = False
        m_Standort = NotebookAbgleich.AuftragsTyp.Buero
        m_GeräteNummer = 1
        m_Monteur = ""
        m_AuftragGuid = ""
        m_MonteurNummer = 0
        m_ArtikelGeändert = False
        m_ArtikelAnlegen = False
        m_ArchivierteAnzeigen = False
        m_TerminÄndern = True
        clsAllgemein = New Allgemein()
        m_ProgrammMussNeuGestartetWerden = False
        m_Suchbegriff = ""
        m_BearbeitungsStatus = BearbteitungsStatus.Ansehen
        Neue_B_AdresseAngelegt = False
        Neue_R_AdresseAngelegt = False
        m_BeimMesswerteSpeichern = False

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Vorgang = VorgangNummer
    End Sub

    ''' <summary>
    ''' Used by Create; m_Vorgang stays unset, so Load shows the grid without a preselected job.
    ''' </summary>
    Public Sub New()
        m_BeimLaden = True
        m_BeimAnlegen = False
        m_Standort = NotebookAbgleich.AuftragsTyp.Buero
        m_GeräteNummer = 1
        m_Monteur = ""
        m_AuftragGuid = ""
        m_MonteurNummer = 0
        m_ArtikelGeändert = False
        m_ArtikelAnlegen = False
        m_ArchivierteAnzeigen = False
        m_TerminÄndern = True
        clsAllgemein = New Allgemein()
        m_ProgrammMussNeuGestartetWerden = False
        m_Suchbegriff = ""
        m_BearbeitungsStatus = BearbteitungsStatus.Ansehen
        Neue_B_AdresseAngelegt = False
        Neue_R_AdresseAngelegt = False
        m_BeimMesswerteSpeichern = False
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Opens the basket for the current fitter; at the office, fitter number 0 is passed instead.
    ''' Errors from Show or Activate are swallowed, and the form is always returned to view mode
    ''' afterwards.
    ''' </summary>
    Private Sub WarenkorbAufrufen(Optional ByVal DirektEmpfangen As Boolean = False)
        Dim MonteurNo As Integer
        MonteurNo = m_MonteurNummer
        If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then MonteurNo = 0
        Dim Korb As Warenkorb = Warenkorb.Create(MonteurNo, Warenkorb.eProgModus.OhneWWS, DirektEmpfangen)
        If MdiParent IsNot Nothing Then Korb.EvrovanFormInMDIParentEnabled = True
        Try
            If Korb IsNot Nothing AndAlso Not Korb.IsDisposed Then
                Korb.Show()
                Korb.Activate()
            End If
        Catch ex As Exception

        End Try
        AuftragStatusAnsehenSetzen(False, False)
    End Sub

    Private Sub btnAufträgeAbgleich_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAufträgeAbgleich.Click
        WarenkorbAufrufen()
    End Sub

    ''' <summary>
    ''' DoEvents before and after the Refresh lets the status line repaint while long synchronous
    ''' work runs on the UI thread. An empty message clears the line; important messages are yellow
    ''' on black, the others blue on light gray.
    ''' </summary>
    Private Sub StatusAnzeigen(ByVal strMeldung As String, Optional ByVal Wichtig As Boolean = False)
        Application.DoEvents()
        If UtilString.IsStringLeer(strMeldung) = False Then
            tbxStatusZeile.Text = strMeldung
        Else
            tbxStatusZeile.Text = ""
        End If
        If Wichtig = True Then
            tbxStatusZeile.BackColor = Color.Yellow
            tbxStatusZeile.ForeColor = Color.Black
        Else
            tbxStatusZeile.BackColor = Color.LightGray
            tbxStatusZeile.ForeColor = Color.Blue
        End If


        tbxStatusZeile.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sends as done, then ends the print engine and clears the caller's reference through ByRef.
    ''' Errors while ending the engine are shown only in debug mode.
    ''' </summary>
    Private Sub VorgangSenden(ByRef DruckDaten As quatero.Druckengine.clsRegieDatenProvider)

        VorgangSenden(NotebookAbgleich.StatusTyp.Erledigt)

        Try
            DruckDaten.DruckMaster.EndDruckengine()

            DruckDaten = Nothing
        Catch ex As Exception
            If App.IsDebug Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Office: always sends directly. Notebook: for done or partly done, signature bytes, signer,
    ''' PDF and e-mail options go to clsAllgemein before sending, unless the signer name is
    ''' "ABBRUCH". In that case the status is reset and nothing is sent. Other statuses send without
    ''' signature data. After a successful notebook send, the local job is deleted and m_Vorgang is
    ''' cleared.
    ''' </summary>
    Private Sub VorgangSenden(Optional ByVal Status As NotebookAbgleich.StatusTyp = NotebookAbgleich.StatusTyp.Erledigt)
        Dim blnSended As Boolean
        StatusAnzeigen("Vorgang wird gesendet", True)
        If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
            clsAllgemein.Vorgang = m_Vorgang
            blnSended = clsAllgemein.VorgangDirektSenden()
        ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
            If Status = NotebookAbgleich.StatusTyp.Erledigt Or Status = NotebookAbgleich.StatusTyp.TeilErledigt Then
                If Not UnterschriftName = "ABBRUCH" Then
                    clsAllgemein.Vorgang = m_Vorgang
                    clsAllgemein.Unterschrift = UnterschriftAsByte
                    clsAllgemein.Unterzeichner = UtilString.NZ(UnterschriftName)
                    clsAllgemein.PDF = Pdf
                    clsAllgemein.EmailAnKundenSenden = UtilBool.NZ(BestätigungsEmailSenden)
                    clsAllgemein.EmailEmpfänger = UtilString.NZ(EmailEmpfänger)
                    blnSended = clsAllgemein.VorgangDirektSenden()
                    If blnSended = True Then
                        m_clsDaten.clsRegieauftrag.Auftrag.Löschen(True)
                        m_Vorgang = ""
                    End If
                Else
                    ' blnSended stays False on this path, so the status line reports that nothing
                    ' was sent.
                    ABA_StatusZurückSetzen()
                End If
            Else
                clsAllgemein.Vorgang = m_Vorgang
                blnSended = clsAllgemein.VorgangDirektSenden()
                If blnSended = True Then
                    m_clsDaten.clsRegieauftrag.Auftrag.Löschen(True)
                    m_Vorgang = ""
                End If
            End If
        Else

        End If
        ' Any location other than office or notebook also ends here with "not sent".
        If blnSended = True Then
            StatusAnzeigen("Vorgang erfolgreich gesendet", False)
        Else
            StatusAnzeigen("Vorgang NICHT gesendet", False)
        End If
        AuftragStatusAnsehenSetzen(False, False)
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory. The stream length is cast to Integer, so a file larger
    ''' than Integer.MaxValue bytes raises an OverflowException.
    ''' </summary>
    Function GetBytesFromFile(ByVal FileName As String) As Byte()
        Dim fs As System.IO.FileStream = New System.IO.FileStream(FileName, System.IO.FileMode.Open)
        Dim br As System.IO.BinaryReader = New System.IO.BinaryReader(fs)
        Dim x As Byte() = br.ReadBytes(CType(fs.Length, Integer))

        br.Close()
        fs.Close()
        Return x
    End Function

    ''' <summary>
    ''' Runs only when job data with a job number is loaded. It shows the job's current ABA status
    ''' in the combo, then stores the configured "after receive" status and writes the job header.
    ''' </summary>
    Private Sub ABA_StatusZurückSetzen()
        If m_clsDaten IsNot Nothing Then
            If UtilString.IsStringLeer(m_clsDaten.clsRegieauftrag.VorgangsNummer) = False Then
                cmbStatus.Text = m_clsDaten.clsRegieauftrag.Auftrag.ABA_Status
                m_clsDaten.clsRegieauftrag.Auftrag.ABA_Status = VorgabenVerwalten.globalVorgaben.Web_ABA_NachEmpfang_AufNote
                m_clsDaten.clsRegieauftrag.KopfSchreiben()
            End If
        End If

    End Sub

    ''' <summary>
    ''' If the PDF file is missing, Pdf keeps whatever value it held before, and the send still goes
    ''' ahead.
    ''' </summary>
    Public Sub SendenStarten(ByVal DruckDaten As quatero.Druckengine.clsRegieDatenProvider)
        If IO.File.Exists(DruckDaten.PDFDateiname) Then Pdf = GetBytesFromFile(DruckDaten.PDFDateiname)
        VorgangSenden(DruckDaten)
    End Sub

    ''' <summary>
    ''' Notebook: both the done and partly done branches print the small-parts document with this
    ''' form passed to Drucken; no send is started here. Other statuses do nothing. Office: sends
    ''' immediately as done.
    ''' </summary>
    Private Sub LosGehts(ByVal Status As NotebookAbgleich.StatusTyp)
        If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then

            If Status = NotebookAbgleich.StatusTyp.Erledigt Then
                Dim prnt As New Drucken(m_Vorgang, True, Me)
                prnt.PreiseAnzeigen = PreiseAnzeigen
                prnt.RechnungsAdresseDrucken = m_RechnungsAdresseAnzeigen
                prnt.Standort = m_Standort
                prnt.KleinteileDrucken()

            ElseIf Status = NotebookAbgleich.StatusTyp.TeilErledigt Then
                Dim prnt As New Drucken(m_Vorgang, True, Me)
                prnt.PreiseAnzeigen = PreiseAnzeigen
                prnt.RechnungsAdresseDrucken = m_RechnungsAdresseAnzeigen
                prnt.Standort = m_Standort
                prnt.KleinteileDrucken()
            End If
        ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
            VorgangSenden(NotebookAbgleich.StatusTyp.Erledigt)
        End If
    End Sub

    ''' <summary>
    ''' The status text is set before AuftragSpeichern so the save sees it. On a notebook that hides
    ''' the invoice address, the invoice address is first set equal to the site address. Nothing is
    ''' sent if the save fails.
    ''' </summary>
    Private Sub AuftragSenden(ByVal Status As NotebookAbgleich.StatusTyp)

        tabs.SelectedTab = tabAuftrag
        Me.Cursor = Cursors.WaitCursor
        Dim clsSend As New Allgemein

        If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
            cmbStatus.Text = "auf WEB"
        ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
            If Status = NotebookAbgleich.StatusTyp.Erledigt Then
                cmbStatus.Text = "Sende erledigt"
            ElseIf Status = NotebookAbgleich.StatusTyp.TeilErledigt Then
                cmbStatus.Text = "Sende teilerl."
            End If

            If m_RechnungsAdresseAnzeigen = False Then
                RechnungGleichBaustelle()
            End If
        End If
        If AuftragSpeichern(False, True, True) Then
            LosGehts(Status)
        Else
            EvrovanMsgBox.Show("Der Auftrag wurde nicht gespeichert und konnte NICHT an den Quatero Webservice gesendet werden", EvrovanMsgBoxStyle.PictureCritical)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSenden.Click
        AuftragSenden(NotebookAbgleich.StatusTyp.Erledigt)


    End Sub

    ''' <summary>
    ''' Any change to the work text rechecks whether sending is allowed.
    ''' </summary>
    Private Sub tbxAuszuführendeArbeiten_TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles tbxAuszuführendeArbeiten.TextWurdeGeaendert
        SendenEnabledCheck(False)
    End Sub

    ''' <summary>
    ''' Opening the positions tab first saves pending edits (when not in view mode), then fills the
    ''' positions grid. Other non-special tabs redisplay the job only in view mode, so unsaved edits
    ''' are not overwritten.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If tabs.SelectedTab.Name = "tabPositionen" Then
            If Not m_BearbeitungsStatus = BearbteitungsStatus.Ansehen Then
                AuftragSpeichern(False, True, False)
            End If
            PositionenGridSetzen()
        ElseIf tabs.SelectedTab.Name = "tabStunden" Then
            StundenFormLaden(False)
        ElseIf tabs.SelectedTab.Name = "tabMesswerte" Then
            grdMesswerteSetzen()
        ElseIf tabs.SelectedTab.Name = "tabAusstattung" Then
            grdAusstattungSetzen()
        ElseIf tabs.SelectedTab.Name = "tabStunden" Then
            Exit Sub
        Else
            If m_BearbeitungsStatus = BearbteitungsStatus.Ansehen Then
                AuftragAnzeigen(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches back to active jobs and shows the buttons that the history view hid.
    ''' </summary>
    Private Sub btnAufträgeEinblenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAufträgeEinblenden.Click
        grdAufträgeSetzen("", False)
        m_ArchivierteAnzeigen = False
        btnSenden.Visible = True
        btnBearbeiten.Visible = True
        btnAuftragDazu.Visible = True

    End Sub

    ''' <summary>
    ''' Archived jobs are shown read-only, and the send, edit and add buttons are hidden.
    ''' </summary>
    Private Sub btnHistorie_Click(ByVal sender As Object, ByVal e As EventArgs)
        grdAufträgeSetzen("", True)
        m_ArchivierteAnzeigen = True
        MyBase.FelderEnabledSetzen("AuftragsDaten", False)
        btnSenden.Visible = False
        btnBearbeiten.Visible = False
        btnAuftragDazu.Visible = False
    End Sub

    ''' <summary>
    ''' Returns True only when the document folder exists and at least one of that folder, the send
    ''' folder and the receive folder holds files. For example, an existing empty folder with 2
    ''' files in the send folder gives True, while a missing folder gives False whatever the other
    ''' folders hold. btnDoksAnzeigen runs in every case.
    ''' </summary>
    Private Function btnDokumenteEnable() As Boolean
        Dim DokVerzeichnis As String
        Dim _btnDokumente As Boolean = False

        DokVerzeichnis = AllgemeineFunktionen.GetDocVerzeichnis(m_Vorgang)
        _btnDokumente = My.Computer.FileSystem.DirectoryExists(DokVerzeichnis)
        If _btnDokumente = True Then
            If AllgemeineFunktionen.GetAnzDateienImVerzeichnis(DokVerzeichnis) <= 0 AndAlso AllgemeineFunktionen.GetAnzDateienImSendeVerzeichnis(m_Vorgang) <= 0 AndAlso AllgemeineFunktionen.GetAnzDateienImEmpfangsVerzeichnis(m_Vorgang) <= 0 Then
                _btnDokumente = False
            End If
        End If

        btnDoksAnzeigen()
        Return _btnDokumente
    End Function

    ''' <summary>
    ''' Opens Explorer on the job's document folder; nothing happens when no job is set.
    ''' </summary>
    Private Sub btnDokumente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDokumente.Click
        If UtilString.IsStringLeer(m_Vorgang) = False Then
            Process.Start("explorer.exe", AllgemeineFunktionen.GetDocVerzeichnis(m_Vorgang))
        End If

    End Sub

    ''' <summary>
    ''' Keeps one shared form instance and creates a new one only when none exists or the previous
    ''' one was disposed.
    ''' </summary>
    Public Shared Function Create() As AuftragFuerWebService
        If m_AuftragFuerWebService Is Nothing OrElse m_AuftragFuerWebService.IsDisposed Then
            Dim Frm As New AuftragFuerWebService
            m_AuftragFuerWebService = Frm
            Return m_AuftragFuerWebService
        Else
            Return m_AuftragFuerWebService
        End If
    End Function

    Private Sub btnBaustelleFelderLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaustelleFelderLöschen.Click
        FelderInitBaustelle()

    End Sub

    Private Sub btnBRechnungFelderLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBRechnungFelderLöschen.Click
        FelderInitRechnung()
    End Sub

    ''' <summary>
    ''' Each grid row is stored as it is validated, so leaving a row saves its position.
    ''' </summary>
    Private Sub grdPositionen_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles grdPositionen.RowValidating

        grdPositionSpeichern()
    End Sub

    ''' <summary>
    ''' The current location is passed to the web service access settings before the options dialog
    ''' opens. The global options are read again afterwards so that changes take effect.
    ''' </summary>
    Private Sub btnEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinstellungen.Click
        Evrovan_WebService_Zugang.Standort = m_Standort
        VorgabenVerwalten.OpenVorgabewerteABAOnlineDialog()
        VorgabenVerwalten.globalVorgabenNachlesen()

    End Sub

    ''' <summary>
    ''' After the text module table is edited, both work combos are reloaded to pick up the changes.
    ''' </summary>
    Private Sub btnArbeitenDazu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArbeitenDazu.Click
        Dim frm As New TabellenBearbeitenAllgemein()
        frm.TabellenName = "TextBausteine" 'Nicht lokalisieren
        frm.DatenAnzeigen()
        frm.ShowDialog()

        Dim ControlBesetzung As New ControlsBesetzen

        ControlBesetzung.AuszuführendeArbeitenComboSetzen(cboAuszuführendeArbeiten)
        ControlBesetzung.AuszuführendeArbeitenComboSetzen(cboAusgeführteArbeiten)

    End Sub

    ''' <summary>
    ''' Runs only when the change flag is set, an article ident exists and the user confirms. The
    ''' Kennung is 60 for article type "LP" and 0 otherwise. Texts are cut to 40 characters and the
    ''' unit to 4, with single quotes doubled. The price is parsed as a number and then passed
    ''' through ReplaceKomma for the SQL literal. The flag is cleared only after the update, so
    ''' cancelling keeps it set.
    ''' </summary>
    Private Sub ArtikelDatenSpeichern()
        Dim strSql As String

        If m_ArtikelGeändert = False Then Exit Sub
        If UtilInt.NumLeer(m_ArtikelIdent) = False Then
            If EvrovanMsgBox.Show("Artikel", 4, "Speichern", "Abbrechen", "Artikel in Datenbank") = EvrovanMsgBoxResult.EvrovanYes Then
                Dim VKKz As Integer = 0
                If UtilString.NZ(cmbArtikelArt.Text) = "LP" Then
                    VKKz = 60
                End If
                strSql = "Update Artikel Set Kennung=" & UtilString.NZ(VKKz, "0") & _
                                              ",  Text1='" & Replace(UtilString.Left(UtilString.NZ(tbxText1.Text), 40), "'", "''") & "', Text2='" & Replace(UtilString.Left(UtilString.NZ(tbxText2.Text), 40), "'", "''") & _
                                              "', Text3='" & Replace(UtilString.Left(UtilString.NZ(tbxText3.Text), 40), "'", "''") & "'" & _
                                              " ,MengenEinheit='" & Replace(UtilString.Left(UtilString.NZ(cbxMengeneinheit.Text), 4), "'", "''") & "',Brutto=" & UtilString.ReplaceKomma(CStr(UtilDouble.NZ(tbxVk.Text))) & _
                                              " WHERE Nummer=" & m_ArtikelIdent
                RegieDaten.RegieAuftrag.SqlConnector.RunSql(strSql)
                m_ArtikelGeändert = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Forces the change flag so the save prompt appears even without an edit.
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        m_ArtikelGeändert = True
        ArtikelDatenSpeichern()

    End Sub

    ''' <summary>
    ''' The 40-character check runs only when the sender's string form equals one of the three text
    ''' box names. If any text is too long, focus moves there and the handler returns before the
    ''' change flag is set.
    ''' </summary>
    Private Sub tbxVk_TextDurchEingabeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxVk.TextDurchEingabeGeaendert
        If sender.ToString = "tbxText1" Or sender.ToString = "tbxText2" Or sender.ToString = "tbxText3" Then
            If tbxText1.Text.Length > 40 Then
                EvrovanMsgBox.Show("Kurztext maximal 40 Zeichen", EvrovanMsgBoxStyle.PictureCritical)
                tbxText1.Focus()
                Exit Sub
            End If
            If tbxText2.Text.Length > 40 Then
                EvrovanMsgBox.Show("Kurztext maximal 40 Zeichen", EvrovanMsgBoxStyle.PictureCritical)
                tbxText2.Focus()
                Exit Sub
            End If
            If tbxText3.Text.Length > 40 Then
                EvrovanMsgBox.Show("Kurztext maximal 40 Zeichen", EvrovanMsgBoxStyle.PictureCritical)
                tbxText3.Focus()
                Exit Sub
            End If
        End If

        btnSpeichern.Enabled = False
        m_ArtikelGeändert = True
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        AuftragStatusAnsehenSetzen(False, False)
    End Sub

    ''' <summary>
    ''' Stores the job grid's layout options when the form closes.
    ''' </summary>
    Private Sub AuftragFuerWebService_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        grdAufträge.SaveOptions()

    End Sub

    Private Sub AuftragFuerWebService_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Init() Then
            ' Selects the job passed to the constructor, or none when m_Vorgang is unset.
            grdAufträgeSetzen(m_Vorgang, False)
        Else
            'Wenn Init() false zurückgibt, soll das ganze Programm geschlossen werden, ist ein sehr hässlicher Hack, aber geht anders nicht
            m_ProgrammMussNeuGestartetWerden = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing m_BeimLaden here lets later sort events adjust row heights. The close requested by
    ''' a failed Init is carried out at this point.
    ''' </summary>
    Private Sub AuftragFuerWebService_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        m_BeimLaden = False
        If m_ProgrammMussNeuGestartetWerden Then
            Me.Close()
            Exit Sub
        End If
        ZeilenHöheFürGridSetzen()
        ' Initialisierungen, Hack nach dem Design Time Berechnung
    End Sub

    ''' <summary>
    ''' Row heights are applied only when the grid has rows, using the doubled-height option.
    ''' </summary>
    Private Sub ZeilenHöheFürGridSetzen()
        If grdAufträge.RowCount > 0 Then
            Dim ControlBesetzung As New ControlsBesetzen
            ControlBesetzung.MakeWurstFingerGrid(grdAufträge, VorgabenVerwalten.globalVorgaben.ABA_Tabellen_DoppelteHöhe)
        End If

    End Sub

    ''' <summary>
    ''' Sorting during loading is ignored; Shown applies the row heights once.
    ''' </summary>
    Private Sub grdAufträge_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles grdAufträge.Sorted
        If Not m_BeimLaden Then
            ZeilenHöheFürGridSetzen()
        End If

    End Sub

    ''' <summary>
    ''' The job is saved first. The running number defaults to "01". If the appointment date lies in
    ''' the past, the planner gets False: for example, yesterday gives a day difference of 1.
    ''' </summary>
    Private Sub btnTerminanfrage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminanfrage.Click
        Dim blnTermin As Boolean

        blnTermin = True
        If AuftragSpeichern(False, True, False) Then
            If UtilString.IsStringLeer(m_LfdNr_Termin) = True Then
                m_LfdNr_Termin = "01"
            End If
            If DateDiff(DateInterval.Day, UtilDate.NZ(datTermin.Text), Now) > 0 Then
                blnTermin = False
            End If
            tpConnect.OpenTerminplanerTerminAnlegen(m_Vorgang, m_LfdNr_Termin, blnTermin, False)

        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing clears the position input fields.
    ''' </summary>
    Private Sub btnFelderLeer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFelderLeer.Click
        PositionsInit(Nothing, False)
    End Sub

    ''' <summary>
    ''' Refreshes the job grid and selects the given job; Nothing is turned into a string first.
    ''' </summary>
    Public Sub AnzeigeAktualisieren(ByVal Vorgang As String)
        grdAufträgeSetzen(UtilString.NZ(Vorgang), False)
    End Sub

    ''' <summary>
    ''' Same path as the send button but marks the job as partly done, after switching to the job
    ''' tab.
    ''' </summary>
    Private Sub btnSendenTeil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendenTeil.Click
        tabs.SelectedTab = tabAuftrag
        Me.Refresh()
        AuftragSenden(NotebookAbgleich.StatusTyp.TeilErledigt)
    End Sub

    ''' <summary>
    ''' Rejecting a job deletes it after switching to the job tab.
    ''' </summary>
    Private Sub btnAblehnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAblehnen.Click
        tabs.SelectedTab = tabAuftrag
        Me.Refresh()
        AuftragLöschen()
    End Sub

    Private Sub btnDirektSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirektSenden.Click
        'Direkt Senden braucht es eigentlich Garnicht mher

        tabs.SelectedTab = tabAuftrag
        Me.Refresh()
        ' Uses the same path as the normal send button.
        AuftragSenden(NotebookAbgleich.StatusTyp.Erledigt)
    End Sub

    ''' <summary>
    ''' Fetches jobs by opening the basket in direct-receive mode, with a wait cursor and status
    ''' messages around the call.
    ''' </summary>
    Private Sub btnDirektEmpfangen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirektEmpfangen.Click
        tabs.SelectedTab = tabAuftrag
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        StatusAnzeigen("Aufträge werden abgerufen - Bitte warten", True)

        WarenkorbAufrufen(True)
        StatusAnzeigen("Anzeige wurde aktualisiert", False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On notebooks, a key press rechecks the send button only while it is disabled.
    ''' </summary>
    Private Sub tbxAusgeführteArbeiten_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxAusgeführteArbeiten.KeyDown
        If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
            If Not btnSenden.Enabled Then
                SendenEnabledCheck(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every typed change to the completed-work text rechecks whether sending is allowed.
    ''' </summary>
    Private Sub tbxAusgeführteArbeiten_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles tbxAusgeführteArbeiten.TextDurchEingabeGeaendert
        SendenEnabledCheck(False)
    End Sub
End Class
