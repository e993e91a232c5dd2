' Lets the user pick UGL files to import for the current program ID, either from a local folder
' (offline) or by downloading them for one of the stored online firms (online). The Daten class
' scans the local folder into GC_Dateien. grdGCDateien shows those rows, and only its Einspielen
' checkbox column can be edited; SqlRe_Dateien writes the ticks back. In online mode, entering a
' firm row caches that firm's credentials and fills grdWebDateien. A download then runs through
' StarteDownLoad, whose VerarbeitungNachDownload callback checks the file size, copies the file
' into the local folder and reloads the list through Me.Invoke. TransferAktiv stops TransferStart
' from starting a second download until the callback clears it.
Option Compare Text
Option Explicit On
Option Strict Off

Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel

Public Class UGLDateiAuswahl

    Inherits EvrovanForm

    ''' <summary>
    ''' Used with Me.Invoke so that the list reload and the overwrite question run on the form's
    ''' thread from inside the download callback.
    ''' </summary>
    Private Delegate Sub DelGrdGcDateienAktualisieren(ByVal URL As String, ByVal Datei As String)
    Private Delegate Sub del_SchonDaUndWeiter(ByVal TargetDatei As String, ByVal ÜberschreibenFrageUnterdrücken As Boolean)

#Region "Declare Global"

    ''' <summary>
    ''' Set by TransferStart_Click before DateienLaden. It is cleared by VerarbeitungNachDownload or
    ''' by DateienLaden's exit when no file is selected. While it is True, further TransferStart
    ''' clicks return at once.
    ''' </summary>
    Dim TransferAktiv As Boolean = False

    Private m_HKZ As String
    Private SqlRe_Dateien As SqlConnectResult
    Private SqlRe_OnlineFirmen As SqlConnectResult
    Private dt_Dateien As DataTable

    Dim m_Datanorm As Quatero.Artikel.Daten.Datanorm
    Private m_GCVorgaben As Vorgaben = New Vorgaben

    Private firmenListe As Datanorm_FirmenListe

    ''' <summary>
    ''' Holds the instance made by the most recent Create call; each call replaces it.
    ''' </summary>
    Shared m_dataform As UGLDateiAuswahl

    Dim m_FirmenNummer As Long

    Dim m_SHKKundenNummer As String
    Dim m_SHKBenutzerName As String
    Dim m_SHKPassWort As String
    Dim m_ProgID As String

#End Region

    ''' <summary>
    ''' cnstHauptContainerOffline (50) also serves in VerarbeitungNachDownload as the number of
    ''' bytes by which the local file may exceed the server size before a warning appears.
    ''' </summary>
    Private Const cnstHauptContainerOffline As Integer = 50
    Private Const cnstHauptContainerOnline As Integer = 550

    Dim MerkeBreite As Integer


    ''' <summary>
    ''' Builds a new form, keeps it in the shared m_dataform and returns it.
    ''' </summary>
    Public Shared Function Create() As UGLDateiAuswahl

        m_dataform = New UGLDateiAuswahl()
        Create = m_dataform


    End Function

    ''' <summary>
    ''' Both online flags start False, so Shown opens the offline view unless the caller sets one of
    ''' them between construction and showing. Global settings are reread here and cleared again in
    ''' the Closing handler.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.

        MyBase.New()

        GleichOnlineGehen = False
        NurOnlineMöglich = False

        InitializeComponent()


        VorgabenVerwalten.globalVorgabenNachlesen()

        m_ProgID = SharedFunktionen.GetProgId

    End Sub

    Dim m_BS_DateienListe As BindingSource

    ''' <summary>
    ''' Reads this program's GC_Dateien rows sorted by file name. Single quotes in the program ID
    ''' are doubled so the value stays inside the SQL literal. ID and ProgID are hidden, and every
    ''' column except Einspielen is read-only, so ticking files is the only edit. With no rows it
    ''' stops after binding; otherwise the first row's file name drives InfosAnzeigen.
    ''' </summary>
    Private Sub grdGCDateienAnzeigen()

        Dim SqlString = "SELECT Einspielen, Dateiname, Beschreibung,ID,ProgId,URL,Groesse FROM GC_Dateien WHERE ProgID='" & Replace(m_ProgID, "'", "''") & "' Order By Dateiname"
        SqlRe_Dateien = Artikel_SqlConnector.SqlConnector.GetDataEdit(SqlString)
        dt_Dateien = SqlRe_Dateien.DataTable

        ' Unbinding before assigning the new table drops the previous table's columns and rows
        ' from the grid.
        grdGCDateien.DataSource = Nothing
        grdGCDateien.DataSource = dt_Dateien

        grdGCDateien.Columns("ID").Visible = False
        grdGCDateien.Columns("ProgID").Visible = False
        grdGCDateien.Columns("Einspielen").Visible = True
        grdGCDateien.SetColumnsReadOnly()
        grdGCDateien.Columns("Einspielen").ReadOnly = False

        If grdGCDateien.RowCount = 0 Then
            Exit Sub
        End If

        grdGCDateien.Rows(0).Selected = True

        m_lokaleDatei = grdGCDateien.SelectedRows(0).Cells("Dateiname").Value
        InfosAnzeigen()

    End Sub

    ''' <summary>
    ''' Fills grdZipExe from DatanormDateien_ZIPExe sorted by Datei, with ID hidden. GetData is used
    ''' here, so unlike the local list these rows are not saved back.
    ''' </summary>
    Private Sub grdZipExeSetzen()

        Dim SqlString = "SELECT ID, Datei FROM DatanormDateien_ZIPExe"

        SqlString = SqlString & " ORDER BY Datei"

        grdZipExe.DataSource = Nothing
        grdZipExe.DataSource = Artikel_SqlConnector.SqlConnector.GetData(SqlString)

        grdZipExe.Columns("ID").Visible = False

    End Sub

    ''' <summary>
    ''' Takes the local folder from the settings, checks Offline and scans the folder. Which view is
    ''' shown is decided later, in the Shown handler.
    ''' </summary>
    Private Sub DateiAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Quell_GCPfad.Text = m_GCVorgaben.GC_UGL_Pfad_Down

        Offline.Checked = True
        ListeLöschenUndNeuEinlesen()
        lblVerarbeitung.Text = ""

    End Sub

    Private Sub ListeLöschenUndNeuEinlesen()
        GrdGcDateienAktualisieren()

    End Sub

    Private Sub ListeLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeLöschen.Click

        If EvrovanMsgBox.Show("Liste aktualisieren und Verzeichnis neu einlesen", EvrovanMsgBoxStyle.ButtonYesNo _
        , "aktualisieren", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then

            ListeLöschenUndNeuEinlesen()

        End If

    End Sub

    ''' <summary>
    ''' EndEdit commits a pending checkbox change. Moving focus to Start and back lets the grid
    ''' leave the cell, so dt_Dateien holds the value before SaveChanges writes it. This needs
    ''' grdGCDateienAnzeigen to have run, because that is what sets SqlRe_Dateien.
    ''' </summary>
    Private Sub grdSpeichern()
        grdGCDateien.EndEdit()
        SqlRe_Dateien.DataTable = dt_Dateien
        Start.Focus()
        grdGCDateien.Refresh()
        grdGCDateien.Focus()
        SqlRe_Dateien.SaveChanges()
        Application.DoEvents()
    End Sub

    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
        grdSpeichern()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on the row header (column -1) saves the ticks. Values below -1 are ignored, and
    ''' ordinary cell clicks do nothing here.
    ''' </summary>
    Private Sub grdDatanormDateien_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdGCDateien.CellClick

        If e.ColumnIndex < -1 Then Exit Sub

        If e.ColumnIndex = -1 Then
            grdSpeichern()
        End If

    End Sub

    ''' <summary>
    ''' Stores the typed folder in the settings and rereads them, then has Daten scan that folder
    ''' into GC_Dateien before the grid is reloaded. URL and DateiGeradeGeladen tell Daten which
    ''' file was just downloaded and from where; NZ turns Nothing into a string.
    ''' </summary>
    Private Sub GrdGcDateienAktualisieren(ByVal URL As String, ByVal DateiGeradeGeladen As String)

        m_GCVorgaben.GC_UGL_Pfad_Down = Quell_GCPfad.Text
        m_GCVorgaben.Nachlesen()

        Dim GCD = New Daten
        GCD.DateiOnlineGeladen = UtilString.NZ(DateiGeradeGeladen)
        With GCD
            .URL = UtilString.NZ(URL)
        End With

        GCD.GCDateienEinlesen()

        grdGCDateienAnzeigen()


    End Sub
    ''' <summary>
    ''' Overload for rescans that no download triggered; it passes empty URL and file name.
    ''' </summary>
    Private Sub GrdGcDateienAktualisieren()

        GrdGcDateienAktualisieren(String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' An empty result means the dialog was cancelled, and then nothing changes.
    ''' </summary>
    Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        Dim FName As String
        FName = OrdnerWählen()
        If Not UtilString.IsStringLeer(FName) Then
            Quell_GCPfad.Text = FName
            GrdGcDateienAktualisieren()
            ListeLöschenUndNeuEinlesen()

        End If

    End Sub

    ''' <summary>
    ''' Returns the chosen path only when the dialog ends with OK; otherwise it returns an empty
    ''' string, which callers treat as a cancel.
    ''' </summary>
    Private Function OrdnerWählen() As String

        Dim order As DialogResult

        Dim OrdnerPath As String = ""
        Dim suchString As String = ""
        Dim DateiName As String = ""
        Dim Datei As String = ""

        order = OrdnerSuchen.ShowDialog

        If order = System.Windows.Forms.DialogResult.OK Then
            OrdnerPath = OrdnerSuchen.SelectedPath
        End If

        Return OrdnerPath

    End Function

    Private Sub VerzeichnisAnzeigen()

        System.Diagnostics.Process.Start("explorer.exe", Quell_GCPfad.Text)

    End Sub

    Private Sub popUp_ExplorerStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VerzeichnisAnzeigen()
    End Sub

    ''' <summary>
    ''' An empty message hides the label and restores the default cursor; any other text shows the
    ''' label with a wait cursor. DoEvents before and after lets the label repaint before the
    ''' blocking work that follows. Errors are shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub DateienWarteAnzSetzen(ByVal Meldung As String)

        Try

            Application.DoEvents()

            If UtilString.IsStringLeer(Meldung) Then
                Me.Cursor = Cursors.Default
                lblWarteAnzeigeDateien.Visible = False
            Else
                Me.Cursor = Cursors.WaitCursor
                lblWarteAnzeigeDateien.Visible = True
            End If

            lblWarteAnzeigeDateien.Text = Meldung

            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Dim m_lokaleDatei As String

    ''' <summary>
    ''' Selects the row under the pointer and remembers its file name. Clicks outside any row give
    ''' index -1 and are ignored.
    ''' </summary>
    Private Sub grdGCDateien_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdGCDateien.MouseClick
        Dim Index As Integer
        ' Get the index of the item that the mouse is below.
        Index = grdGCDateien.HitTest(e.X, e.Y).RowIndex
        If Index >= 0 Then
            grdGCDateien.Rows(Index).Selected = True
            m_lokaleDatei = UtilString.NZ(grdGCDateien.SelectedRows(0).Cells("Dateiname").Value)
        End If
    End Sub

    ''' <summary>
    ''' Rescans with a new Daten that has no URL and no folder update, so it uses whatever folder
    ''' the settings hold at that moment.
    ''' </summary>
    Private Sub Offline_ExeDatenCheck()

        Dim GCD = New Daten
        GCD.GCDateienEinlesen()

    End Sub

    ''' <summary>
    ''' Only "Offline" and "Online" do anything. Offline hides the controls tagged "Online;",
    ''' collapses Panel1 and rescans the folder. Online shows those controls, opens Panel1 and loads
    ''' the firms with the first row selected. If only online is allowed, it also hides the Offline
    ''' option, then shows the drag-and-drop hint.
    ''' </summary>
    Private Sub AnsichtSetzen(ByVal Ansicht As String)

        If Ansicht = "Offline" Then
            FelderEinAusBlenden("Online;", False)
            HauptContainer.EvrovanSplitterLineEnabled = False
            HauptContainer.Panel1Collapsed = True
            Offline_ExeDatenCheck()
            grdGCDateienAnzeigen()
        ElseIf Ansicht = "Online" Then
            ZipExeAnsichtSetzen()
            FelderEinAusBlenden("Online;", True)

            HauptContainer.EvrovanSplitterLineEnabled = True
            HauptContainer.Panel1Collapsed = False
            GrdWebFirmenSetzen(0)
            If NurOnlineMöglich Then
                Offline.Enabled = False
                Offline.Visible = False
            End If

            EvrovanMsgBox.Show("Bitte wählen Sie die gewünschte UGL-Datei aus und ziehen diese dann mit der Maus (linke Maustaste gedrückt halten) in den rechten Bildschirm.",
                            EvrovanMsgBoxStyle.PictureInformation,
                            "",
                            "",
                            "GC_UGL_online",
                            "DUGL einspielen",
                            "Drag und Drop")


        Else
        End If

    End Sub

    Private Sub WebFirmaSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        grdWebFirmen_Speichern()

    End Sub

    ''' <summary>
    ''' Commits the current cell and saves firm rows through SqlRe_OnlineFirmen, which exists only
    ''' after GrdWebFirmenSetzen has run.
    ''' </summary>
    Private Sub grdWebFirmen_Speichern()
        grdWebFirmen.EndEdit()
        SqlRe_OnlineFirmen.SaveChanges()
    End Sub

    ''' <summary>
    ''' Although named for the firm grid, this handles grdWebDateien and accepts only text drops.
    ''' </summary>
    Private Sub grdWebFirmen_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdWebDateien.DragOver
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Drop erlauben, indem DragDropEffects.Copy gesetzt wird
            e.Effect = DragDropEffects.Copy
        Else
            ' ansonsten kein Drop möglich
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Walks the rows in order and selects the first row whose FirmenNummer matches, or the first
    ''' row with an empty number, whichever comes first. Example: for rows 200063, empty, 200069 and
    ''' a search for 200069, the loop stops at the second row.
    ''' </summary>
    Private Sub GrdWebFirmenMarkieren(ByVal FirmenNummer As String)
        Dim Ind As Integer = 0
        Dim r As DataGridViewRow
        Dim RowIndex As Integer = -1

        For Each r In grdWebFirmen.Rows
            If UtilString.NZ(r.Cells("FirmenNummer").Value, "") = FirmenNummer Then
                r.Selected = True
                RowIndex = r.Index
                Exit For
            End If
            If UtilString.NZ(r.Cells("FirmenNummer").Value, "") = "" Then
                r.Selected = True
                RowIndex = r.Index
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Lists only firms numbered 200067 to 200071, 200063 or 200156 that have both a user and a
    ''' password stored. For example, 200070 with an empty password is left out. The password column
    ''' is not selected, so the grid never shows it. With 0 the first row is selected and its files
    ''' are loaded at once; any other number goes to GrdWebFirmenMarkieren.
    ''' </summary>
    Private Sub GrdWebFirmenSetzen(Optional ByVal FirmenNummer As Long = 0)

        Dim SqlString = "SELECT ID,HKZ,FirmenNummer,FirmenBez as Firma, KundenNummer, Benutzer FROM Händler_DatanormOnline  WHERE ((FirmenNummer>=200067 AND FirmenNummer<=200071)  OR FirmenNummer=200063 OR FirmenNummer=200156) AND (isnull(Benutzer,'')<>'' AND isnull(Passwort,'')<>'')"

        SqlRe_OnlineFirmen = Artikel_SqlConnector.SqlConnector.GetDataEdit(SqlString)
        grdWebFirmen.DataSource = SqlRe_OnlineFirmen.DataTable

        grdWebFirmen.Columns("ID").Visible = False
        grdWebFirmen.Columns("HKZ").Visible = False
        grdWebFirmen.Columns("FirmenNummer").Visible = False

        If grdWebFirmen.RowCount > 0 Then
            If FirmenNummer = 0 Then
                grdWebFirmen.Rows(0).Selected = True
                DateienAnzeigen()
            Else
                GrdWebFirmenMarkieren(FirmenNummer)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes the PDF filter and online mode to the grid, then fetches the list with the firm
    ''' number and credentials that DateienAnzeigen cached. Those fields must be set before this is
    ''' called.
    ''' </summary>
    Private Sub grdDateienAnzeigen()

        grdWebDateien.OhnePdf = chkPdfAusblenden.Checked

        grdWebDateien.DateiTyp = EvrovanDatanormDateienGridView.eDateiTyp.Online
        grdWebDateien.Show_Grid(m_FirmenNummer, m_SHKKundenNummer, m_SHKBenutzerName, m_SHKPassWort)

    End Sub

    ''' <summary>
    ''' Needs a selected firm that has a customer number. The password is read from
    ''' Händler_DatanormOnline by the row's ID, because the grid query leaves it out. The wait label
    ''' is shown around the server call.
    ''' </summary>
    Private Sub DateienAnzeigen()

        If grdWebFirmen.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If UtilString.IsStringLeer(grdWebFirmen.SelectedRows(0).Cells("KundenNummer").Value) Then
            Exit Sub
        End If

        DateienWarteAnzSetzen("Liste vom Server abrufen")

        m_FirmenNummer = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("Firmennummer").Value)

        m_SHKKundenNummer = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("KundenNummer").Value)
        m_SHKBenutzerName = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("Benutzer").Value)
        m_SHKPassWort = UtilString.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("Passwort", "Händler_DatanormOnline", "ID=" & UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("ID").Value)))

        grdDateienAnzeigen()

        DateienWarteAnzSetzen("")

    End Sub

    ''' <summary>
    ''' Every time a firm row is entered, that firm's file list is fetched from the server again.
    ''' </summary>
    Private Sub grdWebFirmen_RowEnter(ByVal sender As System.Object, _
ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWebFirmen.RowEnter

        DateienAnzeigen()

    End Sub

    ''' <summary>
    ''' Only checks that a name was given; the rescan that follows does not take the name as input.
    ''' </summary>
    Private Sub OfflineExeDateienVerarbeiten(ByVal ZipExeDatei As String)

        If UtilString.IsStringLeer(UtilString.NZ(ZipExeDatei)) Then
            EvrovanMsgBox.Show("Es wurde keine Datei ausgewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        GrdGcDateienAktualisieren()

    End Sub

    ''' <summary>
    ''' Restores the normal cursor before showing the success message.
    ''' </summary>
    Private Sub UGLDownErfolgreichMelden()

        Me.Cursor = Cursors.Default
        EvrovanMsgBox.Show("Download erfolgreich", EvrovanMsgBoxStyle.ButtonOKOnly, "Information")

    End Sub

    ''' <summary>
    ''' Callback that StarteDownLoad receives. It requires a download folder, a selected file name
    ''' and a local folder, and otherwise only shows a message. Finally clears TransferAktiv on
    ''' every path, including after errors, which are shown rather than rethrown.
    ''' </summary>
    Private Sub VerarbeitungNachDownload(ByVal clsWebDataOnline As Quatero.Artikel.Daten.Artikel_WebService.DatanormOnline _
                                         , ByVal SourceDatei As String _
                                         , ByVal TargetDatei As String)

        Dim c As Datenhandling_Tools

        Try

            ' Dateiverwaltung zurücksetzen
            If Not UtilString.IsStringLeer(clsWebDataOnline.DownloadDir) _
            And Not UtilString.IsStringLeer(grdWebDateien.Dateiname) _
            And Not UtilString.IsStringLeer(Quell_GCPfad.Text) Then

                c = New Datenhandling_Tools

                ' Warns when NumLeer flags the local length, or when the local file exceeds the
                ' server size by more than 50 bytes. Example: server 10,000 and local 10,080 gives
                ' 80 > 50, so the warning appears; local 10,030 does not trigger it.
                If UtilInt.NumLeer(FileLen(SourceDatei)) _
                OrElse Fix(UtilInt.NZ(FileLen(SourceDatei)) - UtilInt.NZ(grdWebDateien.Groesse)) > cnstHauptContainerOffline Then
                    EvrovanMsgBox.Show("Achtung - Die Datei ist beim Laden möglicherweise beschädigt worden." & " Original auf Server: " & UtilInt.NZ(grdWebDateien.Groesse) & " Byte, Lokal nach Transfer: " & UtilInt.NZ(FileLen(SourceDatei)) & " Byte", EvrovanMsgBoxStyle.ButtonOKOnly)
                End If

                ' When download and target are the same path, nothing is copied and the list is
                ' reloaded with the URL and file name. Otherwise SchonDaUndWeiter is asked first,
                ' with its question suppressed by True.
                If SourceDatei = TargetDatei Then
                    Me.Invoke(New DelGrdGcDateienAktualisieren(AddressOf GrdGcDateienAktualisieren), UtilString.NZ(clsWebDataOnline.Datei_URL, ""), TargetDatei)
                Else

                    ' Frage abfangen , wenns Vielfachdateien sind und immer Kopieren Ja, oder Kopieren/Ersetzen
                    Me.Invoke(New del_SchonDaUndWeiter(AddressOf c.SchonDaUndWeiter), TargetDatei, True)

                    ' Only when SchonDaUndWeiter allows it is the file copied, the downloaded
                    ' source deleted and the list reloaded. Otherwise the file stays in the
                    ' download folder.
                    If c.prop_SchonDaUndWeiter Then

                        ' Kopieren
                        FileCopy(SourceDatei, TargetDatei)
                        Kill(SourceDatei)

                        Me.Invoke(New DelGrdGcDateienAktualisieren(AddressOf GrdGcDateienAktualisieren), UtilString.NZ(clsWebDataOnline.Datei_URL, ""), TargetDatei)

                    End If

                End If

            Else
                EvrovanMsgBox.Show("Kein Downloadpfad, Dateiname oder Datanormpfad angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
            TransferAktiv = False
        Catch ex As Exception
            TransferAktiv = False
            MsgBox("VerarbeitungNachDownload:" & ex.ToString)

        Finally
            TransferAktiv = False
        End Try

    End Sub

    ''' <summary>
    ''' Builds the web request from the selected server file's name, URL, authentication data and
    ''' cookie. The source is the client download folder plus the name; the target is the local
    ''' folder, given a trailing backslash, plus the name. StarteDownLoad gets the callback and the
    ''' expected size, and its result is not checked. The wait label is cleared as soon as it
    ''' returns.
    ''' </summary>
    Private Sub DateienLaden()

        If UtilString.IsStringLeer(grdWebDateien.Dateiname) Then
            EvrovanMsgBox.Show("Es wurde keine Datei zum Laden ausgewählr", EvrovanMsgBoxStyle.ButtonOKOnly)
            TransferAktiv = False
            Exit Sub
        End If

        DateienWarteAnzSetzen("Datei wird übertragen - bitte warten")

        Dim WebService As Quatero.Artikel.Daten.Artikel_WebService
        WebService = New Quatero.Artikel.Daten.Artikel_WebService
        Dim ClsW As Quatero.Artikel.Daten.Artikel_WebService.DatanormOnline
        ClsW = New Quatero.Artikel.Daten.Artikel_WebService.DatanormOnline(WebService)

        ClsW.Datei_Name = UtilString.NZ(grdWebDateien.Dateiname)
        ClsW.Datei_URL = UtilString.NZ(grdWebDateien.Url)
        ClsW.Datei_Authentifizierung = UtilString.NZ(grdWebDateien.Datei_Authentifizierung)
        ClsW.Datei_Benutzer = UtilString.NZ(grdWebDateien.Datei_Benutzer)
        ClsW.Datei_Passwort = UtilString.NZ(grdWebDateien.Datei_Passwort)
        ClsW.Datei_Cookie = UtilString.NZ(grdWebDateien.Datei_Cookie)

        Dim SourceDatei = ClsW.DownloadDirVomClientAus & grdWebDateien.Dateiname
        Dim TargetDatei = UtilString.MakeDirNameWithBackSlash(Quell_GCPfad.Text) & grdWebDateien.Dateiname
        ClsW.SourceDatei = SourceDatei
        ClsW.TargetDatei = TargetDatei

        If ClsW.StarteDownLoad(AddressOf VerarbeitungNachDownload, grdWebDateien.Groesse) Then

        End If

        DateienWarteAnzSetzen("")

    End Sub

    ''' <summary>
    ''' Online mode marks the transfer active and downloads the file selected in grdWebDateien.
    ''' Offline mode needs a selected grdZipExe row and passes its Datei value on.
    ''' </summary>
    Private Sub TransferStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TransferStart.Click

        If TransferAktiv Then
            Exit Sub
        End If

        If Online.Checked = True Then

            TransferAktiv = True
            DateienLaden()
            Exit Sub

        Else

            If grdZipExe.SelectedRows.Count = 0 Then
                EvrovanMsgBox.Show("Es wurde keine Datei ausgewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
                Exit Sub
            End If

            OfflineExeDateienVerarbeiten(UtilString.NZ(grdZipExe.SelectedRows(0).Cells("Datei").Value))

        End If

    End Sub

    ''' <summary>
    ''' Any non-empty dropped text is needed. Online mode downloads the file currently selected in
    ''' grdWebDateien, not the dropped text; offline mode passes the text on as the file name.
    ''' </summary>
    Private Sub grdDatanormDateien_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdGCDateien.DragDrop

        Dim [String] As String = UtilString.NZ(e.Data.GetData(DataFormats.Text), "")

        If UtilString.IsStringLeer([String]) Then
            Exit Sub
        End If

        ' ok, Text wurde per Drag & Drop recht eingefügt

        If Online.Checked = True Then

            DateienLaden()

        Else

            OfflineExeDateienVerarbeiten([String])

        End If

    End Sub

    Private Sub grdDatanormDateien_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdGCDateien.DragOver
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Drop erlauben, indem DragDropEffects.Copy gesetzt wird
            e.Effect = DragDropEffects.Copy
        Else
            ' ansonsten kein Drop möglich
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The menu entry reuses TransferStart_Click, so a right-click download goes through the same
    ''' TransferAktiv check.
    ''' </summary>
    Private Sub CreatePopUpMenue_WebFirmen()
        Dim P As PopUp = New PopUp(Me)

        P.AddItem("Datei vom Server laden", AddressOf TransferStart_Click)

        P.Show()
    End Sub

    ''' <summary>
    ''' Opens the menu only for a right-button press over a row.
    ''' </summary>
    Private Sub grdWebDateien_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWebDateien.MouseDown

        Dim Index As Integer
        ' Get the index of the item that the mouse is below.
        Index = grdWebDateien.HitTest(e.X, e.Y).RowIndex

        If Index >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                CreatePopUpMenue_WebFirmen()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The settings are reread afterwards so that changes made in the settings dialog reach this
    ''' form.
    ''' </summary>
    Private Sub VorgabenÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorgabenÖffnen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Artikel, "Finden", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        VorgabenVerwalten.globalVorgabenNachlesen()
    End Sub

    ''' <summary>
    ''' Set by a left click in grdZipExe and cleared once a drag has started, so each drag needs a
    ''' fresh click.
    ''' </summary>
    Dim m_grdZipExe_MouseDown As Boolean

    Dim m_frmWarte As Utilities.WarteFenster

    ''' <summary>
    ''' Starts a copy drag of the selected row's Datei text only when armed and only when the
    ''' pointer is over a row.
    ''' </summary>
    Private Sub grdZipExe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdZipExe.MouseMove

        Dim Datei As String = ""

        If Not m_grdZipExe_MouseDown Then
            Exit Sub
        End If

        Dim t As DataGridView.HitTestInfo

        t = Me.grdZipExe.HitTest(e.X, e.Y)
        If t.RowIndex < 0 Then Exit Sub

        Datei = UtilString.NZ(grdZipExe.SelectedRows(0).Cells("Datei").Value)

        If Not UtilString.IsStringLeer(Datei) Then
            grdZipExe.DoDragDrop(Datei, DragDropEffects.Copy)
        End If

        m_grdZipExe_MouseDown = False

    End Sub

    Private Sub grdZipExe_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdZipExe.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            m_grdZipExe_MouseDown = True
        End If

    End Sub

    Private Sub Offline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Offline.Click

        AnsichtSetzen("Offline")

    End Sub

    Private Sub Online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Online.Click

        AnsichtSetzen("Online")

    End Sub

    ''' <summary>
    ''' Resets the label and button colours. The firm group and transfer button are shown only when
    ''' Online is checked.
    ''' </summary>
    Private Sub ZipExeAnsichtSetzen()

        lblOnlineDateien.Text = "Bereitgestellte UGL Dateien (per Drag And Drop nach 'Lokale Dateien' kopieren)"
        lblOnlineDateien.BackColor = DefaultBackColor
        TransferStart.BackColor = DefaultBackColor

        If Online.Checked = True Then
            grpOnlineFirmen.Visible = True
            TransferStart.Visible = True
            grdWebFirmen.Visible = True
            grdWebDateien.Visible = True
            grpOnlineFirmen.Text = "Online Firmen"
        Else
            grpOnlineFirmen.Visible = False
            TransferStart.Visible = False
            grpOnlineFirmen.Text = "Online Firmen"
        End If

    End Sub

    ''' <summary>
    ''' Keeps m_lokaleDatei in line with the selected row and refreshes the info label.
    ''' </summary>
    Private Sub grdDatanormDateien_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdGCDateien.RowEnter
        If grdGCDateien.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        m_lokaleDatei = UtilString.NZ(grdGCDateien.SelectedRows(0).Cells("DateiName").Value)

        InfosAnzeigen()

    End Sub

    ''' <summary>
    ''' The label is hidden first and shown again only when Daten returns non-empty UGL info for the
    ''' current file.
    ''' </summary>
    Private Sub InfosAnzeigen()

        lblVorlaufInfo.Visible = False
        lblVorlaufInfo.Text = ""

        If Not UtilString.IsStringLeer(m_lokaleDatei) Then

            Dim D As Daten
            D = New Daten

            D.Dateiname = m_lokaleDatei
            lblVorlaufInfo.Text = UtilString.NZ(D.GetUGLInfoText())

            If Not UtilString.IsStringLeer(lblVorlaufInfo.Text) Then
                lblVorlaufInfo.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' The Dateiname cell value is passed straight to File.Exists and File.Delete, so a name
    ''' without a path is resolved against the current directory. After a confirmation that defaults
    ''' to No, the folder is rescanned.
    ''' </summary>
    Private Sub btnDateiAufPlatteLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateiAufPlatteLöschen.Click

        If grdGCDateien.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Dim DateiName As String = grdGCDateien.SelectedRows(0).Cells("Dateiname").Value

        If EvrovanMsgBox.Show("Möchten Sie die Datei: " & DateiName & " von Ihrem System löschen" _
                          , EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo _
                          , "Datei löschen" _
                          , "Abbrechen" _
                          , "UGL-Datei löschen") = EvrovanMsgBoxResult.EvrovanYes Then

            If System.IO.File.Exists(DateiName) Then
                System.IO.File.Delete(DateiName)
            End If

            ListeLöschenUndNeuEinlesen()

        End If


    End Sub

    ''' <summary>
    ''' Typed changes to the path update the settings and trigger a rescan.
    ''' </summary>
    Private Sub Quell_DatanormPfad_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles Quell_GCPfad.TextDurchEingabeGeaendert

        m_GCVorgaben.GC_UGL_Pfad_Down = UtilString.NZ(Quell_GCPfad.Text)
        GrdGcDateienAktualisieren()
        ListeLöschenUndNeuEinlesen()

    End Sub

    ''' <summary>
    ''' Clears Einspielen for all rows of this program ID, then closes without saving the grid.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' UpdateSqlString
        Artikel_SqlConnector.SqlConnector.RunSql("Update GC_Dateien SET Einspielen=0 WHERE ProgID='" & Replace(m_ProgID, "'", "''") & "'")
        Me.Close()


    End Sub

    Private Sub TransferStart_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferStart.DoubleClick

    End Sub

    ''' <summary>
    ''' Read only by the Shown handler, so these must be set before the form is shown.
    ''' </summary>
    Public Property GleichOnlineGehen As Boolean
    Public Property NurOnlineMöglich As Boolean

    ''' <summary>
    ''' If either flag is set, the form opens online and checks the Online option after switching;
    ''' otherwise it opens offline.
    ''' </summary>
    Private Sub UGLDateiAuswahl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If Me.GleichOnlineGehen = False And Me.NurOnlineMöglich = False Then
            AnsichtSetzen("Offline")
        Else
            AnsichtSetzen("Online")
            TransferStart.Visible = True
            Online.Checked = True
        End If

    End Sub

    Private Sub UGLDateiAuswahl_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        VorgabenVerwalten.globaleVorgabenNothingSetzen()

    End Sub

    ''' <summary>
    ''' Refetches the server list with the new PDF filter, using the credentials already cached.
    ''' </summary>
    Private Sub chkPdfAusblenden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPdfAusblenden.CheckedChanged

        DateienWarteAnzSetzen("Liste vom Server abrufen")
        grdDateienAnzeigen()
        DateienWarteAnzSetzen("")

    End Sub
End Class
