' Shows the Datanorm files found for one dealer code (m_HKZ), lets the user mark, check and import
' them, and offers two ways to fetch new files: an offline list of ZIP/EXE archives and an online
' view that downloads files for web firms. On Load the directory is read through m_Datanorm into
' the table DatanormDateienEingespielt, and that table is bound to grdDatanormDateien through the
' editable result SqlRe_Dateien. grdSpeichern writes the Einspielen marks back to the database
' before any check or import, because m_Datanorm works from the stored marks. EinspielenStarten
' then checks rights, missing files and the Datanorm path, estimates the duration, runs the import
' and rebuilds the list. The Shared flag m_AutomatikModus skips every question, and the start from
' Load, and keeps the pending list instead of deleting it. Option Compare Text makes string
' comparisons here case-insensitive, so Right(file, 3) = "zip" also matches ".ZIP".
Option Compare Text

Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Registry
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports System.ComponentModel

''' <summary>
''' The form is built through the Create overloads or the constructors, and each of them runs Init
''' before the form is shown.
''' </summary>
Public Class Artikel_Datanorm
    ''' <summary>
    ''' Dealer code used to filter most queries; before it goes into SQL text every single quote is
    ''' doubled, so O'B becomes 'O''B'.
    ''' </summary>
    Private m_HKZ As String
    ''' <summary>
    ''' Editable query result behind grdDatanormDateien; grdSpeichern saves the grid's changes
    ''' through it, so it must come from the latest grdDatanormSetzen call.
    ''' </summary>
    Dim SqlRe_Dateien As SqlConnectResult
    Dim dt_Dateien As DataTable
    Private m_Datanorm As Datanorm
    Private firmenListe As Datanorm_FirmenListe
    ''' <summary>
    ''' Holds the instance made by the most recent Create call.
    ''' </summary>
    Private Shared m_dataform As Artikel_Datanorm
    ''' <summary>
    ''' Shared across all instances. Only the two-argument Create overload writes it; the other
    ''' overloads and the constructors keep whatever value an earlier call left.
    ''' </summary>
    Private Shared m_AutomatikModus As Boolean = False

    ''' <summary>
    ''' The flag is set after construction, which does not read it; Load and the list routines read
    ''' it later.
    ''' </summary>
    Public Shared Function Create(Byval HKZ As String, byval AutomatikModus as boolean) As Artikel_Datanorm
        m_dataform = New Artikel_Datanorm(HKZ)
        m_AutomatikModus = AutomatikModus
        Return m_dataform
    End Function
    Public Shared Function Create(Byval HKZ As String) As Artikel_Datanorm
        m_dataform = New Artikel_Datanorm(HKZ)
        Return m_dataform
    End Function

    ''' <summary>
    ''' With a finder attached, the finder's dealer grid is refreshed when this form closes.
    ''' </summary>
    Public Shared Function Create(Byval HKZ As String, frm As Artikel_Finder) As Artikel_Datanorm
        m_dataform = New Artikel_Datanorm(HKZ, frm)
        Return m_dataform
    End Function

    ''' <summary>
    ''' Creates the Datanorm worker for the dealer and hands it this form, loads its settings, then
    ''' copies the check option and the labor-minute factor into the controls.
    ''' </summary>
    Private Sub Init(Hkz As String)
        m_HKZ = Hkz
        m_Datanorm = New Datanorm(Hkz, Me)
        m_Datanorm.VorgabenNachlesen()
        chkImmerPrüfen.Checked = m_Datanorm.Vorgaben.VorEinspielenPrüfen

        ' An empty factor is shown as 1, so the CDbl conversion at import always gets a number.
        If UtilDouble.NumLeer(m_Datanorm.Vorgaben.FaktorLohnÄndern) Then
            tbxFaktorLohnminuten.EvrovanText = 1
        Else
            tbxFaktorLohnminuten.EvrovanText = m_Datanorm.Vorgaben.FaktorLohnÄndern
        End If
        tbxFaktorLohnminuten.Enabled = True
        tbxFaktorLohnminuten.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Clears and then reloads the global settings before Init, so the Datanorm worker starts from
    ''' freshly read values.
    ''' </summary>
    Public Sub New(Byval Hkz As String)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        VorgabenVerwalten.globaleVorgabenNothingSetzen()
        VorgabenVerwalten.globalVorgabenNachlesen()
        Init(Hkz)
    End Sub

    Private m_frmFinder As Artikel_Finder
    ''' <summary>
    ''' This overload does not reload the global settings; Init works with whatever globals are
    ''' loaded at that moment.
    ''' </summary>
    Public Sub New(ByVal Hkz As String, frm As Artikel_Finder)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init(Hkz)
        m_frmFinder = frm
    End Sub

    ''' <summary>
    ''' Binds the file grid in one of three modes. NurHistorie wins over NurMarkierte: history shows
    ''' this dealer's processed files, NurMarkierte shows the marked files of every dealer, and the
    ''' default shows this dealer's unprocessed files. Newest reads come first.
    ''' </summary>
    Private Sub grdDatanormSetzen(Optional ByVal NurHistorie As Boolean = False, _
        Optional ByVal NurMarkierte As Boolean = False)

        Dim sql As String

        ' The statement ends with WHERE, and one of the three branches below must add the
        ' condition.
        sql = "SELECT ID, Einspielen, HKZ, Dateiname, Größe, Datum_Datei as Datum," + _
                "Datum_Eingelesen as Eingelesen, Datum_Verarbeitet as Verarbeitet, " & _
                "Lohnminuten, Datei, Beschreibung " & _
                "FROM DatanormDateienEingespielt WHERE "

        If NurHistorie Then
            sql = sql & "HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Datum_Verarbeitet IS NOT NULL"
        Else
            If NurMarkierte Then
                ' No dealer filter here, which allows a batch import across dealers; that is why
                ' the HKZ column becomes visible in this mode.
                sql = sql & " Einspielen<>0"
            Else
                sql = sql & "HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Datum_Verarbeitet IS NULL"
            End If
        End If

        sql = sql & " ORDER BY Datum_Eingelesen DESC"

        ' GetDataEdit returns a result that can be written back; it is kept in the fields so
        ' grdSpeichern can call SaveChanges on it.
        SqlRe_Dateien = Artikel_SqlConnector.SqlConnector.GetDataEdit(sql)
        dt_Dateien = SqlRe_Dateien.DataTable
        ' Clearing the DataSource first makes the grid rebuild its columns from the new table.
        grdDatanormDateien.DataSource = Nothing
        grdDatanormDateien.DataSource = dt_Dateien
        grdDatanormDateien.Columns("ID").Visible = False
        grdDatanormDateien.Columns("Datei").Visible = False
        ' Marks cannot be set in the history view, so the checkbox column is hidden there.
        grdDatanormDateien.Columns("Einspielen").Visible = Not NurHistorie
        ' Every column is read-only except Einspielen, the only value the user edits.
        grdDatanormDateien.SetColumnsReadOnly()
        grdDatanormDateien.Columns("Einspielen").ReadOnly = False

        If Not NurMarkierte Then
            grdDatanormDateien.Columns("HKZ").Visible = False
        Else
            grdDatanormDateien.Columns("HKZ").Visible = True
        End If

        ' Selects the first row and takes its path so the header info matches the row shown as
        ' selected.
        If grdDatanormDateien.RowCount <> 0 Then
            grdDatanormDateien.Rows(0).Selected = True
            m_lokaleDatei = grdDatanormDateien.SelectedRows(0).Cells("Datei").Value
            InfosAnzeigen()
        End If
        TitelSetzen()
    End Sub

    ''' <summary>
    ''' Read-only, name-sorted list of the ZIP/EXE archives offered in the offline view.
    ''' </summary>
    Private Sub grdZipExeSetzen()
        Dim sql As String

        sql = "SELECT ID, Datei FROM DatanormDateien_ZIPExe"

        sql = sql & " ORDER BY Datei"

        grdZipExe.DataSource = Artikel_SqlConnector.SqlConnector.GetData(sql)
        grdZipExe.Columns("ID").Visible = False
    End Sub

    ''' <summary>
    ''' In the marked view the title says batch; otherwise it shows the dealer code and the dealer
    ''' name looked up in Händler. With an empty dealer code the title stays unchanged.
    ''' </summary>
    Private Sub TitelSetzen()
        If Not ZumEinspielenMarkiert.Checked Then
            If Not UtilString.IsStringLeer(m_HKZ) Then _
            Me.Text = "Datanorm einspielen für Händler " _
            & UtilString.NZ(m_HKZ, "") & "  " _
            & UtilString.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("Name", "Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'"), "")
        Else
            Me.Text = "Datanorm Stapel einspielen (mehrere Händler möglich)"
        End If
    End Sub
    ''' <summary>
    ''' Invoke runs the refresh on the finder's UI thread.
    ''' </summary>
    Private Sub Artikel_Datanorm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_frmFinder IsNot Nothing Then
            m_frmFinder.Invoke(New DelHändlerGrindInFinderRefresh(AddressOf HändlerGrindInFinderRefresh))
        End If
    End Sub

    ''' <summary>
    ''' Walks every marked row of every dealer. A file that no longer exists on disk produces a
    ''' message and loses its mark in the database; the grid is not rebound here.
    ''' </summary>
    Private Sub MarkierteDateienPrüfen()
        ' Markierte Dateien müssen vorhanden sein, es paast aber auch in die Prüfroutine
        Dim dt As DataTable
        dt = Artikel_SqlConnector.SqlConnector.GetData("Select ID, Datei FROM DatanormDateienEingespielt WHERE Einspielen<>0")
        Dim bExists As Boolean
        For Each dR As DataRow In dt.Rows
            bExists = File.Exists(UtilString.NZ(dR("Datei")))
            If Not bExists Then
                EvrovanMsgBox.Show("Die Datei: " & UtilString.NZ(dR("Datei")) & " konnte nicht gefunden werden - Einspielen nicht möglich", EvrovanMsgBoxStyle.PictureExclamation)
                Artikel_SqlConnector.SqlConnector.RunSql("Update DatanormDateienEingespielt SET Einspielen=0 WHERE ID=" & dR("ID"))
            End If
        Next
        dt.Clear()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Order matters: the path comes from the settings before the offline view reads that
    ''' directory, and the list is rebuilt before any pending marks are looked at.
    ''' </summary>
    Private Sub Artikel_Datanorm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Quell_DatanormPfad.Text = m_Datanorm.Vorgaben.SourceVerzeichnis
        Offline.Checked = True
        AnsichtSetzen("Offline")
        ZumEinspielenMarkiert.Checked = False
        HistorieAnzeigen.Checked = False
        TitelSetzen()
        ListeLöschenUndNeuEinlesen()
        lblVerarbeitung.Text = ""
        If m_Datanorm.MarkierteDateienVorhanden Then
            Dim ret As Integer
            ' In automatic mode no question is asked and ret keeps its initial value 0.
            If Not m_AutomatikModus Then
                ret = EvrovanMsgBox.Show("Es sind noch zum Einspielen markierte Dateien vorhanden.", EvrovanMsgBoxStyle.ButtonYesNo, "Markierung behalten", "Markierung entfernen", "Dateien zum Einspielen gefunden")
            End If
            If ret = EvrovanMsgBoxResult.EvrovanNo Then
                ' Clears the marks of all dealers, not only the current one.
                Artikel_SqlConnector.SqlConnector.RunSql("Update DatanormDateienEingespielt SET Einspielen=0 WHERE Einspielen<>0")
                ListeLöschenUndNeuEinlesen()
            Else
                MarkierteDateienPrüfen()
            End If
        End If
        ' Automatic mode starts the import directly from Load, without a button click.
        If m_AutomatikModus Then
            EinspielenStarten()
        End If
    End Sub

    ''' <summary>
    ''' Deletes only this dealer's unprocessed rows, so processed history survives, then reads the
    ''' directory again. In automatic mode the rows are kept, because the marks stored earlier are
    ''' the work list.
    ''' </summary>
    Private Sub ListeLöschenUndNeuEinlesen()

        If Not m_AutomatikModus Then
            Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM DatanormDateienEingespielt WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "' AND Datum_Verarbeitet IS NULL")
        End If
        GrdDatanormDateienAktualisieren()
    End Sub

    Private Sub ListeLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeLöschen.Click
        Dim Ans As EvrovanMsgBoxResult
        Ans = EvrovanMsgBox.Show("Liste aktualisieren und Verzeichnis neu einlesen", EvrovanMsgBoxStyle.ButtonYesNo, "aktualisieren", "Abbrechen")

        If Ans = EvrovanMsgBoxResult.EvrovanYes Then
            ListeLöschenUndNeuEinlesen()
        End If
    End Sub

    ''' <summary>
    ''' Commits the pending cell edit and saves the marks, then shows a new time estimate. Moving
    ''' the focus to Start and back forces a checkbox edit out of its cell before SaveChanges runs.
    ''' </summary>
    Private Sub grdSpeichern()
        grdDatanormDateien.EndEdit()
        SqlRe_Dateien.DataTable = dt_Dateien
        Start.Focus()
        grdDatanormDateien.Refresh()
        grdDatanormDateien.Focus()
        SqlRe_Dateien.SaveChanges()
        Application.DoEvents()
        EinspielZeitAnzeigen(0, True)
    End Sub

    ''' <summary>
    ''' With EinspielZeitErrechnen the duration is computed without importing (False). For example,
    ''' 45 minutes at 14:20 gives an end time of 15:05; 0 or less shows the note that the estimate
    ''' is made at start.
    ''' </summary>
    Private Sub EinspielZeitAnzeigen(ByVal dauer As Integer, Optional ByVal EinspielZeitErrechnen As Boolean = False)
        If EinspielZeitErrechnen Then
            dauer = UtilInt.NZ(m_Datanorm.EinspielZeitErrechnen(False), 0)
        End If

        If UtilInt.NZ(dauer) > 0 Then
            lblVerarbeitung.Text = "Die voraussichtliche Einspielzeit beträgt: " & dauer & " Minuten und endet um: " & Format(DateAdd(DateInterval.Minute, UtilInt.NZ(dauer, 0), Now), "HH:mm") & " Uhr"
        Else
            lblVerarbeitung.Text = "Berechnung der Einspielzeit findet beim Start statt"
        End If
    End Sub
    Dim m_frmWarte As Utilities.WarteFenster
    ''' <summary>
    ''' Public entry point used by Start_Click and by Load in automatic mode. Steps: check rights,
    ''' save and verify the marks, test the Datanorm path, estimate, optionally check the files,
    ''' confirm, import, then show results and rebuild the list. Every exception ends in the Catch
    ''' message.
    ''' </summary>
    Public Sub EinspielenStarten()
        '
        ' Einspielen starten
        '
        ' Check Berechtigung
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Schnittstellen) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Datanormdaten einzuspielen", EvrovanMsgBoxStyle.PictureCritical)
            Exit Sub
        End If

        ' The marks must be in the database before MarkierteDateienPrüfen and the estimate read
        ' them.
        grdSpeichern()
        MarkierteDateienPrüfen()

        '
        ' Einspielen
        '
        Try
            '
            ' prüfen auf Vorgabe :DatanormPfad
            '
            Dim v_Artikel_Datanorm As New Quatero.Basis.Vorgaben.Artikel_Datanorm()
            ' Tests the client-server and server Datanorm paths from the global settings. If the
            ' test fails, the settings dialog opens, the settings are reloaded, the list is
            ' rebuilt and the method stops, so the user has to start again.
            If Not v_Artikel_Datanorm.DatanormPfadTesten(CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).Datanorm_PfadClientServer, CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).Datanorm_PfadServer, False) Then
                '
                ' Vorgabe-Datanorm Aufrufen
                '
                Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Vorgaben.VorgabeParentNode.Artikel, "Datanorm", True, Nothing, Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                VorgabenVerwalten.globalVorgabenNachlesen()
                m_Datanorm.VorgabenNachlesen()
                ListeLöschenUndNeuEinlesen()
                Exit Sub
            End If

            Dim dauer As Integer
            ' True asks for the estimate of the real run; -1 means the selection is no longer
            ' valid.
            dauer = UtilInt.NZ(m_Datanorm.EinspielZeitErrechnen(True), 0) ' True=Einspielen

            If dauer = -1 Then
                EvrovanMsgBox.Show("Bitte wähelen Sie die einzuspielenden Dateien neu aus", EvrovanMsgBoxStyle.PictureCritical)
                GrdDatanormDateienAktualisieren()
                Exit Sub
            End If

            If Not m_AutomatikModus Then
                ' The file check runs only interactively and only when the always-check option is
                ' set.
                If chkImmerPrüfen.Checked Then DatanormPrüfen(True)
            End If

            ' OrElse skips the confirmation dialog entirely in automatic mode.
            If m_AutomatikModus OrElse (EvrovanMsgBox.Show("Ausgewählte Datanormdateien für Händler:" & m_HKZ & " jetzt einlesen", EvrovanMsgBoxStyle.ButtonYesNo, "Einlesen starten", "Abbrechen", "Datanorm") _
                           = EvrovanMsgBoxResult.EvrovanYes) Then
                '
                ' Wichtig der Artikelzug muß am Ende der Einspieldaten sein.
                '
                Dim Ans2 As Integer
                If m_AutomatikModus Then
                    Ans2 = -1 ' bedeutet Dateien nach Einspielen löschen
                Else
                    ' The answer is passed unchanged to DatanormEinspielen as the
                    ' delete-after-import choice.
                    Ans2 = EvrovanMsgBox.Show("Sollen die Datanormdateien nach dem Einspielen gelöscht werden", EvrovanMsgBoxStyle.ButtonYesNo, "Nach Einspielen löschen", "nicht löschen", "Datanormdateien")
                End If
                Cursor = Cursors.WaitCursor

                EinspielZeitAnzeigen(dauer)
                Application.DoEvents()
                ' Disables the field group for the run; the DoEvents calls let the label and the
                ' disabled state paint before the long import blocks the thread.
                FelderEnabledSetzen("Felder;", False)
                Application.DoEvents()
                Dim StartZeit As Date = Now

                ' CDbl throws on non-numeric text, and the Catch then reports it and no import
                ' runs.
                m_Datanorm.Vorgaben.FaktorLohnÄndern = CDbl(tbxFaktorLohnminuten.Text)
                ' A factor other than 1 has no effect while labor-minute replacement is off, so
                ' the user is asked; Yes turns replacement on for this run, and No leaves it off.
                If m_Datanorm.Vorgaben.FaktorLohnÄndern <> 1 AndAlso Not m_Datanorm.Vorgaben.LohnMinutenErsetzen Then
                    If EvrovanMsgBox.Show("Aktuell ist in den Vorgaben eingestellt, dass die Lohnminuten nicht gesetzt werden sollen." _
                                       , EvrovanMsgBoxStyle.ButtonYesNo, "Lohnminuten trotzdem ersetzen", "Lohnminuten auf 0 setzen", "Datanorm") _
                                   = EvrovanMsgBoxResult.EvrovanYes Then
                        m_Datanorm.Vorgaben.LohnMinutenErsetzen = True
                    End If

                End If
                m_Datanorm.DatanormEinspielen(Ans2)
                ' DateDiff counts minute boundaries crossed: a start at 10:59:50 and an end at
                ' 11:00:10 give 1.
                Dim min As Integer = DateDiff(DateInterval.Minute, StartZeit, Now)
                FelderEnabledSetzen("Felder;", True)

                lblVerarbeitung.Text = "Einspielen nach:  " & min & " Minute(n) beendet"
                ' The run time is stored in seconds for later estimates.
                m_Datanorm.ZeitMessungErgebnisSchreiben(DateDiff(DateInterval.Second, StartZeit, Now))
                ' Invoke shows the result on the UI thread, passing DatumTestDatei as the start
                ' time that GetEinspielErgebnis filters by.
                Me.Invoke(New delErgebnisEinspielenAnzeigen(AddressOf ErgebnisEinspielenAnzeigen), v_Artikel_Datanorm.DatumTestDatei)

                ' Rebinds the grid, then rebuilds the list so the processed files move into
                ' history.
                grdDatanormSetzen()
                Cursor = Cursors.Default
                ListeLöschenUndNeuEinlesen()

                '
                ' Datenbank komprimieren
                '
                SharedFunktionen.DatenbankKomprimieren(10, False)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Re-enables the form whether the import finished, stopped early or threw.
            Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Yes opens the Datanorm settings so the user can pick a later import time and ends there; No
    ''' starts the import now.
    ''' </summary>
    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
        Dim Ans As Integer
        Ans = EvrovanMsgBox.Show("Wenn Sie die Datanormdateien nicht sofort einspielen möchten, können Sie auch einen späteren Zeitpunkt für das Einspielen festlegen", EvrovanMsgBoxStyle.ButtonYesNo, "Zeitpunkt festlegen", "sofort Einspielen", "Datanorm", "DataZeitpunkt", "Datanorm einspielen")

        If Ans = EvrovanMsgBoxResult.EvrovanYes Then
            Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Vorgaben.VorgabeParentNode.Artikel, "Datanorm", True, Nothing, Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
            VorgabenVerwalten.globalVorgabenNachlesen()
            Exit Sub
        End If
        EinspielenStarten()
    End Sub

    ''' <summary>
    ''' Full path of the selected local file, read by InfosAnzeigen and by DatenEntpacken when no
    ''' file name is passed.
    ''' </summary>
    Private m_lokaleDatei As String
    Private Delegate Sub DelHändlerGrindInFinderRefresh()
    Private Sub HändlerGrindInFinderRefresh()
        m_frmFinder.ctlHändlerGrid.grdHändler.Refresh_Grid()
    End Sub

    Private Delegate Sub delErgebnisEinspielenAnzeigen(ByVal StartZeit As DateTime)
    ''' <summary>
    ''' Shows the import summary for the given start time, then opens the read-info window unless
    ''' its own opening was cancelled.
    ''' </summary>
    Private Sub ErgebnisEinspielenAnzeigen(ByVal StartZeit As DateTime)
        Dim Meldung As String
        Meldung = Datanorm.GetEinspielErgebnis(StartZeit)
        MsgBox(Meldung)
        MsgBox(Meldung)

        Dim frm As New Datanorm_EinleseInfos
        If Not frm.ÖffnenAbgebrochen Then
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' In a DataGridView, ColumnIndex -1 is the row-header column; a click there saves the grid.
    ''' </summary>
    Private Sub grdDatanormDateien_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatanormDateien.CellClick
        If e.ColumnIndex < -1 Then Exit Sub
        If e.ColumnIndex = -1 Then
            ' Spaltenüberschrift angeklickt
            grdSpeichern()
        End If
    End Sub


    Private Sub grdDatanormDateien_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatanormDateien.CellLeave
        If e.ColumnIndex > 0 Then
            If grdDatanormDateien.Columns(e.ColumnIndex).Name = "Einspielen" Then
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each validated cell is saved at once. For an Einspielen change, the header of m_lokaleDatei
    ''' is reread, and a failed DN5Check clears the mark again; that reset reaches the database on
    ''' the next save.
    ''' </summary>
    Private Sub grdDatanormDateien_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatanormDateien.CellValidated
        grdSpeichern()
        If grdDatanormDateien.Columns(e.ColumnIndex).Name = "Einspielen" Then
            InfosAnzeigen()
            If Not Datanorm.DN5Check(lblVorlaufInfo.Text) Then grdDatanormDateien.Item("Einspielen", e.RowIndex).Value = False
        End If
    End Sub

    ''' <summary>
    ''' Handles Click. History and marked views exclude each other, so checking one unchecks the
    ''' other before the grid is rebound.
    ''' </summary>
    Private Sub HistorieAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistorieAnzeigen.Click
        If HistorieAnzeigen.Checked Then
            ZumEinspielenMarkiert.Checked = False
        End If
        grdDatanormSetzen(HistorieAnzeigen.Checked, ZumEinspielenMarkiert.Checked)
    End Sub


    ''' <summary>
    ''' Reads the directory again and shows the archive option, unchecked, only when
    ''' DatanormDateien_ZipExe has rows.
    ''' </summary>
    Private Sub Offline_ExeDatenCheck()
        m_Datanorm.DatanormDateienEinlesen()
        If Not UtilInt.NumLeer(Artikel_SqlConnector.SqlConnector.DCount("ID", "DatanormDateien_ZipExe", "")) Then
            chkMitZipExe.Visible = True
            chkMitZipExe.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the path from the text box into the settings and reads that directory before
    ''' rebinding. In automatic mode only the rebinding happens, so the stored list is used as it
    ''' is.
    ''' </summary>
    Private Sub GrdDatanormDateienAktualisieren()
        If Not m_AutomatikModus Then
            m_Datanorm.Vorgaben.SourceVerzeichnis = Quell_DatanormPfad.Text
            m_Datanorm.DatanormDateienEinlesen()
        End If
        grdDatanormSetzen()
    End Sub

    ''' <summary>
    ''' Resetting PfadNichtgefundenFrageGestellt lets the Datanorm worker ask again about a missing
    ''' path for the new folder.
    ''' </summary>
    Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        Dim Pfad As String

        Pfad = OrdnerWählen()
        If Not UtilString.IsStringLeer(Pfad) Then
            m_Datanorm.Vorgaben.PfadNichtgefundenFrageGestellt = False
            Quell_DatanormPfad.Text = Pfad
            GrdDatanormDateienAktualisieren()
            ListeLöschenUndNeuEinlesen()
        End If
    End Sub


    ''' <summary>
    ''' Returns the chosen folder, or an empty string on cancel; callers treat empty as "do
    ''' nothing".
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim Ergebnis As DialogResult
        Dim ausgabe As String = ""
        Dim RefPfadDatei As String = ""
        Dim Dateiname As String = ""
        Dim Initial As String = ""

        Ergebnis = OrdnerSuchen.ShowDialog()

        If Ergebnis = DialogResult.OK Then
            ausgabe = OrdnerSuchen.SelectedPath
        End If

        Return ausgabe
    End Function

    ''' <summary>
    ''' Mirror of HistorieAnzeigen: the two views exclude each other.
    ''' </summary>
    Private Sub ZumEinspielenMarkiert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZumEinspielenMarkiert.Click
        If ZumEinspielenMarkiert.Checked Then
            HistorieAnzeigen.Checked = False
        End If
        grdDatanormSetzen(HistorieAnzeigen.Checked, ZumEinspielenMarkiert.Checked)
    End Sub

    ''' <summary>
    ''' Kill deletes the archive from disk only after the user confirms.
    ''' </summary>
    Private Sub ZipDatenLöschenFrage(ByVal Dateiname As String)
        MsgBox("Daten entpackt")
        If EvrovanMsgBox.Show("Daten wurden entpackt", EvrovanMsgBoxStyle.ButtonYesNo, "Zip Datei löschen", "Datei behalten", Dateiname & " jetzt löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            Kill(Dateiname)
        End If
    End Sub

    ''' <summary>
    ''' Unpacks the given archive, or the selected local file when none is given, and then asks
    ''' about deleting it. Both steps go through Invoke onto the UI thread, and the question follows
    ''' only after unpacking returns.
    ''' </summary>
    Private Sub DatenEntpacken(Optional ByVal Dateiname As String = "")
        Dim Datei As String

        If Not UtilString.IsStringLeer(Dateiname) Then
            Datei = Dateiname
        Else
            Datei = m_lokaleDatei
        End If

        Me.Invoke(New DEL_DateiEntpacken(AddressOf IxmeTo.UtilDienst.DateiEntpacken), Datei)

        Me.Invoke(New delZipDatenLöschenFrage(AddressOf ZipDatenLöschenFrage), Datei)

    End Sub

    ''' <summary>
    ''' Opens Explorer on the folder typed in the path box, which may differ from the saved setting.
    ''' </summary>
    Private Sub VerzeichnisAnzeigen()
        System.Diagnostics.Process.Start("explorer.exe", Quell_DatanormPfad.Text)
    End Sub

    Private Sub popUp_ExplorerStart_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' popUp Explorer starten
        VerzeichnisAnzeigen()
    End Sub

    ''' <summary>
    ''' Saves the marks first because the check reads them from the database. True (used before an
    ''' import) checks without asking; False (popup menu) asks first.
    ''' </summary>
    Private Sub DatanormPrüfen(Optional ByVal FrageUnterdrücken As Boolean = True)
        grdSpeichern()
        Dim Ans As Integer
        If FrageUnterdrücken Then
            Cursor = Cursors.WaitCursor
            m_Datanorm.DatanormDatenPrüfen()
            Cursor = Cursors.Default
        Else
            Ans = EvrovanMsgBox.Show("Datanormdateien werden geprüft und im Anschluss wird ein Protokoll angezeigt", EvrovanMsgBoxStyle.ButtonYesNo, "Daten prüfen", "Abbrechen", "Datanormdateien prüfen")
            If Ans = EvrovanMsgBoxResult.EvrovanYes Then
                Cursor = Cursors.WaitCursor
                m_Datanorm.DatanormDatenPrüfen()
                Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub popUp_DateiPrüfen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' popUp Datei prüfen
        DatanormPrüfen(False)
    End Sub

    ''' <summary>
    ''' Delegate types used with Invoke so the matching methods run on the form's UI thread.
    ''' </summary>
    Private Delegate Sub DEL_DateiEntpacken(ByVal Datei As String)
    Private Delegate Sub DEL_DatenEntpacken(ByVal TargetDatei As String)
    Private Delegate Sub DEL_GrdDatanormDateienAktualisieren()
    Private Delegate Sub delZipDatenLöschenFrage(ByVal Dateiname As String)
    Private Delegate Sub del_SchonDaUndWeiter(ByVal TargetDatei As String)

    Private Sub popUp_Entpacken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' popUp Datei(en) entpacken
        Me.Invoke(New DEL_DatenEntpacken(AddressOf DatenEntpacken), "")
    End Sub

    ''' <summary>
    ''' Opens the window for measuring import times, without waiting for it.
    ''' </summary>
    Private Sub popUp_Einspielzeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New DatanormZeitErmitteln
        frm.Show()
    End Sub

    ''' <summary>
    ''' A new menu is built on each right-click, so its items always act on the row just selected.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        Dim PopUp_Datei As New PopUp(Me)

        PopUp_Datei.AddItem("Dateien im Explorer anzeigen", AddressOf popUp_ExplorerStart_Click)

        PopUp_Datei.AddItem("Datei(en) prüfen", AddressOf popUp_DateiPrüfen_Click)

        PopUp_Datei.AddItem("Einspielzeit ermitteln", AddressOf popUp_Einspielzeit_Click)

        PopUp_Datei.Show()
    End Sub

    ''' <summary>
    ''' An empty message hides the label and restores the cursor; any other text shows it with a
    ''' wait cursor. DoEvents before and after lets the label paint before a blocking server call.
    ''' </summary>
    Private Sub DateienWarteAnzSetzen(ByVal Meldung As String)
        Try
            Application.DoEvents()
            If UtilString.IsStringLeer(Meldung) Then
                Cursor = Cursors.Default
                lblWarteAnzeigeDateien.Visible = False
            Else
                Cursor = Cursors.WaitCursor
                lblWarteAnzeigeDateien.Visible = True
            End If
            lblWarteAnzeigeDateien.Text = Meldung
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The file path must be set on the worker before VorlaufSatzLesen, which reads that file's
    ''' header. The label stays hidden when no header text comes back, and DN5Check later tests this
    ''' text.
    ''' </summary>
    Private Sub InfosAnzeigen()
        lblVorlaufInfo.Visible = False
        lblVorlaufInfo.Text = ""
        If Not UtilString.IsStringLeer(m_lokaleDatei) Then
            m_Datanorm.Vorgaben.DatanormDateiMitPfad = m_lokaleDatei
            lblVorlaufInfo.Text = UtilString.NZ(m_Datanorm.VorlaufSatzLesen())
            If Not UtilString.IsStringLeer(lblVorlaufInfo.Text) Then
                lblVorlaufInfo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the click so a right-click also selects the row under the mouse before the menu
    ''' opens; clicks outside rows (index -1) are ignored.
    ''' </summary>
    Private Sub grdDatanormDateien_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdDatanormDateien.MouseClick
        Dim rowNummer As Integer
        Dim Info As DataGridView.HitTestInfo
        Info = grdDatanormDateien.HitTest(e.X, e.Y)
        rowNummer = Info.RowIndex

        If rowNummer >= 0 Then
            grdDatanormDateien.Rows(rowNummer).Selected = True
            m_lokaleDatei = UtilString.NZ(grdDatanormDateien.SelectedRows(0).Cells("Datei").Value)

            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ' Popup Menue
                CreatePopUpMenue()
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then

            End If
        End If
    End Sub

    ''' <summary>
    ''' Offline hides the online fields, collapses the left panel and refreshes the archive check.
    ''' Online hides the archive option, shows the web-firm panels, loads the firms and explains the
    ''' drag-and-drop step. Any other value changes nothing.
    ''' </summary>
    Private Sub AnsichtSetzen(ByVal Ansicht As String)
        If Ansicht = "Offline" Then
            FelderEinAusBlenden("Online;", False)
            Me.HauptContainer.EvrovanSplitterLineEnabled = False
            Me.HauptContainer.Panel1Collapsed = True
            Offline_ExeDatenCheck()
        ElseIf Ansicht = "Online" Then
            chkMitZipExe.Visible = False
            chkMitZipExe.Checked = False
            ZipExeAnsichtSetzen()
            FelderEinAusBlenden("Online;", True)
            Me.HauptContainer.EvrovanSplitterLineEnabled = True
            Me.HauptContainer.Panel1Collapsed = False
            GrdWebFirmenSetzen()
            EvrovanMsgBox.Show("Bitte wählen Sie die gewünschte Datanormdatei aus und ziehen diese dann mit der Maus (linke Maustaste gedrückt halten) in den rechten Bildschirm.", EvrovanMsgBoxStyle.PictureInformation, "", "", "Artikel_Datanorm_online", "Datanorm einspielen", "Drag und Drop")
        Else
        End If
    End Sub

    Private Sub WebFirmaSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grdWebFirmen_Speichern()
    End Sub

    ''' <summary>
    ''' EndEdit commits the cell being edited before SaveChanges writes the web-firm rows.
    ''' </summary>
    Private Sub grdWebFirmen_Speichern()
        grdWebFirmen.EndEdit()
        SqlRe_OnlineFirmen.SaveChanges()
    End Sub

    ''' <summary>
    ''' Copies the firm chosen in the firm list window into a web service object bound to the
    ''' current dealer and registers it. Nothing happens if that window was never opened, because
    ''' firmenListe is then Nothing.
    ''' </summary>
    Private Sub Online_FirmaAnlegen()
        '
        ' wenn DragDrop mit Firmennummer vom Datanorm Datenteil
        '
        If Not firmenListe Is Nothing Then
            Dim Artikel_WebService As New Artikel_WebService
            Dim clsWebDataOnline As New Artikel_WebService.DatanormOnline(Artikel_WebService)
            Artikel_WebService.FirmenNummer = firmenListe.grdFirmenliste.Firmennummer
            Artikel_WebService.FirmenName = firmenListe.grdFirmenliste.FirmenName
            Artikel_WebService.Strasse = firmenListe.grdFirmenliste.Strasse
            Artikel_WebService.PLZ = firmenListe.grdFirmenliste.PLZ
            Artikel_WebService.Ort = firmenListe.grdFirmenliste.Ort
            Artikel_WebService.Land = firmenListe.grdFirmenliste.Land
            Artikel_WebService.HKZ = m_HKZ
            clsWebDataOnline.OnlineFirmaBeiHändlerAnlegen()
        End If
    End Sub

    ''' <summary>
    ''' The dropped text is read as a firm number; empty or non-numeric text gives 0 and is ignored.
    ''' After the firm is created, the grid is reloaded with the new firm selected.
    ''' </summary>
    Private Sub grdWebFirmen_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdWebFirmen.DragDrop
        Dim FirmenNummer As Long
        FirmenNummer = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)

        If Not UtilInt.NumLeer(FirmenNummer) Then
            Online_FirmaAnlegen()
            GrdWebFirmenSetzen(FirmenNummer)
        End If
    End Sub
    ''' <summary>
    ''' The window is kept in firmenListe so a later drop can read its selected firm.
    ''' </summary>
    Private Sub WebFirmenDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebFirmenDazu.Click
        firmenListe = New Datanorm_FirmenListe
        firmenListe.Show()
    End Sub

    ''' <summary>
    ''' Only text drops are accepted, matching what grdWebFirmen_DragDrop reads.
    ''' </summary>
    Private Sub grdWebFirmen_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdWebFirmen.DragOver
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Selects the first row whose firm number matches or is empty, whichever comes first; the
    ''' number arrives as the string form of the Long passed by GrdWebFirmenSetzen.
    ''' </summary>
    Private Sub GrdWebFirmenMarkieren(ByVal FirmenNummer As String)
        Dim row As DataGridViewRow
        Dim i As Integer = 0
        Dim Selected As Integer = -1

        For Each row In grdWebFirmen.Rows
            If UtilString.NZ(row.Cells("FirmenNummer").Value, "") = FirmenNummer Then
                row.Selected = True
                Selected = row.Index
                Exit For
            ElseIf UtilString.NZ(row.Cells("FirmenNummer").Value, "") = "" Then
                row.Selected = True
                Selected = row.Index
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Loads this dealer's web firms editable, with sorting off. FirmenNummer 0 selects the first
    ''' row and loads its files at once; any other number selects the matching row instead.
    ''' </summary>
    Private Sub GrdWebFirmenSetzen(Optional ByVal FirmenNummer As Long = 0)
        Dim sql As String

        sql = "SELECT ID,HKZ,FirmenNummer,FirmenBez as Firma, KundenNummer, Benutzer FROM Händler_DatanormOnline WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "'"
        SqlRe_OnlineFirmen = Artikel_SqlConnector.SqlConnector.GetDataEdit(sql)
        grdWebFirmen.DataSource = SqlRe_OnlineFirmen.DataTable
        grdWebFirmen.Columns("ID").Visible = False
        grdWebFirmen.Columns("HKZ").Visible = False
        grdWebFirmen.Columns("FirmenNummer").Visible = False
        grdWebFirmen.EvrovanAllowUsersToSortColumns = False

        If grdWebFirmen.RowCount > 0 Then
            If FirmenNummer = 0 Then
                grdWebFirmen.Rows(0).Selected = True
                DateienAnzeigen()
            Else
                GrdWebFirmenMarkieren(FirmenNummer)
            End If
        End If
    End Sub

    Private Sub grdDateienAnzeigen()
        ' Passes the connection data gathered by DateienAnzeigen to the file grid, which lists
        ' that firm's server files.
        grdWebDateien.Show_Grid(m_FirmenNummer, m_SHKKundenNummer, m_SHKBenutzerName, m_SHKPassWort)
    End Sub

    ''' <summary>
    ''' Takes the firm number, customer number and user from the selected row. The password is
    ''' looked up by ID in Händler_DatanormOnline because the grid query does not select it.
    ''' </summary>
    Private Sub DateienAnzeigen()
        If grdWebFirmen.SelectedRows.Count > 0 Then
            DateienWarteAnzSetzen("Liste vom Server abrufen")
            m_FirmenNummer = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("Firmennummer").Value)
            m_SHKKundenNummer = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("KundenNummer").Value)
            m_SHKBenutzerName = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("Benutzer").Value)
            m_SHKPassWort = UtilString.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("Passwort", "Händler_DatanormOnline", "ID=" & UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("ID").Value)))
            grdDateienAnzeigen()
            DateienWarteAnzSetzen("")
        End If
    End Sub

    Private Sub grdWebFirmen_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWebFirmen.RowEnter
        DateienAnzeigen()
    End Sub

    ''' <summary>
    ''' Unpacks the chosen archive, then reads the directory again so the unpacked files appear in
    ''' the local list.
    ''' </summary>
    Private Sub OfflineExeDateienVerarbeiten(ByVal ZipExeDatei As String)
        If UtilString.IsStringLeer(UtilString.NZ(ZipExeDatei)) Then
            EvrovanMsgBox.Show("Es wurde keine Datei ausgewählt", EvrovanMsgBoxStyle.PictureCritical)
            Exit Sub
        End If

        Me.Invoke(New DEL_DatenEntpacken(AddressOf DatenEntpacken), ZipExeDatei)

        Me.Invoke(New DEL_GrdDatanormDateienAktualisieren(AddressOf GrdDatanormDateienAktualisieren))
    End Sub

    ''' <summary>
    ''' Callback handed to StarteDownLoad and run when a download finishes. It warns on a suspect
    ''' size, then either unpacks in place or copies the file to the Datanorm folder and unpacks it,
    ''' and finally refreshes the local list; UI work goes through Invoke.
    ''' </summary>
    Private Sub VerarbeitungNachDownload(ByVal clsWebDataOnline As Artikel_WebService.DatanormOnline, _
        ByVal SourceDatei As String, ByVal TargetDatei As String)
        '
        ' Wenn Datei geladen worden ist, kann sie entpackt werden und in den rechten Action-Datanorm-Ort kopiert werden
        '
        If Not UtilString.IsStringLeer(clsWebDataOnline.DownloadDir) And _
            Not UtilString.IsStringLeer(grdWebDateien.Dateiname) And _
            Not UtilString.IsStringLeer(Quell_DatanormPfad.Text) Then
            Dim Datenhandling_Tools As New Datenhandling_Tools
            MsgBox("Datenübertragung abgeschlossen - Die Dateien werden jetzt ggf. entpackt und dann auf der rechten Seite angezeigt")

            ' Warns when the local file is empty or larger than the server size by more than 50
            ' bytes: server 1000 and local 1060 gives 60 and a warning, while local 900 gives -100
            ' and none.
            If UtilInt.NumLeer(FileLen(SourceDatei)) OrElse Fix(UtilInt.NZ(FileLen(SourceDatei)) - UtilInt.NZ(grdWebDateien.Groesse)) > 50 Then
                MsgBox("Achtung - Die Datei ist beim Laden möglicherweise beschädigt worden. Original auf Server: " & UtilInt.NZ(grdWebDateien.Groesse) & " Byte, Lokal nach Transfer: " & UtilInt.NZ(FileLen(SourceDatei)) & " Byte", MsgBoxStyle.Critical)
            End If

            ' When the download folder is already the Datanorm folder, nothing is copied; ZIP and
            ' EXE files are unpacked where they lie.
            If SourceDatei = TargetDatei Then
                If (UtilString.Right(SourceDatei, 3) = "zip") Or (UtilString.Right(SourceDatei, 3) = "exe") Then
                    Me.Invoke(New DEL_DatenEntpacken(AddressOf DatenEntpacken), TargetDatei)
                End If
                Me.Invoke(New DEL_GrdDatanormDateienAktualisieren(AddressOf GrdDatanormDateienAktualisieren))
            Else
                ' Copying goes ahead only when Datenhandling_Tools.SchonDaUndWeiter sets
                ' prop_SchonDaUndWeiter to true.
                Me.Invoke(New del_SchonDaUndWeiter(AddressOf Datenhandling_Tools.SchonDaUndWeiter), TargetDatei)
                If Datenhandling_Tools.prop_SchonDaUndWeiter Then
                    '
                    ' Datei an die richtige Stellte kopieren und Urndatei löschen
                    '
                    FileCopy(SourceDatei, TargetDatei)
                    Kill(SourceDatei)

                    If (UtilString.Right(SourceDatei, 3) = "zip") Or (UtilString.Right(SourceDatei, 3) = "exe") Then
                        Me.Invoke(New DEL_DatenEntpacken(AddressOf DatenEntpacken), TargetDatei)
                    End If
                    Me.Invoke(New DEL_GrdDatanormDateienAktualisieren(AddressOf GrdDatanormDateienAktualisieren))
                End If
            End If


        Else
            MsgBox("Kein Downloadpfad, Dateiname oder Datanormpfad angegeben", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Builds source and target paths from the selected server file, passes its URL and credentials
    ''' to the download object, and starts the transfer; VerarbeitungNachDownload continues once it
    ''' ends.
    ''' </summary>
    Private Sub DateienLaden()
        Dim SourceDatei, TargetDatei As String

        If UtilString.IsStringLeer(grdWebDateien.Dateiname) Then
            EvrovanMsgBox.Show("Es wurde keine Datei zum Laden ausgewählt", EvrovanMsgBoxStyle.PictureCritical)
            Exit Sub
        End If

        Dim Artikel_WebService As New Artikel_WebService
        Dim clsWebDataOnline As New Artikel_WebService.DatanormOnline(Artikel_WebService)

        SourceDatei = clsWebDataOnline.DownloadDirVomClientAus & grdWebDateien.Dateiname
        TargetDatei = UtilString.MakeDirNameWithBackSlash(Quell_DatanormPfad.Text) & grdWebDateien.Dateiname
        clsWebDataOnline.Datei_Name = UtilString.NZ(grdWebDateien.Dateiname)
        clsWebDataOnline.Datei_URL = UtilString.NZ(grdWebDateien.Url)
        clsWebDataOnline.Datei_Authentifizierung = UtilString.NZ(grdWebDateien.Datei_Authentifizierung)
        clsWebDataOnline.Datei_Benutzer = UtilString.NZ(grdWebDateien.Datei_Benutzer)
        clsWebDataOnline.Datei_Passwort = UtilString.NZ(grdWebDateien.Datei_Passwort)
        clsWebDataOnline.Datei_Cookie = UtilString.NZ(grdWebDateien.Datei_Cookie)
        '
        ' Vorhandene Datei ggf löschen
        '
        If File.Exists(TargetDatei) Then
            Kill(TargetDatei)
        End If
        clsWebDataOnline.SourceDatei = SourceDatei
        clsWebDataOnline.TargetDatei = TargetDatei
        ' The server-side size goes along for the size check in VerarbeitungNachDownload.
        If clsWebDataOnline.StarteDownLoad(AddressOf VerarbeitungNachDownload, grdWebDateien.Groesse) Then
        End If
    End Sub

    ''' <summary>
    ''' Also bound to the web-file popup menu. Online loads the selected server file; offline
    ''' processes the archive selected in grdZipExe.
    ''' </summary>
    Private Sub TransferStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferStart.Click
        If Online.Checked Then
            DateienLaden()
        Else
            If grdZipExe.SelectedRows.Count <> 0 Then
                OfflineExeDateienVerarbeiten(UtilString.NZ(grdZipExe.SelectedRows(0).Cells("Datei").Value))
            Else
                ' Kein Dokument markiert
                EvrovanMsgBox.Show("Es wurde keine Datei ausgewählt", EvrovanMsgBoxStyle.PictureCritical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Online ignores the dropped text and downloads the file selected in grdWebDateien; offline
    ''' treats the text as the archive path dragged from grdZipExe.
    ''' </summary>
    Private Sub grdDatanormDateien_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdDatanormDateien.DragDrop
        Dim Datei As String
        Datei = UtilString.NZ(e.Data.GetData(DataFormats.Text), "")

        If Not UtilString.IsStringLeer(Datei) Then
            If Online.Checked Then
                DateienLaden()
            Else
                OfflineExeDateienVerarbeiten(Datei)
            End If
        End If
    End Sub

    Private Sub grdDatanormDateien_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdDatanormDateien.DragOver

        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub CreatePopUpMenue_WebFirmen()
        Dim PopUp_Datei As New PopUp(Me)

        PopUp_Datei.AddItem("Datei vom Server laden", AddressOf TransferStart_Click)
        PopUp_Datei.Show()
    End Sub

    Private Sub grdWebDateien_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWebDateien.MouseDown
        Dim rowNummer As Integer
        Dim Info As DataGridView.HitTestInfo

        Info = grdWebDateien.HitTest(e.X, e.Y)
        rowNummer = Info.RowIndex

        If rowNummer >= 0 AndAlso e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Popup Menue
            CreatePopUpMenue_WebFirmen()
        End If
    End Sub

    Private Sub VorgabenÖffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorgabenÖffnen.Click
        Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Vorgaben.VorgabeParentNode.Artikel, "Finden", True, Nothing, Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        VorgabenVerwalten.globalVorgabenNachlesen()
    End Sub

    Private m_grdZipExe_MouseDown As Boolean

    ''' <summary>
    ''' A drag starts only after a left click set m_grdZipExe_MouseDown. It carries the selected
    ''' row's path, not necessarily the hovered row's, and the flag is cleared so a single click
    ''' starts a single drag.
    ''' </summary>
    Private Sub grdZipExe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdZipExe.MouseMove
        Dim sDatei As String = ""
        If m_grdZipExe_MouseDown Then
            Dim Info As DataGridView.HitTestInfo
            Info = grdZipExe.HitTest(e.X, e.Y)
            If Info.RowIndex >= 0 Then
                sDatei = UtilString.NZ(grdZipExe.SelectedRows(0).Cells("Datei").Value)
                If Not UtilString.IsStringLeer(sDatei) Then
                    grdZipExe.DoDragDrop(sDatei, DragDropEffects.Copy)
                End If
                m_grdZipExe_MouseDown = False
            End If
        End If
    End Sub

    Private Sub grdZipExe_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdZipExe.MouseClick
        If e.Button = MouseButtons.Left Then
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
    ''' Three states: with the archive option checked only the archive grid and transfer button
    ''' show; otherwise online shows the web-firm grids and offline hides the whole group.
    ''' </summary>
    Private Sub ZipExeAnsichtSetzen()
        lblOnlineDateien.Text = "Bereitgestellte Dateien (per Drag And Drop nach 'Lokale Dateien' kopieren)"
        lblOnlineDateien.BackColor = Control.DefaultBackColor
        TransferStart.BackColor = Control.DefaultBackColor
        If chkMitZipExe.Checked Then
            lblOnlineDateien.Text = "Datei wählen und dann bitte auf den Schalter rechts neben dieser Tabelle klicken"
            lblOnlineDateien.BackColor = Color.Yellow
            grpOnlineFirmen.Text = "Gefundene ZIP / RAR / EXE Dateien"
            grdZipExe.Visible = True
            TransferStart.Visible = True
            grpOnlineFirmen.Visible = True

            grdWebFirmen.Visible = False
            grdWebDateien.Visible = False
            WebFirmenDazu.Visible = False
            Me.HauptContainer.Panel1Collapsed = False
            grdZipExeSetzen()
        Else
            If Online.Checked Then
                grpOnlineFirmen.Visible = True
                TransferStart.Visible = True
                grdZipExe.Visible = False
                grdWebFirmen.Visible = True
                grdWebDateien.Visible = True
                WebFirmenDazu.Visible = True
                grpOnlineFirmen.Text = "Online Firmen"
            Else
                grpOnlineFirmen.Visible = False
                TransferStart.Visible = False
                grpOnlineFirmen.Text = "Online Firmen"
            End If
        End If
    End Sub

    Private Sub chkMitZipExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMitZipExe.Click
        ZipExeAnsichtSetzen()
    End Sub

    ''' <summary>
    ''' Keeps m_lokaleDatei and the header info in step with the selected row.
    ''' </summary>
    Private Sub grdDatanormDateien_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatanormDateien.RowEnter
        If grdDatanormDateien.SelectedRows.Count <> 0 Then
            m_lokaleDatei = UtilString.NZ(grdDatanormDateien.SelectedRows(0).Cells("Datei").Value)
            InfosAnzeigen()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected file from disk after confirmation, then rebuilds the list so its row
    ''' disappears.
    ''' </summary>
    Private Sub btnDateiAufPlatteLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateiAufPlatteLöschen.Click
        If grdDatanormDateien.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Dim DateiMitPfad As String
        DateiMitPfad = grdDatanormDateien.SelectedRows(0).Cells("Datei").Value

        If EvrovanMsgBox.Show("Möchten Sie die Datei: " & DateiMitPfad & " von Ihrem System löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Datei löschen", "Abbrechen", "Datanormdatei löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            If File.Exists(DateiMitPfad) Then
                File.Delete(DateiMitPfad)
            End If
            ListeLöschenUndNeuEinlesen()
        End If

    End Sub

    ''' <summary>
    ''' A typed path is handled like a chosen folder: the missing-path question may be asked again,
    ''' the archive option is rechecked and the list is rebuilt.
    ''' </summary>
    Private Sub Quell_DatanormPfad_TextDurchEingabeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_DatanormPfad.TextDurchEingabeGeaendert
        m_Datanorm.Vorgaben.PfadNichtgefundenFrageGestellt = False
        m_Datanorm.Vorgaben.SourceVerzeichnis = UtilString.NZ(Quell_DatanormPfad.Text)
        Offline_ExeDatenCheck()
        GrdDatanormDateienAktualisieren()
        ListeLöschenUndNeuEinlesen()
    End Sub

    ''' <summary>
    ''' Saves the option to the registry on every change, including the one Init causes when it
    ''' loads the stored value.
    ''' </summary>
    Private Sub chkImmerPrüfen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImmerPrüfen.CheckedChanged
        Dim ra_VorEinspielenPrüfen As RegistryBool
        ra_VorEinspielenPrüfen = New RegistryBool(RegistrySection.Artikel_Software)
        ra_VorEinspielenPrüfen.SaveSetting("DatanormVorEinspielenPrüfen", chkImmerPrüfen.Checked)
    End Sub

    ''' <summary>
    ''' Opens the protocol folder under the data path and shows the chosen log in Notepad; the
    ''' quotes keep paths with spaces in one argument.
    ''' </summary>
    Private Sub EvrovanButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokolle.Click
        Dim ofd As OpenFileDialog = New OpenFileDialog()

        ofd.InitialDirectory = App.ProgPfad.DatenPfad & "DNProtokolle"
        ofd.Filter = "Logdateien (Vorgang*.txt)|*.txt|All files (*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = DialogResult.OK Then
            Dim filePath As String = ofd.FileName

            If Not UtilString.IsStringLeer(filePath) Then
                Shell("notepad.exe """ & filePath & """", AppWinStyle.NormalFocus, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the global settings on close, matching the constructor that reloads them.
    ''' </summary>
    Private Sub Artikel_Datanorm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        VorgabenVerwalten.globaleVorgabenNothingSetzen()
    End Sub

    ''' <summary>
    ''' Puts 1 back when the factor is cleared, so the import always finds a number.
    ''' </summary>
    Private Sub tbxFaktorLohnminuten_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles tbxFaktorLohnminuten.TextDurchEingabeGeaendert
        If UtilDouble.NumLeer(tbxFaktorLohnminuten.Text) Then
            tbxFaktorLohnminuten.EvrovanText = 1
        End If
    End Sub

    ''' <summary>
    ''' Connection data of the selected web firm, filled by DateienAnzeigen and read by
    ''' grdDateienAnzeigen.
    ''' </summary>
    Dim m_FirmenNummer As Long
    Dim m_SHKKundenNummer As String
    Dim m_SHKBenutzerName As String
    Dim m_SHKPassWort As String
    Private Const cnstHauptContainerOffline As Integer = 50
    Private Const cnstHauptContainerOnline As Integer = 550

    ''' <summary>
    ''' Editable result behind grdWebFirmen; grdWebFirmen_Speichern writes through it.
    ''' </summary>
    Dim SqlRe_OnlineFirmen As SqlConnectResult
    Dim MerkeBreite As Integer
    Dim m_BS_DateienListe As BindingSource
End Class
