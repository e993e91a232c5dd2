' Reads the documents waiting in the ELO postbox, optionally scanning new pages into it first, and
' tries to index each one from its barcode as a debitor document. The user then assigns an
' address, operation, debitor or creditor to grid rows through a right-click menu, and finally
' archives them. DokumenteEinlesen fills the shared docs list and the mask numbers. ShowData
' renders docs into grdData, and the popup handlers change docs entries and re-render.
' btnArchivieren_Click walks docs and either moves each document into an archive path or updates
' an existing version through DokumentAktualisieren. m_Elo is created in Load, and the checkbox
' and date-choice flags are restored from the registry on load and saved on close.
Imports System.IO
Imports Microsoft.Office.Interop

Imports Quatero.Basis.App
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo

Public Class BarcodeScan : Inherits Basis.Forms.EvrovanForm

#Region " Variablendefinitionen und Eigenschaften sowie Funktionen zur Verwaltung der Klasseninstanzen "
    ' Immer Private!
    ' ReSharper disable InconsistentNaming
    Private Shared s_FrmBarcodeScan As BarcodeScan
    ' ReSharper restore InconsistentNaming

    Public Shared Function Create() As BarcodeScan
        ' Keeps one shared form instance and builds a new one only when none exists yet or the
        ' previous one was disposed, for example after closing. Repeated calls therefore return
        ' the open form instead of opening a second one.
        If (s_FrmBarcodeScan Is Nothing) OrElse s_FrmBarcodeScan.IsDisposed Then
            s_FrmBarcodeScan = New BarcodeScan
            Return s_FrmBarcodeScan
        Else
            Return s_FrmBarcodeScan
        End If
    End Function
#End Region


#Region " Form Events "

#Region " Basis Form Events "
    Private Sub BarcodeScan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' m_Elo must exist before LoadFormular runs, because LoadFormular reads the stored scan
        ' profile from m_Elo.ELOVorgaben.
        m_Elo = New ELO

        ' The registry defaults apply on first run: rows without a barcode are hidden, barcode
        ' processing is on and choosing a voucher date is off.
        chkOhneBarcode.Checked = RegistryBool.GetSetting(RegistrySection.QuateRo, "ELO_BarcodeOhneEinlesen", False)
        chkBarcodesVerarbeiten.Checked = RegistryBool.GetSetting(RegistrySection.QuateRo, "ELO_BarcodeVerarbeiten", True)
        BelegDatumWählen = RegistryBool.GetSetting(RegistrySection.QuateRo, "ELO_BelegDatumWaehlen", False)
        ' Shows or hides the voucher date fields to match the restored flag before the user sees
        ' the form.
        FelderEinAusBlenden("BelegdatumFelder", BelegDatumWählen)

        ' The picker value is only used for indexing when BelegDatumWählen is set; see
        ' GetBelegDatum.
        dtpBelegDatum.Value = Date.Today

        LoadFormular()
    End Sub

    Private Sub BarcodeScan_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Writes the chosen scan profile back into the ELO defaults and persists the three flags
        ' so the next Load restores the same state.
        m_Elo.ELOVorgaben.ScanProfil = cmbScanProfil.SelectedValue
        RegistryBool.SaveSetting(RegistrySection.QuateRo, "ELO_BarcodeOhneEinlesen", chkOhneBarcode.Checked)
        RegistryBool.SaveSetting(RegistrySection.QuateRo, "ELO_BarcodeVerarbeiten", chkBarcodesVerarbeiten.Checked)
        RegistryBool.SaveSetting(RegistrySection.QuateRo, "ELO_BelegDatumWaehlen", BelegDatumWählen)
    End Sub
#End Region
#End Region


#Region " Klassenvariablen, Testversion und Vorgabewerte "
    ''' <summary>
    ''' These mask numbers are looked up by mask name on every read in DokumenteEinlesen and reused
    ''' by archiving, so they hold 0 until a read has run.
    ''' </summary>
    Private DEBITOR_MASKENNUMMER As Integer
    Private KREDITOR_MASKENNUMMER As Integer
    Private SYKAWORD_MASKENNUMMER As Integer
    Private m_Elo As ELO
#End Region


#Region " Vorbereiten Formular anzeigen "
    Private Sub LoadFormular()
        Dim ComboBoxDataTable As DataTable

        ' The string alternates value and display text, separated by semicolons: value 0 scans
        ' with preview and values 1 to 4 select a profile. The selected value is later converted
        ' with CInt and passed to StartScan.
        ComboBoxDataTable = ComboBoxWert.GetComboBoxDataTable("0;mit Vorschau scannen;1;mit Profil 1 scannen;2;mit Profil 2 scannen;3;mit Profil 3 scannen;4;mit Profil 4 scannen")
        cmbScanProfil.DataSource = ComboBoxDataTable
        cmbScanProfil.DisplayMember = "Display"
        cmbScanProfil.ValueMember = "Value"
        cmbScanProfil.SelectedValue = m_Elo.ELOVorgaben.ScanProfil

    End Sub
#End Region

#Region " Dokumente einlesen und join barcode "
    ''' <summary>
    ''' Holds one entry per postbox line read, in postbox order. The popup handlers use a grid row
    ''' index directly as an index into this list, and archiving sorts the list in place.
    ''' </summary>
    Private docs As New List(Of ELODokument)


    Private Sub btnPostboxEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPostboxEinlesen.Click
        ' Reads the postbox as it is, without scanning first.
        DokumenteEinlesen(False)
    End Sub

    Private Sub btnScanStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanStart.Click
        ' Scans new pages into the postbox with the selected profile, then reads the postbox.
        DokumenteEinlesen(True)
    End Sub

    ''' <summary>
    ''' Collects every postbox line into docs. When barcode processing is on, each line's first
    ''' barcode is turned into debitor indexing. Lines without a barcode only get their file name
    ''' recorded, so they can be assigned by hand.
    ''' </summary>
    Private Sub DokumenteEinlesen(MitScannen As Boolean)
        Cursor = Cursors.WaitCursor
        Dim lngResult As Integer
        Dim lngSeitenID As Integer
        Dim barcodes As String
        Dim barcodesErkennen As Boolean = chkBarcodesVerarbeiten.Checked

        Dim doc As ELODokument

        ' If ELO cannot be started, the cursor is restored and the method returns with docs and
        ' the grid unchanged.
        If m_Elo.Starten(ELO.WindowState.Minimize) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The postbox view must be active because the line selection calls below work on postbox
        ' lines.
        m_Elo.ELOObject.SelectView(ELOObject.View.Postbox)

        If MitScannen Then
            ' Scans single pages with the selected profile. On failure the read is abandoned; on
            ' success ELO is minimized and this form regains focus.
            If m_Elo.ELOObject.StartScan(ELO.ScanOption.Einzelseiten, CInt(cmbScanProfil.SelectedValue)) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                m_Elo.ELOObject.EloWindow(ELO.WindowState.Minimize)
                Me.Activate()
            End If
        End If

        ' Looks up the mask numbers by mask name on each read, because the PrepareObject and
        ' ReadBarcodes calls here and in archiving need them.
        DEBITOR_MASKENNUMMER = CInt(m_Elo.ELOObject.ELOApplication.LookupMaskName("Debitor"))
        KREDITOR_MASKENNUMMER = CInt(m_Elo.ELOObject.ELOApplication.LookupMaskName("Kreditor"))
        SYKAWORD_MASKENNUMMER = CInt(m_Elo.ELOObject.ELOApplication.LookupMaskName("EvrovanWord"))

        ' Clears earlier results and selections so that each docs entry corresponds to a line read
        ' in this pass.
        docs.Clear()
        m_Elo.ELOObject.UnselectAllPostBoxLines()

        ' Line ids are tried from 0 upward, at most 1001 of them. The loop ends at the first id
        ' where SelectPostBoxLine does not return 1, and that result is logged. For example, with
        ' three lines ids 0 to 2 succeed, id 3 ends the loop and docs holds three entries.
        For PostBoxZeilenId As Integer = 0 To 1000

            lngResult = m_Elo.ELOObject.ELOApplication.SelectPostBoxLine(PostBoxZeilenId)
            If lngResult <> 1 Then
                Log.WriteInLogFile(lngResult & " Result aus SelectPostBoxLine", Log.TypeFunction.BarcodeScannen)
                Exit For
            End If

            ' Reset for each line so that, with barcode processing off, every line takes the
            ' no-barcode branch below.
            barcodes = ""

            doc = New ELODokument
            doc.PostboxZeilenNummer = PostBoxZeilenId

            If barcodesErkennen Then
                ' The line is addressed as "#" followed by its id, and the debitor mask number is
                ' passed. GetBarcode(1) then fetches the first barcode found.
                lngSeitenID = m_Elo.ELOObject.ELOApplication.ReadBarcodes("#" & PostBoxZeilenId, "R(0,0,1000,1000)T(67839)", DEBITOR_MASKENNUMMER, 1)

                barcodes = m_Elo.ELOObject.ELOApplication.GetBarcode(1)
                doc.Barcode = barcodes
                ' Builds debitor indexing from the barcode under the Arbeitsaufträge register,
                ' with the date from GetBelegDatum.
                doc.SetDebitorMaskeToBarcode(DebitorRegister.Arbeitsaufträge, GetBelegDatum)
            End If

            ' Only lines without a barcode are prepared here. PrepareObject makes the line the
            ' active post file, whose file name is then stored for the Dokument column.
            If UtilString.IsStringLeer(barcodes) Then
                lngResult = m_Elo.ELOObject.ELOApplication.PrepareObject(-1, PostBoxZeilenId, DEBITOR_MASKENNUMMER)

                doc.PostboxDateiName = UtilDienst.GetFileName(m_Elo.ELOObject.ELOApplication.ActivePostFile)
            End If
            docs.Add(doc)
            ' Unselects the line again so that each iteration works on exactly one selected line.
            m_Elo.ELOObject.ELOApplication.UnselectPostboxLine(PostBoxZeilenId)

        Next

        ShowData(docs)
        ' Archiving becomes possible only after a read; btnArchivieren_Click disables it again
        ' when it finishes.
        btnArchivieren.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the column set on every call, so re-rendering after an assignment does not add
    ''' duplicate columns.
    ''' </summary>
    Private Sub ShowData(docs As List(Of ELODokument))
        grdData.Columns.Clear()
        grdData.Columns.Add("Dokument", "Dokument")
        grdData.Columns.Add("Barcode", "Barcode")
        grdData.Columns.Add("PNr", "VorgangsNr")
        grdData.Columns.Add("Kurzbezeichung", "Kurzbezeichung")
        grdData.Columns.Add("Datum", "Datum")
        grdData.Columns.Add("KdNr", "KdNr")
        grdData.Columns.Add("KdRefNr", "KdRefNr")
        grdData.Columns.Add("RechNr", "RechNr")
        grdData.Columns.Add("Hauptregister", "Hauptregister")
        grdData.Columns.Add("Register", "Register")
        grdData.Columns.Add("Nummer", "Nummer")
        ' The indexing type decides the row: debitor, then creditor, then EvrovanWord. A document
        ' without indexing gets a row if it has a barcode, and a document without a barcode gets a
        ' row only when chkOhneBarcode is checked.
        For Each doc As ELODokument In docs
            Dim d = TryCast(doc.Verschlagwortung, ELOMaskeDebitor)
            If d IsNot Nothing Then
                ' The Register column shows the enum member name, which is the same text the
                ' context menu offers.
                grdData.Rows.Add(doc.PostboxDateiName, doc.Barcode, d.PNr, d.Kurzbezeichnung, CStr(d.Datum), d.KdNr, d.KdRefNr, d.RechNr, "Debitoren", [Enum].GetName(GetType(DebitorRegister), d.Register), d.Nummer)
            Else
                Dim k = TryCast(doc.Verschlagwortung, ELOMaskeKreditor)
                If k IsNot Nothing Then
                    grdData.Rows.Add(doc.PostboxDateiName, doc.Barcode, k.PNr, k.Kurzbezeichnung, CStr(k.Datum), k.KdNr, k.KdRefNr, k.RechNr, "Kreditoren", [Enum].GetName(GetType(KreditorRegister), k.Register), k.Nummer)
                Else
                    Dim s = TryCast(doc.Verschlagwortung, ELOMaskeEvrovanWord)
                    If s IsNot Nothing Then
                        ' EvrovanWord rows have no value for the Nummer column.
                        grdData.Rows.Add(doc.PostboxDateiName, doc.Barcode, "", s.Kurzbezeichnung, CStr(s.Datum), s.KdNr, "", "", "EvrovanWord", s.Register)
                    ElseIf Not UtilString.IsStringLeer(doc.Barcode) Then
                        ' These rows fill only the first eight columns; the rest stay empty.
                        grdData.Rows.Add(doc.PostboxDateiName, doc.Barcode, "", "", "", "", "", "")
                    ElseIf chkOhneBarcode.Checked Then
                        grdData.Rows.Add(doc.PostboxDateiName, "", "", "", "", "", "", "")
                    End If
                End If
            End If
        Next
    End Sub

#End Region

#Region "Archivieren und Indexdateien löschen"

    ''' <summary>
    ''' Archives each indexed document from the postbox. Debitor and creditor documents either
    ''' update an existing ELO object, when versioning finds one, or are moved into a path built
    ''' from year, main register, register and the first letter of the short name. EvrovanWord
    ''' documents are always moved. Documents without indexing are skipped.
    ''' </summary>
    Private Sub btnArchivieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchivieren.Click
        Cursor = Cursors.WaitCursor

        Dim lngResult As Integer
        If m_Elo.Starten(ELO.WindowState.Minimize) = False Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        m_Elo.ELOObject.SelectView(ELOObject.View.Postbox)
        ' The comparer sorts by postbox line number in descending order, so the highest line is
        ' processed first. The grid is cleared at the end and no longer shows this order.
        docs.Sort(New ELODokumentPostboxIndexComparer())
        Dim FehlerBeiArchivierung As Boolean = False
        Dim ObjektId As Integer = 0
        For Each doc As ELODokument In docs
            Dim debitor = TryCast(doc.Verschlagwortung, ELOMaskeDebitor)
            If debitor IsNot Nothing Then
                ' Reset for each document so an object id found for the previous document is never
                ' reused.
                ObjektId = 0
                'Versionierung Debitoren
                If m_Elo.ELOVersionierungAktiv AndAlso Not UtilString.IsStringLeer(debitor.Nummer) Then
                    ObjektId = m_Elo.CheckDebitorVersionExists(CType(debitor.Register, ELOStruct.AblageortDebitor), debitor.PNr, debitor.Kurzbezeichnung, "", debitor.KdNr, debitor.KdRefNr, debitor.Nummer, debitor.Nummer, debitor.Nummer, debitor.Nummer, debitor.Nummer, debitor.Nummer, debitor.Nummer, debitor.RechNr, debitor.Datum.ToShortDateString)
                End If
                lngResult = m_Elo.ELOObject.ELOApplication.PrepareObject(-1, doc.PostboxZeilenNummer, DEBITOR_MASKENNUMMER)

                'Neu oder Update
                If lngResult > 0 Or lngResult = -5 Or lngResult = -7 Then
                    m_Elo.ELOObject.ObjShort = debitor.Kurzbezeichnung
                    m_Elo.ELOObject.ObjXDate = debitor.Datum
                    m_Elo.ELOObject.ObjMemo = ""
                    ' Base attributes: 0 gets PNr, 1 KdNr, 2 KdRefNr, 6 GsNr and 10 RechNr. The
                    ' Select below may overwrite one of them.
                    m_Elo.ELOObject.SetObjAttrib(0, debitor.PNr)
                    m_Elo.ELOObject.SetObjAttrib(1, debitor.KdNr)
                    m_Elo.ELOObject.SetObjAttrib(2, debitor.KdRefNr)
                    m_Elo.ELOObject.SetObjAttrib(6, debitor.GsNr)
                    m_Elo.ELOObject.SetObjAttrib(10, debitor.RechNr)
                    If Not UtilString.IsStringLeer(debitor.Nummer) Then
                        ' Places Nummer by register. For Rechnungen it overwrites attribute 10,
                        ' for Gutschriften attribute 6, and both Auftragsbestätigungen and
                        ' Arbeitsaufträge use 4. Mahnungen and Kundendienstberichte set nothing.
                        ' Example: with register Gutschriften and Nummer "G7", attribute 6 first
                        ' receives GsNr and then "G7".
                        Select Case debitor.Register
                            Case DebitorRegister.Rechnungen
                                m_Elo.ELOObject.SetObjAttrib(10, debitor.Nummer)
                            Case DebitorRegister.Mahnungen

                            Case DebitorRegister.Angebote
                                m_Elo.ELOObject.SetObjAttrib(3, debitor.Nummer)
                            Case DebitorRegister.Gutschriften
                                m_Elo.ELOObject.SetObjAttrib(6, debitor.Nummer)
                            Case DebitorRegister.Lieferscheine
                                m_Elo.ELOObject.SetObjAttrib(7, debitor.Nummer)
                            Case DebitorRegister.Auftragsbestätigungen
                                m_Elo.ELOObject.SetObjAttrib(4, debitor.Nummer)
                            Case DebitorRegister.Blankett
                                m_Elo.ELOObject.SetObjAttrib(5, debitor.Nummer)
                            Case DebitorRegister.Materialbedarfslisten
                                m_Elo.ELOObject.SetObjAttrib(9, debitor.Nummer)
                            Case DebitorRegister.Kundendienstberichte

                            Case DebitorRegister.Arbeitsaufträge
                                m_Elo.ELOObject.SetObjAttrib(4, debitor.Nummer)
                        End Select
                    End If

                    ' Attributes are written first, then AddPostboxFile is called, and only then
                    ' is the document moved or the version updated.
                    m_Elo.ELOObject.AddPostboxFile("")

                    If m_Elo.ELOVersionierungAktiv AndAlso ObjektId > 0 Then
                        DokumentAktualisieren(ObjektId, FehlerBeiArchivierung)
                    Else
                        ' Example: with register Rechnungen and a short name starting with "A",
                        ' the path is the delimiter, the year, the delimiter, Debitoren, the
                        ' delimiter, Rechnungen, the delimiter and "A".
                        Dim sDateiPath As String = m_Elo.ELOObject.Delimiter & Format(debitor.Datum, "yyyy") & m_Elo.ELOObject.Delimiter & "Debitoren" & m_Elo.ELOObject.Delimiter & [Enum].GetName(GetType(DebitorRegister), debitor.Register) & m_Elo.ELOObject.Delimiter & UtilString.Left(debitor.Kurzbezeichnung, 1)
                        If m_Elo.ELOObject.MoveToArchive(sDateiPath) = False Then
                            ' A failed move only sets the flag. The loop goes on with the next
                            ' document, and one message is shown after all of them.
                            FehlerBeiArchivierung = True
                        End If
                    End If
                Else
                    Log.WriteInLogFile(lngResult & " Result - Bei Debitoren btnArchivieren_Click", Log.TypeFunction.PrepareObjectEx)
                End If
            Else
                Dim k = TryCast(doc.Verschlagwortung, ELOMaskeKreditor)
                If k IsNot Nothing Then
                    'Versionierung Kreditoren
                    ObjektId = 0
                    If m_Elo.ELOVersionierungAktiv AndAlso Not UtilString.IsStringLeer(k.Nummer) Then
                        ' Creditor lookup: RechNr is passed in two positions and empty strings in
                        ' the unused ones.
                        ObjektId = m_Elo.CheckKreditorVersionExists(CType(k.Register, ELOStruct.AblageortKreditor), k.PNr, k.Kurzbezeichnung, "", k.KdNr, k.KdRefNr, "", k.RechNr, "", "", k.RechNr, k.Datum.ToShortDateString)
                    End If
                    lngResult = m_Elo.ELOObject.ELOApplication.PrepareObject(-1, doc.PostboxZeilenNummer, KREDITOR_MASKENNUMMER)
                    If lngResult > 0 Or lngResult = -5 Or lngResult = -7 Then
                        m_Elo.ELOObject.ObjShort = k.Kurzbezeichnung
                        m_Elo.ELOObject.ObjXDate = k.Datum
                        m_Elo.ELOObject.ObjMemo = ""
                        m_Elo.ELOObject.SetObjAttrib(0, k.PNr)
                        m_Elo.ELOObject.SetObjAttrib(1, k.KdNr)
                        m_Elo.ELOObject.SetObjAttrib(2, k.KdRefNr)
                        ' Creditors store RechNr in attribute 4 and have no register-specific
                        ' Nummer placement.
                        m_Elo.ELOObject.SetObjAttrib(4, k.RechNr)

                        m_Elo.ELOObject.AddPostboxFile("")

                        If m_Elo.ELOVersionierungAktiv AndAlso ObjektId > 0 Then
                            DokumentAktualisieren(ObjektId, FehlerBeiArchivierung)
                        Else
                            Dim sDateiPath As String = m_Elo.ELOObject.Delimiter & Format(k.Datum, "yyyy") & m_Elo.ELOObject.Delimiter & "Kreditoren" & m_Elo.ELOObject.Delimiter & [Enum].GetName(GetType(KreditorRegister), k.Register) & m_Elo.ELOObject.Delimiter & UtilString.Left(k.Kurzbezeichnung, 1)
                            If m_Elo.ELOObject.MoveToArchive(sDateiPath) = False Then
                                FehlerBeiArchivierung = True
                            End If
                        End If
                    Else
                        Log.WriteInLogFile(lngResult & " Result - Bei Kreditoren btnArchivieren_Click", Log.TypeFunction.PrepareObjectEx)
                    End If
                Else
                    ' EvrovanWord documents have no version check and always go to the fixed path
                    ' Schriftverkehr, then EvrovanWord, then the first letter of the short name.
                    Dim s = TryCast(doc.Verschlagwortung, ELOMaskeEvrovanWord)
                    If s IsNot Nothing Then
                        s = TryCast(doc.Verschlagwortung, ELOMaskeEvrovanWord)
                        If s IsNot Nothing Then
                            lngResult = m_Elo.ELOObject.ELOApplication.PrepareObject(-1, doc.PostboxZeilenNummer, SYKAWORD_MASKENNUMMER)
                            If lngResult > 0 Or lngResult = -5 Or lngResult = -7 Then
                                m_Elo.ELOObject.ObjShort = s.Kurzbezeichnung
                                m_Elo.ELOObject.ObjXDate = s.Datum
                                m_Elo.ELOObject.ObjMemo = ""
                                ' Attribute 0 holds Art and attribute 1 holds KdNr for this mask.
                                m_Elo.ELOObject.SetObjAttrib(0, s.Art)
                                m_Elo.ELOObject.SetObjAttrib(1, s.KdNr)

                                m_Elo.ELOObject.AddPostboxFile("")

                                Dim sDateiPath As String = m_Elo.ELOObject.Delimiter & Format(s.Datum, "yyyy") & m_Elo.ELOObject.Delimiter & "Schriftverkehr" & m_Elo.ELOObject.Delimiter & "EvrovanWord" & m_Elo.ELOObject.Delimiter & UtilString.Left(s.Kurzbezeichnung, 1)
                                If m_Elo.ELOObject.MoveToArchive(sDateiPath) = False Then
                                    FehlerBeiArchivierung = True
                                End If

                            Else
                                Log.WriteInLogFile(lngResult & " Result - Bei Schriftverkehr btnArchivieren_Click", Log.TypeFunction.PrepareObjectEx)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        If FehlerBeiArchivierung Then
            ' The message tells the user to update the ELO database in the program settings and
            ' try again.
            MsgBox("Bei der Archivierung ist ein Fehler aufgetreten!" & vbCrLf & "Führen Sie unter Vorgabewerte>Programmeinstellungen>Schnittstellen>ELO>Elo-Datenbank aktualisieren aus und versuchen Sie es erneut.", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
        End If

        ' Refreshes the postbox after all moves. Clearing the grid and disabling the button means
        ' a new read is needed before archiving again.
        m_Elo.ELOObject.UpdatePostbox()

        grdData.Rows.Clear()
        btnArchivieren.Enabled = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores the current active post file as a new version of the existing object and marks an
    ''' error when UpdateDocument returns 0 or less. It then deletes the postbox file and its index
    ''' file, whose name has the extension replaced by .ESW; for example, x.tif gives x.ESW.
    ''' ObjectId is passed by reference and reset to 0 in the caller.
    ''' </summary>
    Private Sub DokumentAktualisieren(ByRef ObjectId As Integer, ByRef FehlerBeiArchivierung As Boolean)
        Dim sFile = m_Elo.ELOObject.ActivePostFile
        If m_Elo.ELOObject.UpdateDocument(ObjectId, 1, sFile) <= 0 Then FehlerBeiArchivierung = True
        If IO.File.Exists(sFile) Then
            Dim fInfo = New IO.FileInfo(sFile)
            Dim sIndexFile As String = fInfo.FullName.Replace(fInfo.Extension, ".ESW")
            IO.File.Delete(sFile)
            If IO.File.Exists(sIndexFile) Then IO.File.Delete(sIndexFile)
        End If
        ObjectId = 0
    End Sub

    Private Sub btnScannerAuswahl_Click(sender As Object, e As EventArgs) Handles btnScannerAuswahl.Click
        ' Shows ELO in normal size so its scanner selection can be opened, then minimizes it
        ' again.
        If m_Elo.Starten(ELO.WindowState.Minimize) = False Then
            Exit Sub
        End If
        m_Elo.ELOObject.BringToFront()
        m_Elo.ELOObject.EloWindow(ELO.WindowState.Normal)
        m_Elo.ELOObject.ClickOn(ELOObject.ClickOnOption.SelScanner)
        m_Elo.ELOObject.EloWindow(ELO.WindowState.Minimize)
    End Sub

#End Region

#Region " Grid Formatierung "
    Private Sub grdData_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdData.CellPainting

        ' Header rows have index -1 and are skipped.
        If e.RowIndex < 0 Then Exit Sub

        ' Any row with a PNr or KdNr counts as assigned and is painted green, with a darker green
        ' when selected.
        If Not UtilString.IsStringLeer(grdData.Item("PNr", e.RowIndex).Value) _
        OrElse Not UtilString.IsStringLeer(grdData.Item("KdNr", e.RowIndex).Value) Then

            e.CellStyle.BackColor = Color.LightGreen
            e.CellStyle.SelectionBackColor = Color.MediumSeaGreen

        End If

    End Sub

#End Region

#Region " Barcode Zuordnungen Adresse, Vorgang, Debitor, Kreditor "

    ''' <summary>
    ''' Builds the context menu on every right-click from the enum member names. The handlers parse
    ''' a clicked item's text back with Enum.Parse, so menu texts must match the enum names exactly.
    ''' </summary>
    Private Sub grdData_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdData.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                Dim Registers As String() = [Enum].GetNames(GetType(DebitorRegister))
                Dim KRegisters As String() = [Enum].GetNames(GetType(KreditorRegister))


                Dim PopUp = New PopUp(Me)
                Dim PopUpMenuItem = New PopUpMenuItem("Adresse zuordnen", "Adressen")
                Dim SubPopUpMenuItem = New PopUpMenuItem("Debitoren")
                Dim Register As String

                For Each Register In Registers
                    SubPopUpMenuItem.AddItem(Register, AddressOf popUp_AdresseZuordnen)
                Next

                PopUpMenuItem.AddItemMenue(SubPopUpMenuItem)
                SubPopUpMenuItem = New PopUpMenuItem("Kreditoren")

                For Each Register In KRegisters
                    SubPopUpMenuItem.AddItem(Register, AddressOf popUp_AdresseZuordnen)
                Next

                PopUpMenuItem.AddItemMenue(SubPopUpMenuItem)

                ' This item sits directly under "Adresse zuordnen", so its OwnerItem is that menu,
                ' which popUp_AdresseZuordnen maps to HauptRegister.Schriftverkehr.
                PopUpMenuItem.AddItem("Schriftverkehr", AddressOf popUp_AdresseZuordnen)
                PopUp.AddItemMenue(PopUpMenuItem)

                ' Operations can only be assigned under debitor registers.
                PopUpMenuItem = New PopUpMenuItem("Vorgang zuordnen")
                For Each Register In Registers
                    PopUpMenuItem.AddItem(Register, AddressOf popUp_VorgangZuordnen)
                Next
                PopUp.AddItemMenue(PopUpMenuItem)


                PopUpMenuItem = New PopUpMenuItem("Debitor zuordnen", "Debitor")
                For Each Register In Registers
                    PopUpMenuItem.AddItem(Register, AddressOf popUp_DebitorZuordnen)
                Next
                PopUp.AddItemMenue(PopUpMenuItem)

                PopUpMenuItem = New PopUpMenuItem("Kreditor zuordnen", "Kreditor")
                For Each Register In KRegisters
                    PopUpMenuItem.AddItem(Register, AddressOf popUp_KreditorZuordnen)
                Next
                PopUp.AddItemMenue(PopUpMenuItem)


                PopUp.AddItemSeperator()
                ' The extra "Auswahl" argument is passed only while the voucher date can be
                ' chosen.
                If BelegDatumWählen Then
                    PopUp.AddItem("Belegdatum auswählbar", "Auswahl", AddressOf popUp_BelegdatumEinAusBlenden)
                Else
                    PopUp.AddItem("Belegdatum auswählbar", AddressOf popUp_BelegdatumEinAusBlenden)
                End If

                PopUp.Show()
            End If
        End If
    End Sub

    Private Function GetBelegDatum() As Date
        ' Returns the picker value only when choosing a voucher date is on; otherwise it returns
        ' the fixed date literal.
        Return IIf(BelegDatumWählen, dtpBelegDatum.Value, #12/31/1899#)
    End Function

    Private Sub popUp_AdresseZuordnen(sender As Object, e As EventArgs)
        ' Searches customer addresses first; the assignment is skipped if the search returns
        ' Nothing or no row is selected.
        Dim gefundeneAdresse = Adresse.Suchen(AdrGruppe.Kunde)
        If gefundeneAdresse IsNot Nothing Then
            If grdData.SelectedRows.Count > 0 Then
                Dim menu = TryCast(sender, ToolStripMenuItem)
                If menu IsNot Nothing Then
                    Dim register As String = menu.Text
                    Dim hauptReg As HauptRegister
                    ' The parent menu's text selects the main register. Under the Debitoren or
                    ' Kreditoren submenu that text is parsed as a HauptRegister member, so those
                    ' texts must exist in that enum.
                    If menu.OwnerItem.Text = "Adresse zuordnen" Then
                        hauptReg = HauptRegister.Schriftverkehr
                    Else
                        hauptReg = CType([Enum].Parse(GetType(HauptRegister), menu.OwnerItem.Text), HauptRegister)
                    End If

                    For Each row As DataGridViewRow In grdData.SelectedRows
                        ' Unlike the other handlers, this one passes the picker value directly
                        ' instead of GetBelegDatum.
                        docs(row.Index).SetAdresse(gefundeneAdresse, hauptReg, register, dtpBelegDatum.Value)
                    Next

                    ShowData(docs)
                End If
            End If
        End If
    End Sub
    Private Sub popUp_VorgangZuordnen(sender As Object, e As EventArgs)
        Dim menu As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        Dim register As String
        If menu IsNot Nothing Then
            register = menu.Text
        Else
            Exit Sub
        End If

        If grdData.SelectedRows.Count > 0 Then
            ' Outside test mode the operation search runs in Access. An empty result cancels, and
            ' the returned string is turned into an object whose Art and VorgangNr are assigned.
            If Not IsTest Then
                Dim sVorgang As String = AccessApplication.Run("GetProjektRegieauftragSuche", "")
                If UtilString.IsStringLeer(sVorgang) Then Exit Sub

                Dim Auftrag = ObjectGenerator.GenerateObjectInctance(sVorgang)

                If Auftrag IsNot Nothing Then
                    For Each row As DataGridViewRow In grdData.SelectedRows
                        docs(row.Index).SetVorgang(Auftrag.Art, Auftrag.VorgangNr, CType([Enum].Parse(GetType(DebitorRegister), register), DebitorRegister), GetBelegDatum)
                    Next
                    ShowData(docs)
                End If
            Else
                ' In test mode only a hint is shown and nothing is assigned.
                MsgBox("ProjektRegieauftragSuchen=>Über Access starten")
            End If
        End If
    End Sub

    Private Sub popUp_DebitorZuordnen(sender As Object, e As EventArgs)
        ' Searches a debitor first; the menu text then gives the debitor register for all selected
        ' rows.
        Dim debitorSuche = New DebitorSuche
        Dim debitor = debitorSuche.Suchen
        If debitor IsNot Nothing Then
            If grdData.SelectedRows.Count > 0 Then
                Dim menu = TryCast(sender, ToolStripMenuItem)
                If menu IsNot Nothing Then
                    Dim register As String = menu.Text
                    For Each row As DataGridViewRow In grdData.SelectedRows
                        docs(row.Index).SetDebitor(debitor, CType([Enum].Parse(GetType(DebitorRegister), register), DebitorRegister), GetBelegDatum)
                    Next
                    ShowData(docs)
                End If
            End If
        End If
    End Sub
    Private Sub popUp_KreditorZuordnen(sender As Object, e As EventArgs)
        ' Same flow as the debitor assignment, but the register is parsed as a KreditorRegister.
        Dim kreditorSuche = New KreditorSuche
        Dim kreditor = kreditorSuche.Suchen
        If kreditor IsNot Nothing Then
            If grdData.SelectedRows.Count > 0 Then
                Dim menu = TryCast(sender, ToolStripMenuItem)
                If menu IsNot Nothing Then
                    Dim register As String = menu.Text
                    For Each row As DataGridViewRow In grdData.SelectedRows
                        docs(row.Index).SetKreditor(kreditor, CType([Enum].Parse(GetType(KreditorRegister), register), KreditorRegister), GetBelegDatum)
                    Next
                    ShowData(docs)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restored from the registry in Load, toggled from the context menu, saved on close and read
    ''' by GetBelegDatum.
    ''' </summary>
    Private BelegDatumWählen As Boolean

    Private Sub popUp_BelegdatumEinAusBlenden(sender As Object, e As EventArgs)
        ' Toggles the flag and the visibility of the date fields together so the two stay in step.
        BelegDatumWählen = Not BelegDatumWählen
        FelderEinAusBlenden("BelegdatumFelder", BelegDatumWählen)
    End Sub

#End Region

    Private Class ELODokumentPostboxIndexComparer
        Implements IComparer(Of ELODokument)

        Public Function Compare(x As ELODokument, y As ELODokument) As Integer Implements IComparer(Of ELODokument).Compare
            ' If either argument is Nothing, the function reaches its end without a Return and
            ' yields Integer's default of 0.
            If x IsNot Nothing And y IsNot Nothing Then
                Return y.PostboxZeilenNummer.CompareTo(x.PostboxZeilenNummer)
            End If
        End Function

    End Class

End Class
