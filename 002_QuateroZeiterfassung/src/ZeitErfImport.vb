' Reads a semicolon-separated time file into the grid dgvZeiten. A setting picks one of two column
' layouts: the standard one or the DigiImport one. Loading adds an editable cost-center combo
' column, builds a checkbox tree with one node per distinct personnel number, and fills the
' CBKST/CBLA combos that setup-time bookings read. Starting the import walks the checked employees
' and sends each matching grid row to the stored procedure ZeitErf_Import, together with a time
' band that getArbeitszeitEnum picks from the weekday schedule. Failed rows are grouped per
' employee by FehlerAusgabe. LoadImportDatei must run first, because it creates the KST column,
' the tree and the combos that the import and the grid events read.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Vorgaben.VorgabeBool
Imports Quatero.Controls
Public Class ZeitErfImport

#Region "Variablen"
    ''' <summary>
    ''' Filled by LoadImportDatei and bound to dgvZeiten. LoadMA reads its PersNummer column. A new
    ''' table replaces it on every load, so rows never carry over between files.
    ''' </summary>
    Private dt As DataTable

    ''' <summary>
    ''' Cost center per category. strKst comes from KStUndLAErmitteln, the sick, vacation and Ü1–Ü4
    ''' values from KstUndLABereitstellen; each keeps its previous value when its query returns no
    ''' row.
    ''' </summary>
    Private strKst As String
    Private strKst_Normal As String
    Private strKst_Url As String
    Private strKst_Kra As String
    Private strKst_Ü1 As String
    Private strKst_Ü2 As String
    Private strKst_Ü3 As String
    Private strKst_Ü4 As String
    ''' <summary>
    ''' Wage-type numbers that pair with the cost-center fields above and are filled by the same two
    ''' lookup methods.
    ''' </summary>
    Private intLA As Integer
    Private intLA_Normal As Integer
    Private intLA_Url As Integer
    Private intLA_Kra As Integer
    Private intLA_Ü1 As Integer
    Private intLA_Ü2 As Integer
    Private intLA_Ü3 As Integer
    Private intLA_Ü4 As Integer

    ''' <summary>
    ''' Grid row under the last mouse click, taken from HitTest, so it is -1 when the click missed
    ''' the rows. KSTfürAlleDS copies from this row, and the Finally block of CellLeave repaints it.
    ''' </summary>
    Private rowindex As Integer

    ''' <summary>
    ''' Number of rows that lack Datum, Stunden, ZeitVon or ZeitBis. WichtigeAusgefüllt recomputes
    ''' it, and btnImportStart_Click uses it to word and decide the completeness prompt.
    ''' </summary>
    Private intWichtigAusgewähltCount As Integer
    ''' <summary>
    ''' Selects the DigiImport layout. It decides the columns created, which cells CellLeave
    ''' validates and which procedure parameters are sent. It is read again at import start from the
    ''' same setting.
    ''' </summary>
    Private DigiImport As Boolean
    ''' <summary>
    ''' True while LoadImportDatei rebuilds the grid, so that CellLeave events raised by clearing
    ''' and rebinding skip validation.
    ''' </summary>
    Private blnEinlesen As Boolean = False
    ''' <summary>
    ''' Kept as a field so the Finally block of LoadImportDatei can close it on every exit path,
    ''' including the early Exit Sub.
    ''' </summary>
    Private sr As IO.StreamReader
    ''' <summary>
    ''' Reset at import start. The collected message text is shown only when this flag is set after
    ''' all employees are processed.
    ''' </summary>
    Private blnFehlerImport As Boolean
    Private strFehlerImport As String
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Restores the last chosen import path from the registry. Nothing is loaded until the user
    ''' confirms.
    ''' </summary>
    Private Sub ZeitErfImport_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtImportPfad.Text = RegistryStr.GetSetting(RegistrySection.Zeiterfassung, "ZeitenImportieren_ImportDatei")
    End Sub

    Private Sub btnImportDateiAuswahl_Click(sender As Object, e As EventArgs) Handles btnImportDateiAuswahl.Click
        ' Preselects the csv pattern. On OK the path is stored for the next Load and the file is
        ' read at once; Cancel leaves path and grid unchanged.
        ofd.FileName = "*.csv"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtImportPfad.Text = ofd.FileName
            RegistryStr.SaveSetting(RegistrySection.Zeiterfassung, "ZeitenImportieren_ImportDatei", ofd.FileName)
            LoadImportDatei(txtImportPfad.Text)
        Else

        End If
    End Sub
#End Region

#Region "Import Informationen anzeigen"
    ''' <summary>
    ''' Shows a two-button prompt whose second button ("Details") returns No; only that answer
    ''' reaches the loop over the entries. LoadImportDatei calls it only when its dictionary is
    ''' non-empty.
    ''' </summary>
    Private Sub FehlerImport(ByVal dir As Dictionary(Of Integer, String))
        If EvrovanMsgBox.Show("Es gibt mindestens einen Fehler beim Importieren", EvrovanMsgBoxStyle.ButtonYesNo, "OK", "Details", "Fehler") = EvrovanMsgBoxResult.EvrovanNo Then
            For Each tmpEntry In dir
            Next tmpEntry
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the file in the chosen layout. It then paints incomplete rows, adds
    ''' the KST combo column, fills the KST cells from the wage types (standard layout only), builds
    ''' the employee tree and loads the two booking combos. Only IOException is caught here; other
    ''' exceptions leave the method after the Finally block has run.
    ''' </summary>
    Private Sub LoadImportDatei(Dateiname As String)
        ' Set before any grid change, because clearing columns and rows can raise CellLeave, which
        ' would otherwise try to validate columns that are being removed.
        blnEinlesen = True
        dt = New DataTable
        ' Removing the old columns also drops the KST combo column from the last load, so
        ' reloading does not add a second one.
        If dgvZeiten.Columns.Count > 0 Then
            dgvZeiten.Columns.Clear()
        End If
        If dgvZeiten.Rows.Count > 0 Then
            dgvZeiten.Rows.Clear()
        End If
        ' The wait cursor is reset to Nothing in the Finally block, whatever way the method ends.
        Cursor.Current = Cursors.WaitCursor
        Try
            If IO.File.Exists(Dateiname) Then


                ' The layout is fixed for this load; with the setting missing it defaults to the
                ' standard layout.
                DigiImport = GetVorgabewert("DigizeitImportAktiv", False)
                ' Read with the system's default ANSI code page, so umlauts in files saved that
                ' way come through correctly.
                sr = My.Computer.FileSystem.OpenTextFileReader(Dateiname, System.Text.Encoding.Default)
                Dim arr As String()
                Dim Datei As String

                ' Standard layout: fourteen text columns filled by position from each line. A line
                ' with fewer fields leaves the trailing columns empty. A line with more than
                ' fourteen fields makes ItemArray throw, and that exception is not an IOException.
                If Not DigiImport Then
                    dt.Columns.Add("Art")
                    dt.Columns.Add("ProjektNr")
                    dt.Columns.Add("PersNummer")
                    dt.Columns.Add("Info")
                    dt.Columns.Add("Datum")
                    dt.Columns.Add("ZeitVon")
                    dt.Columns.Add("ZeitBis")
                    dt.Columns.Add("Stunden")
                    dt.Columns.Add("Pause")
                    dt.Columns.Add("Rüstzeit")
                    dt.Columns.Add("Bem")
                    dt.Columns.Add("LA")
                    dt.Columns.Add("Erfasser")
                    dt.Columns.Add("SuchName")
                    ' No line is skipped, so every line of the file, including the first, becomes
                    ' a row.
                    While sr.Peek > -1
                        Datei = sr.ReadLine
                        ' A plain split with no quote handling: a semicolon inside a remark shifts
                        ' every later field one column to the right.
                        arr = Datei.Split(";")

                        Dim dr As DataRow = dt.NewRow
                        dr.ItemArray = arr
                        dt.Rows.Add(dr)
                    End While
                    dgvZeiten.DataSource = dt
                    dgvZeiten.Columns("Art").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("ProjektNr").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("PersNummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Info").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Datum").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("ZeitVon").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("ZeitBis").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Stunden").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Pause").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Rüstzeit").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Bem").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("LA").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("Erfasser").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.Columns("SuchName").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dgvZeiten.SetColumnsReadOnly()
                    ' Every row needs a numeric PersNummer here, because CInt converts it before
                    ' the name lookup with group 4. SuchName is always overwritten, whatever the
                    ' file contained.
                    For Each tmpRow In dgvZeiten.Rows
                        tmpRow.Cells("Suchname").Value = ZeitErfAllgemein.GetSuchname(CInt(tmpRow.Cells("PersNummer").Value), 4)
                    Next
                Else

                    ' DigiImport layout: field 0 project, 1 date, 2 personnel number, 3 minutes, 4
                    ' from, 5 to, 6 and 7 remark. The nested length checks mean a short line
                    ' leaves every later column empty instead of failing.
                    dt.Columns.Add("ProjektNr")
                    dt.Columns.Add("Datum")
                    dt.Columns.Add("PersNummer")
                    dt.Columns.Add("Stunden")
                    dt.Columns.Add("ZeitVon")
                    dt.Columns.Add("ZeitBis")
                    dt.Columns.Add("Bem")
                    Dim strProjNrForFehler As String = ""
                    Dim i As Integer = 1
                    Dim dicFehler As New Dictionary(Of Integer, String)
                    Dim blnProjNr As Boolean
                    ' When this setting is on (the default), the last three characters of field 0
                    ' are dropped: "4711001" becomes "4711". A field shorter than three characters
                    ' makes Remove throw, which ends the whole read in the Catch below.
                    blnProjNr = GetVorgabewert("VorgNrEntTerminNr", True)
                    While sr.Peek > -1

                        Datei = sr.ReadLine
                        arr = Datei.Split(";")
                        Dim dr As DataRow = dt.NewRow
                        ' One digit is added for each field present in the line, "0" when filled
                        ' and "1" when empty. A full eight-field line gives "00000000", and a line
                        ' with only the date empty gives "01000000"; CInt turns these into 0 and
                        ' 1000000.
                        Dim strFehlerListe As String = ""
                        Try
                            If arr(0) <> "" Then
                                Dim strProjektNr As String
                                If blnProjNr Then
                                    strProjektNr = arr(0).Remove(arr(0).Length - 3)
                                    dr("ProjektNr") = CStr(strProjektNr)
                                Else
                                    dr("ProjektNr") = arr(0)
                                End If
                                strFehlerListe &= "0"
                            Else
                                strFehlerListe &= "1"
                            End If
                            If arr.Count > 1 Then
                                'Datum
                                If arr(1) <> "" Then
                                    ' The date is parsed with the current culture and stored as
                                    ' "dd.MM.yyyy" text. ImportierenEinfügen later splits exactly
                                    ' that shape by position.
                                    dr("Datum") = Convert.ToDateTime(arr(1)).Date.ToString("dd.MM.yyyy")
                                    strFehlerListe &= "0"
                                Else
                                    strFehlerListe &= "1"
                                End If
                                If arr.Count > 2 Then
                                    'Personalnummer
                                    If arr(2) <> "" Then
                                        dr("PersNummer") = UtilString.NZ(arr(2), "")
                                        strFehlerListe &= "0"
                                    Else
                                        strFehlerListe &= "1"
                                    End If
                                    If arr.Count > 3 Then
                                        'Stunden
                                        If arr(3) <> "" Then
                                            ' The file holds minutes; getStunden turns "90" into
                                            ' 1.5 hours, rounded to two decimals.
                                            Dim strAZ As String = getStunden(arr(3))
                                            dr("Stunden") = strAZ
                                            strFehlerListe &= "0"
                                        Else
                                            strFehlerListe &= "1"

                                        End If
                                        If arr.Count > 4 Then
                                            'Uhrzeit von
                                            If arr(4) <> "" Then
                                                dr("ZeitVon") = arr(4).ToString()
                                                strFehlerListe &= "0"
                                            Else
                                                strFehlerListe &= "1"
                                            End If

                                            If arr.Count > 5 Then
                                                'Uhrzeit Bis
                                                If arr(5) <> "" Then
                                                    dr("ZeitBis") = arr(5).ToString()
                                                    strFehlerListe &= "0"
                                                Else
                                                    strFehlerListe &= "1"
                                                End If
                                                If arr.Count > 6 Then
                                                    'Bemerkung
                                                    Dim strBemerkung As String = ""
                                                    If arr(6) <> "" Then
                                                        strBemerkung = UtilString.NZ(arr(6), "")
                                                        strFehlerListe &= "0"
                                                    Else
                                                        strFehlerListe &= "1"
                                                    End If
                                                    If arr.Count > 7 Then
                                                        'Bemerkung
                                                        If arr(7) <> "" Then
                                                            strBemerkung &= " " & UtilString.NZ(arr(7), "")
                                                            strFehlerListe &= "0"
                                                        Else
                                                            strFehlerListe &= "1"
                                                        End If
                                                    End If
                                                    dr("Bem") = strBemerkung
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            If dicFehler.ContainsKey(CInt(strFehlerListe)) Then
                            End If

                            ' Rows are added one at a time. When a later line fails, the rows read
                            ' so far stay in dt but are never bound, because the method leaves
                            ' before the binding below.
                            dt.Rows.Add(dr)
                            i += 1
                        Catch ex As Exception
                            ' Any parse error in one line, such as an unreadable date or
                            ' non-numeric minutes, aborts the whole file. The Finally block still
                            ' closes the reader and clears blnEinlesen.
                            MessageBox.Show("Datei konnte nicht eingelesen werden!", "Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                    End While

                    ' Also closed in the Finally block; closing a StreamReader a second time has
                    ' no effect.
                    sr.Close()
                    If dicFehler.Count > 0 Then
                        FehlerImport(dicFehler)
                    End If

                    dgvZeiten.DataSource = dt
                End If
                ' Runs after binding so every cell exists. Incomplete rows come out red by the
                ' same rule that WichtigeAusgefüllt and AddRow use.
                For Each r As DataGridViewRow In dgvZeiten.Rows
                    For Each c As DataGridViewCell In r.Cells
                        CellPainting(c)
                    Next
                Next

                ' Added after the table is bound, and it is the only column here explicitly set
                ' editable. Its value is what ImportierenEinfügen sends as @strKST and what the
                ' popup actions copy or clear.
                Dim ncbKST = New DataGridViewMultiColumnComboColumn
                ncbKST.DataPropertyName = "KST"
                ncbKST.DropDownColumnsWidth = Nothing
                ncbKST.HeaderText = "Kostenstelle"
                ncbKST.Name = "KST"
                ncbKST.Resizable = DataGridViewTriState.True
                ncbKST.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

                Dim dtKst As DataTable
                dtKst = ZeitErfConnect.SqlConnector.GetData("SELECT [KostenStelle] As KST, [Bezeichnung] FROM Kostenstellen")
                ' The blank entry gives an empty cost center a matching list item, so the empty
                ' cells set by loadKSTfromLA and KstfürAlleDSNull have something to show.
                dtKst.Rows.Add("", "")
                ncbKST.DataSource = dtKst
                ncbKST.MinimumWidth = 200
                ncbKST.ValueMember = "KST"
                ncbKST.DisplayMember = "Bezeichnung"
                ncbKST.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
                ncbKST.FlatStyle = FlatStyle.Standard
                ncbKST.ReadOnly = False
                ncbKST.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvZeiten.Columns.Add(ncbKST)

                ' Only the standard layout has an LA column, so the KST cells are prefilled from
                ' wage types only there.
                If DigiImport = False Then
                    loadKSTfromLA()
                End If
                ' Must follow the filling of dt, because the tree is built from dt's PersNummer
                ' values.
                LoadMA()
                ' These two combos feed RüstzeitBuchen. SelectedIndex -1 leaves them empty until
                ' the user picks a cost center and a wage type.
                CBKST.DataSource = ZeitErfConnect.SqlConnector.GetData("SELECT KostenStelle, Bezeichnung FROM Kostenstellen")
                CBKST.DisplayMember = "Bezeichnung"
                CBKST.ValueMember = "KostenStelle"
                CBKST.SelectedIndex = -1
                CBKST.DropDownWidth = 200

                CBLA.DataSource = ZeitErfConnect.SqlConnector.GetData("SELECT Lohnartnummer, Bezeichnung FROM ZF_Lohnarten")
                CBLA.DisplayMember = "Bezeichnung"
                CBLA.ValueMember = "Lohnartnummer"
                CBLA.SelectedIndex = -1
                CBLA.DropDownWidth = 200
            Else
                EvrovanMsgBox.Show("Datei konnte nicht gefunden werden.", EvrovanMsgBoxStyle.ButtonOKOnly)
                ' A missing file leaves an empty table and grid, so no rows from an earlier file
                ' remain to be imported.
                dt.Clear()
                dgvZeiten.Columns.Clear()
                dgvZeiten.Rows.Clear()
            End If

        Catch ex As IO.IOException
            ' For read errors the message text is shown and the grid is emptied in the same way as
            ' for a missing file.
            MessageBox.Show(ex.Message, "Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dt.Clear()
            If dgvZeiten.Columns.Count > 0 Then
                dgvZeiten.Columns.Clear()
            End If
            If dgvZeiten.Rows.Count > 0 Then
                dgvZeiten.Rows.Clear()
            End If
        Finally
            Cursor.Current = Nothing
            If sr IsNot Nothing Then sr.Close()
            blnEinlesen = False
        End Try
        blnEinlesen = False
    End Sub


    ''' <summary>
    ''' For each row with a non-empty LA, the cost center linked to that wage number in ZF_Lohnarten
    ''' is looked up, one query per row. An unknown wage number yields "", which matches the blank
    ''' combo entry.
    ''' </summary>
    Private Sub loadKSTfromLA()
        For Each row As DataGridViewRow In dgvZeiten.Rows
            If Not IsDBNull(row.Cells("LA").Value) Then
                If Not UtilString.IsStringLeer(row.Cells("LA").Value) Then
                    Dim cmdLA As New SqlClient.SqlCommand
                    cmdLA.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                    cmdLA.CommandText = "SELECT FID_Kostenstelle AS KST FROM ZF_Lohnarten WHERE Lohnartnummer = @LA"
                    cmdLA.Parameters.AddWithValue("@LA", row.Cells("LA").Value)
                    Dim dtLA As DataTable = ZeitErfConnect.SqlConnector.GetData(cmdLA)
                    Dim objKST As Object = Nothing
                    If dtLA IsNot Nothing AndAlso dtLA.Rows.Count > 0 Then objKST = dtLA.Rows(0)(0)
                    Dim strKstLA As String = UtilString.NZ(objKST, "")
                    row.Cells("KST").Value = strKstLA
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a root "Alle Mitarbeiter" with one checked child per distinct personnel number,
    ''' labelled "number - name". An empty personnel cell becomes -1 and the label "-1 - leere
    ''' Zelle". The user can remove that node; if it is kept, it stays unchecked.
    ''' </summary>
    Private Sub LoadMA()
        Dim tnBase As New TreeNode
        Dim ma As New List(Of String)
        TVMA.Nodes.Clear()
        TVMA.CheckBoxes = True
        TVMA.ShowPlusMinus = False
        TVMA.ShowRootLines = False
        tnBase = TVMA.Nodes.Add("Alle Mitarbeiter")
        For Each itm In dt.Rows
            ' The default -1 stands in for empty or unreadable cells. The integer is stored as its
            ' text because the list holds strings.
            Dim x As Integer = UtilInt.NZ(itm("PersNummer"), -1)
            ma.Add(x)
        Next

        ' Duplicates are removed while first-seen order is kept: 12, 7, 12 becomes 12, 7.
        ma = RemoveDoubleItems(ma)
        For Each itm In ma
            tnBase.Nodes.Add(GetMAString(CInt(itm)))
        Next
        TVMA.ExpandAll()
        ' A programmatic check raises AfterCheck with an Unknown action, which does not cascade,
        ' so the loop below sets each child itself.
        TVMA.TopNode.Checked = True
        For Each node As TreeNode In tnBase.Nodes
            ' This text is exactly what GetMAString builds for -1, so only the empty-cell node is
            ' picked out here.
            If node.Text = "-1 - leere Zelle" Then
                node.Checked = False
                If EvrovanMsgBox.Show("Ein oder Mehrere Daten in der Mitarbeiterspalte waren leer." & vbNewLine & "Soll der Baumknoten entfernt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "entfernen", "behalten", "ZeitErfImport", "MitarbeiterFehlt", "Fehler!") = EvrovanMsgBoxResult.EvrovanYes Then
                    node.Remove()
                Else
                    node.Checked = False
                End If
            Else
                node.Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the dictionary as a seen-set with the default ordinal string comparison, so "7" and
    ''' "07" count as different entries.
    ''' </summary>
    Private Function RemoveDoubleItems(ByVal List As List(Of String)) As List(Of String)
        Dim dicList As New Dictionary(Of String, String)
        Dim newList As New List(Of String)
        For Each itm In List
            If Not dicList.ContainsKey(itm) Then
                dicList.Add(itm, String.Empty)
                newList.Add(itm)
            End If
        Next
        Return newList
    End Function

    ''' <summary>
    ''' Formats a tree label. 17 with a name found gives "17 - name"; 17 with an empty lookup gives
    ''' "17 - Nicht gefunden". btnImportStart_Click reads the number back by splitting the label at
    ''' "-".
    ''' </summary>
    Private Function GetMAString(ByVal MANR As Integer) As String
        Dim strSuchname As String
        If MANR <> -1 Then
            strSuchname = ZeitErfAllgemein.GetSuchname(MANR, 4)
        Else
            strSuchname = "leere Zelle"
        End If
        If strSuchname = "" Then
            strSuchname = "Nicht gefunden"
        End If
        Return MANR & " - " & strSuchname
    End Function

    Private Sub TVMA_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TVMA.AfterCheck
        ' Only user clicks (any Action except Unknown) cascade, so the programmatic checks in
        ' CheckAllChildNodes do not start another round.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, e.Node.Checked)
            ElseIf e.Node.Nodes.Count = 0 Then

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reaches direct children only, which covers the tree because LoadMA builds just one level
    ''' below the root.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        For Each node As TreeNode In treeNode.Nodes
            node.Checked = nodeChecked
        Next
    End Sub

#End Region

#Region "Import starten"
    ''' <summary>
    ''' Asks how to treat incomplete rows, then imports the rows of each checked employee through
    ''' ImportierenAlle or ImportierenNurKomplett. It finishes with the collected error text and a
    ''' summary message. Both layout branches follow the same flow and differ only in how the error
    ''' text is shown.
    ''' </summary>
    Private Sub btnImportStart_Click(sender As Object, e As EventArgs) Handles btnImportStart.Click
        blnFehlerImport = False
        strFehlerImport = "Der Import der folgenden Datensätze war nicht erfolgreich:"
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Read again here, so parameter choice and messages follow the setting as it is at the
            ' moment the import starts.
            DigiImport = Vorgabe.GetVorgabewert("DigizeitImportAktiv", False)
            Dim bChecked As Boolean = False
            ' Called mainly to refresh intWichtigAusgewähltCount; its return value reflects only
            ' the last grid row.
            Dim bComplete As Boolean = WichtigeAusgefüllt()

            ' With no incomplete rows no prompt appears, and this default sends everything through
            ' ImportierenAlle.
            Dim intWichtigFehlerNullCheck As MsgBoxResult = MsgBoxResult.Yes

            ' Passed to the procedure as @bitIsKostenUeberwachung.
            Dim blnKstnUeberw As Boolean = GetVorgabewert("chkZeitenInKÜ")

            Dim strPostions As String
            Dim strHeader As String
            ' Chooses singular or plural: 3 gives "3 Positionen sind", 1 gives "1 Position ist".
            If intWichtigAusgewähltCount > 1 Then
                strPostions = intWichtigAusgewähltCount & " Positionen sind"
                strHeader = intWichtigAusgewähltCount & " Positionen "
            Else
                strPostions = intWichtigAusgewähltCount & " Position ist"
                strHeader = intWichtigAusgewähltCount & " Position "
            End If
            If intWichtigAusgewähltCount > 0 Then
                ' Yes imports all rows, No only rows that AddRow accepts, Cancel stops at the
                ' first checked employee before anything is sent.
                intWichtigFehlerNullCheck = MessageBox.Show(strPostions & " nicht vollständig trotzdem alle hinzufügen?", strHeader & "unvollständig!", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            End If

            If DigiImport = False Then
                Try
                    ' The outer loop runs over the root nodes and the inner loop over their
                    ' children. The root's own check mark is never read; only the children decide
                    ' who is imported.
                    For Each node In TVMA.Nodes 'versch Ma
                        For Each tmpNode In node.nodes 'Mitarbeiter
                            If tmpNode.checked Then
                                Dim strNodeText As String = tmpNode.text
                                Dim arr = strNodeText.Split("-")
                                ' The personnel number is the text before the first "-" of the
                                ' label built by GetMAString.
                                Dim intMA As Integer = CInt(arr(0).ToString)
                                If intWichtigFehlerNullCheck = MsgBoxResult.Yes Then
                                    ImportierenAlle(intMA, blnKstnUeberw)
                                ElseIf intWichtigFehlerNullCheck = MsgBoxResult.No Then
                                    ImportierenNurKomplett(intMA, blnKstnUeberw)
                                ElseIf intWichtigFehlerNullCheck = MsgBoxResult.Cancel Then
                                    MessageBox.Show("Vorgang wurde abgebrochen", "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Exit Sub still runs the outer Finally, which resets the
                                    ' cursor.
                                    Exit Sub
                                End If
                                bChecked = True
                            End If
                        Next
                    Next
                    If blnFehlerImport Then
                        EvrovanMultiLineMsgBox.Show(strFehlerImport, EvrovanMsgBoxStyle.ButtonOKOnly, Nothing, Nothing, "ZeitErfImport", "FehlerImport", "Fehler bim Import")
                    End If
                    ' bChecked records whether at least one employee node was checked, which
                    ' decides between the success and "no employee" messages.
                    If bChecked = True Then
                        EvrovanMsgBox.Show("Importvorgang abgeschlossen.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Else
                        EvrovanMsgBox.Show("Importvorgang fehlgeschlagen, kein Mitarbeiter ausgewählt!", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Catch ex As Exception
                    EvrovanMsgBox.Show("Importvorgang fehlgeschlagen!", EvrovanMsgBoxStyle.ButtonOKOnly)
                End Try
            Else
                ' Same loop as the standard branch. The only difference is the plain message box
                ' used for the collected error text.
                Try
                    For Each node In TVMA.Nodes
                        For Each tmpNode In node.nodes
                            If tmpNode.checked Then
                                Dim strNodeText As String = tmpNode.text
                                Dim arr = strNodeText.Split("-")
                                Dim intMA As Integer = CInt(arr(0))
                                If intWichtigFehlerNullCheck = MsgBoxResult.Yes Then
                                    ImportierenAlle(intMA, blnKstnUeberw)
                                ElseIf intWichtigFehlerNullCheck = MsgBoxResult.No Then
                                    ImportierenNurKomplett(intMA, blnKstnUeberw)
                                ElseIf intWichtigFehlerNullCheck = MsgBoxResult.Cancel Then
                                    MessageBox.Show("Vorgang wurde abgebrochen", "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                bChecked = True
                            End If
                        Next
                    Next
                    If blnFehlerImport Then
                        EvrovanMsgBox.Show(strFehlerImport, EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                    If bChecked = True Then
                        EvrovanMsgBox.Show("Importvorgang abgeschlossen.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Else
                        EvrovanMsgBox.Show("Importvorgang fehlgeschlagen, kein Mitarbeiter ausgewählt!", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Catch ex As Exception
                    EvrovanMsgBox.Show("Importvorgang fehlgeschlagen!", EvrovanMsgBoxStyle.ButtonOKOnly)
                End Try
            End If
        Catch ex As Exception

        Finally
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' ImportierenEinfügen casts the first cell returned by ZeitErf_Import to this type.
    ''' FehlerAusgabe sorts failures into one section per non-OK value, 1 to 5.
    ''' </summary>
    Public Enum ImportResult
        OK = 0
        ProjektArtFalsch = 1
        KostenStelleFalsch = 2
        LohnNichtVorhanden = 3
        StundenNichtVorhanden = 4
        Other = 5
    End Enum

    ''' <summary>
    ''' Tries every grid row for one employee. Each non-OK result is kept together with its row, and
    ''' a single error dialog is shown for the employee at the end.
    ''' </summary>
    Private Sub ImportierenAlle(ByVal MaNr As Integer, KstnUeberw As Boolean)
        Dim Rüstzeit As Double = 0
        Dim objFehlerListe As New List(Of KeyValuePair(Of ImportResult, DataGridViewRow))

        ' ImportierenEinfügen treats this start value as "no previous date".
        Dim RüstzeitDateAlt As Date = ZeitErfAllgemein.DateNotOk()

        For Each row As DataGridViewRow In dgvZeiten.Rows
            Dim importErg As ImportResult = ImportResult.OK
            importErg = ImportierenEinfügen(MaNr, Rüstzeit, RüstzeitDateAlt, row, KstnUeberw)
            If importErg <> ImportResult.OK Then
                objFehlerListe.Add(New KeyValuePair(Of ImportResult, DataGridViewRow)(importErg, row))
            End If
            If Rüstzeit > 0 Then
                RüstzeitBuchen(MaNr, 4, RüstzeitDateAlt, Rüstzeit, "Zeitenimport, Rüstzeit")
            End If
        Next
        FehlerAusgabe(objFehlerListe)
    End Sub
    ''' <summary>
    ''' Same as ImportierenAlle, but rows missing Datum, Stunden, ZeitVon or ZeitBis are skipped
    ''' before any procedure call.
    ''' </summary>
    Private Sub ImportierenNurKomplett(ByVal MaNr As Integer, KstnUeberw As Boolean)
        Dim Rüstzeit As Double = 0
        Dim objFehlerListe As New List(Of KeyValuePair(Of ImportResult, DataGridViewRow))
        Dim RüstzeitDateAlt As Date = ZeitErfAllgemein.DateNotOk()


        For Each row As DataGridViewRow In dgvZeiten.Rows
            If AddRow(row) Then
                Dim importErg As ImportResult = ImportResult.OK
                importErg = ImportierenEinfügen(MaNr, Rüstzeit, RüstzeitDateAlt, row, KstnUeberw)
                If importErg <> ImportResult.OK Then
                    objFehlerListe.Add(New KeyValuePair(Of ImportResult, DataGridViewRow)(importErg, row))
                End If
                If Rüstzeit > 0 Then
                    RüstzeitBuchen(MaNr, 4, RüstzeitDateAlt, Rüstzeit, "Zeitenimport, Rüstzeit")
                End If
            End If
        Next
        FehlerAusgabe(objFehlerListe)
    End Sub

    ''' <summary>
    ''' Groups failed rows into five text blocks by result code. Each row is described by project,
    ''' personnel number, date and times. Blocks are separated by a blank line and shown in fixed
    ''' order 1 to 5 under their headings. Nothing is shown when every block is empty.
    ''' </summary>
    Private Sub FehlerAusgabe(ByVal objFehlerListe As List(Of KeyValuePair(Of ImportResult, DataGridViewRow)))
        Dim strFehler1 As String = ""
        Dim strFehler2 As String = ""
        Dim strFehler3 As String = ""
        Dim strFehler4 As String = ""
        Dim strFehler5 As String = ""
        For Each itm As KeyValuePair(Of ImportResult, DataGridViewRow) In objFehlerListe
            Dim strBeschreibung As String = "Undef."
            Dim row As DataGridViewRow
            row = itm.Value
            If row IsNot Nothing Then
                ' Example line: "ProjektNr:4711, AdrNr:17, Datum:…, Von:08:00, Bis:12:00".
                ' "Undef." remains only when the entry carries no row.
                strBeschreibung = "ProjektNr:" & row.Cells("ProjektNr").Value & ", AdrNr:" & row.Cells("PersNummer").Value & ", Datum:" & row.Cells("Datum").Value & ", Von:" & row.Cells("ZeitVon").Value & ", Bis:" & row.Cells("ZeitBis").Value
            End If
            Select Case itm.Key
                Case ImportResult.ProjektArtFalsch
                    If strFehler1 <> "" Then
                        strFehler1 &= vbNewLine
                    End If
                    strFehler1 &= strBeschreibung
                Case ImportResult.KostenStelleFalsch
                    If strFehler2 <> "" Then
                        strFehler2 &= vbNewLine
                    End If
                    strFehler2 &= strBeschreibung
                Case ImportResult.LohnNichtVorhanden
                    If strFehler3 <> "" Then
                        strFehler3 &= vbNewLine
                    End If
                    strFehler3 &= strBeschreibung
                Case ImportResult.StundenNichtVorhanden
                    If strFehler4 <> "" Then
                        strFehler4 &= vbNewLine
                    End If
                    strFehler4 &= strBeschreibung
                Case ImportResult.Other
                    If strFehler5 <> "" Then
                        strFehler5 &= vbNewLine
                    End If
                    strFehler5 &= strBeschreibung
            End Select
        Next

        If strFehler1 = "" And _
            strFehler2 = "" And _
            strFehler3 = "" And _
            strFehler4 = "" And _
            strFehler5 = "" Then
            Exit Sub
        End If
        Dim strErgebnis As String = ""
        If strFehler1 <> "" Then
            If strErgebnis <> "" Then
                strErgebnis &= vbNewLine & vbNewLine
            End If
            strErgebnis &= "Fehler 1:Es wurde ein Falsche oder keine Projektart angegeben:" & vbNewLine
            strErgebnis &= strFehler1
        End If
        If strFehler2 <> "" Then
            If strErgebnis <> "" Then
                strErgebnis &= vbNewLine & vbNewLine
            End If
            strErgebnis &= "Fehler 2:Es wurde ein Falsche oder keine Kostenstelle angegeben:" & vbNewLine
            strErgebnis &= strFehler2
        End If
        If strFehler3 <> "" Then
            If strErgebnis <> "" Then
                strErgebnis &= vbNewLine & vbNewLine
            End If
            strErgebnis &= "Fehler 3:Es wurde kein Lohn angegeben:" & vbNewLine
            strErgebnis &= strFehler3
        End If
        If strFehler4 <> "" Then
            If strErgebnis <> "" Then
                strErgebnis &= vbNewLine & vbNewLine
            End If
            strErgebnis &= "Fehler 4:Es wurden keine Stunden angegeben:" & vbNewLine
            strErgebnis &= strFehler4
        End If
        If strFehler5 <> "" Then
            If strErgebnis <> "" Then
                strErgebnis &= vbNewLine & vbNewLine
            End If
            strErgebnis &= "Fehler 5:Es ist ein undefiniertes Problem aufgetreten:" & vbNewLine
            strErgebnis &= strFehler5
        End If

        ' One dialog per employee with failures, because the import calls this once for each
        ' checked employee.
        FehlerAnzeige.Show("Fehler Kostenüberwachung", "Folgende Sätze konnten nicht in die Kostenüberwachung gebucht werden.", strErgebnis)
    End Sub

    ''' <summary>
    ''' Sends one grid row to ZeitErf_Import, but only when its PersNummer equals MaNr. Rows of
    ''' other employees skip the call and reach the final Return. Which parameters are sent depends
    ''' on the layout. The first cell returned becomes the result, and any exception becomes Other.
    ''' </summary>
    Private Function ImportierenEinfügen(ByVal MaNr As Integer, ByVal Rüstzeit As Double, ByVal RüstzeitDateAlt As Date, ByVal row As DataGridViewRow, KstnUeberw As Boolean) As ImportResult
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim Rüstzeitneu As Double
            ' Assigning Nothing to a Double gives 0, so rows in the DigiImport layout add no setup
            ' time.
            Rüstzeitneu = Nothing

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "ZeitErf_Import"
            ' A loose comparison under late binding: the cell text "17" equals 17.
            If row.Cells("PersNummer").Value = MaNr Then


                If DigiImport Then
                    Dim intMulti As Integer = 0
                    ' The DigiImport layout sends only @DigiZeit, hours and KST here. The standard
                    ' layout also sends type, break, wage type, recorder and setup time. Both
                    ' share the parameters added after this block.
                    cmd.Parameters.AddWithValue("@DigiZeit", UtilBool.NZ(DigiImport))
                    cmd.Parameters.AddWithValue("@dblStunden", UtilDouble.NZ(row.Cells("Stunden").Value))
                    cmd.Parameters.AddWithValue("@strKST", UtilString.NZ(row.Cells("KST").Value, ""))

                Else

                    cmd.Parameters.AddWithValue("@strArt", UtilString.NZ(row.Cells("Art").Value))
                    cmd.Parameters.AddWithValue("@dblPause", UtilDouble.NZ(row.Cells("Pause").Value))
                    cmd.Parameters.AddWithValue("@strLohnart", UtilString.NZ(row.Cells("LA").Value))
                    cmd.Parameters.AddWithValue("@strErfasser", UtilString.NZ(row.Cells("Erfasser").Value))
                    cmd.Parameters.AddWithValue("@dblStunden", UtilDouble.NZ(row.Cells("Stunden").Value))
                    cmd.Parameters.AddWithValue("@strKST", UtilString.NZ(row.Cells("KST").Value))
                    cmd.Parameters.AddWithValue("@dblAktRüstzeit", UtilDouble.NZ((row.Cells("Rüstzeit").Value)))
                    ' An empty Rüstzeit cell cannot convert to Double, so such a row ends in the
                    ' Catch and returns Other.
                    Rüstzeitneu = row.Cells("Rüstzeit").Value
                End If
                cmd.Parameters.AddWithValue("@strProjektNr", UtilString.NZ(row.Cells("ProjektNr").Value))
                cmd.Parameters.AddWithValue("@AdrNr", UtilInt.NZ(row.Cells("PersNummer").Value))
                ' Group 4 is the same fixed value used by GetSuchname and the setup-time booking.
                cmd.Parameters.AddWithValue("@AdrGr", UtilInt.NZ(4))
                Dim strDatum As String = CStr(row.Cells("Datum").Value)
                ' Removing the dots lets "dd.MM.yyyy" (DigiImport) and the eight-digit form that
                ' CellLeave accepts in the standard layout both become ddMMyyyy. Characters 0–1
                ' are the day, 2–3 the month and 4–7 the year; they are reassembled as yyyy-MM-dd
                ' for Parse. Text shorter than eight digits makes Substring throw.
                strDatum = strDatum.Replace(".", "")
                Dim strTag As String = strDatum.Substring(0, 2)
                Dim strMonat As String = strDatum.Substring(2, 2)
                Dim strYear As String = strDatum.Substring(4, 4)
                Dim dtmDatum As DateTime = UtilDate.NZ(DateTime.Parse(strYear & "-" & strMonat & "-" & strTag))
                ' Both times get the same fixed date part, so @Von and @Bis differ only in their
                ' time of day.
                Dim dtmVon As DateTime = UtilDate.NZ(DateTime.Parse("1899-12-30 " & row.Cells("ZeitVon").Value))
                Dim dtmBis As DateTime = UtilDate.NZ(DateTime.Parse("1899-12-30 " & row.Cells("ZeitBis").Value))

                cmd.Parameters.AddWithValue("@Datum", dtmDatum)
                cmd.Parameters.AddWithValue("@Von", dtmVon)
                cmd.Parameters.AddWithValue("@Bis", dtmBis)


                cmd.Parameters.AddWithValue("@strBemerkung", UtilString.NZ(row.Cells("Bem").Value))
                If RüstzeitDateAlt = dtmDatum Then
                    Rüstzeit += Rüstzeitneu
                Else
                End If
                RüstzeitDateAlt = dtmDatum

                ' @strArbeitszeit receives the band name ("Normal", "Ü1" to "Ü4") that
                ' setArbeitszeit derives from the same schedule lookup that runs again on the next
                ' line.
                cmd.Parameters.AddWithValue("@strArbeitszeit", UtilString.NZ(setArbeitszeit(CStr(dtmVon), CStr(dtmBis), CStr(UtilDate.NZ(dtmDatum)))))
                Dim Arbeitszeit_s As Arbeitszeiten = getArbeitszeitEnum(CStr(UtilDate.NZ(dtmVon)), CStr(UtilDate.NZ(dtmBis)), CStr(dtmDatum))
                Dim LA_NR As String = ""
                Select Case Arbeitszeit_s
                    Case Arbeitszeiten.Ü1
                        cmd.Parameters.AddWithValue("@strMulti", UtilDouble.NZ("Ü1"))
                    Case Arbeitszeiten.Ü2
                        cmd.Parameters.AddWithValue("@strMulti", UtilDouble.NZ("Ü2"))
                    Case Arbeitszeiten.Ü3
                        cmd.Parameters.AddWithValue("@strMulti", UtilDouble.NZ("Ü3"))
                    Case Arbeitszeiten.Ü4
                        cmd.Parameters.AddWithValue("@strMulti", UtilDouble.NZ("Ü4"))
                    Case Else
                        cmd.Parameters.AddWithValue("@strMulti", UtilDouble.NZ("Normal"))
                End Select
                cmd.Parameters.AddWithValue("@bitIsKostenUeberwachung", UtilBool.NZ(KstnUeberw))

                Dim objResult As ImportResult = ImportResult.OK
                Dim dtGet As DataTable
                ' With no row or no column returned, the result stays OK.
                dtGet = ZeitErfConnect.SqlConnector.GetData(cmd)
                If dtGet IsNot Nothing AndAlso dtGet.Rows.Count > 0 AndAlso dtGet.Columns.Count > 0 Then
                    objResult = CType(UtilInt.Convert(dtGet(0)(0), 5), ImportResult)
                End If

                Dim dtNow As DateTime = UtilDate.NZ(dtmDatum, ZeitErfAllgemein.DateNotOk)
                If dtNow = RüstzeitDateAlt Then
                    Rüstzeit += Rüstzeitneu
                Else
                    If RüstzeitDateAlt <> ZeitErfAllgemein.DateNotOk AndAlso Rüstzeit > 0 Then
                        RüstzeitBuchen(MaNr, 4, RüstzeitDateAlt, Rüstzeit, "Zeitenimport, Rüstzeit")
                    End If
                    Rüstzeit = Rüstzeitneu
                    RüstzeitDateAlt = dtmDatum
                End If
                Return objResult
            End If
        Catch ex As Exception
            ' Any failure in building or running the call is reported as Other and lands in block
            ' 5 of FehlerAusgabe.
            Return ImportResult.Other
        Finally
            Cursor.Current = Nothing
        End Try
        Return ImportResult.Other


    End Function
#End Region

#Region "Zeit Buchung"
    ''' <summary>
    ''' Books setup hours for one employee and date through ZeitErf_Rüstzeit. Cost center and wage
    ''' type come from the CBKST/CBLA selections. With no wage type selected, CInt(Nothing) sends 0.
    ''' Any exception is caught and ignored, so the caller gets no sign of a failed booking.
    ''' </summary>
    Private Sub RüstzeitBuchen(ByVal AdrNr As Integer, ByVal AdrGr As Integer, ByVal RüstDatum As Date, ByVal stunden As Double, ByVal Bemerkung As String)
        Dim EvrovanImport As New ZeitErfImportKlasse
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim KST As String = CBKST.SelectedValue
            Dim LA As Integer = CInt(CBLA.SelectedValue)

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "ZeitErf_Rüstzeit"
            cmd.Parameters.AddWithValue("@AdrNr", UtilInt.NZ(AdrNr))
            cmd.Parameters.AddWithValue("@AdrGr", UtilInt.NZ(AdrGr))
            cmd.Parameters.AddWithValue("@RuestDatum", UtilDate.NZ(RüstDatum))
            cmd.Parameters.AddWithValue("@Stunden", UtilDouble.NZ(stunden))
            cmd.Parameters.AddWithValue("@Bermerkung", UtilString.NZ(Bemerkung))
            cmd.Parameters.AddWithValue("@KST", UtilString.NZ(KST))
            cmd.Parameters.AddWithValue("@LA", UtilInt.NZ(LA))


            ZeitErfConnect.SqlConnector.GetData(cmd)
        Catch ex As Exception
        Finally
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the normal cost center and wage type from the working-time model assigned to the
    ''' given personnel number and group. Only the first row counts; with no row the results stay ""
    ''' and 0.
    ''' </summary>
    Private Sub KStUndLAErmitteln(ByVal AdrNr As Integer, ByVal AdrGr As Integer)
        strKst = ""
        intLA = 0
        Dim sqlString = "SELECT [ZeitErf_Arbeitszeiten].[KST_Normal] AS [KST], " & _
                        "[ZeitErf_Arbeitszeiten].[LA_Normal] AS [LA]" & _
                        "FROM [ZF_Personal_SollArbeitszeiten] LEFT JOIN ([ZeitErf_Arbeitszeiten] " & _
                        "RIGHT JOIN [ZF_Modelle_SollMonatsArbeitszeiten] ON [ZeitErf_Arbeitszeiten]" & _
                        ".[FID_Modell] = [ZF_Modelle_SollMonatsArbeitszeiten].[ModellID]) ON [ZF_P" & _
                        "ersonal_SollArbeitszeiten].[ModellID] = [ZF_Modelle_SollMonatsArbeitszeite" & _
                        "n].[ModellID] " & _
                        "WHERE ([ZF_Personal_SollArbeitszeiten].[AdrGruppe] = @AdrGr) " & _
                        "AND ([ZF_Personal_SollArbeitszeiten].[AdrNummer] = @AdrNr)"
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        cmd.CommandText = sqlString
        cmd.Parameters.AddWithValue("@AdrGr", AdrGr)
        cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
        Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            strKst = UtilString.NZ(dt.Rows(0)("KST"))
            intLA = UtilInt.NZ(dt.Rows(0)("LA"))
        End If
    End Sub

    ''' <summary>
    ''' Runs five lookups, for sick leave, vacation and overtime Ü1 to Ü4. Each selects the wage
    ''' type and cost center whose cost category has exactly that name and takes only the first row.
    ''' The overtime names contain two spaces before the parenthesis, and the match needs that exact
    ''' text.
    ''' </summary>
    Private Sub KstUndLABereitstellen()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        Dim sqlString As String

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Krank], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Krank] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Krankheit'"
        cmd.CommandText = sqlString
        Dim dt As New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Kra = dt.Rows(0)("KST_Krank")
            intLA_Kra = dt.Rows(0)("LA_Krank")
        End If

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Urlaub], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Urlaub] FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Urlaub'"
        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Url = dt.Rows(0)("KST_Urlaub")
            intLA_Url = dt.Rows(0)("LA_Urlaub")
        End If

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü1], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Ü1], [ZF_Lohnarten].[Zuschlag] " & _
                    "FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Überstunden  (Ü1)'"
        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Ü1 = dt.Rows(0)("KST_Ü1")
            intLA_Ü1 = dt.Rows(0)("LA_Ü1")
        End If

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü2], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Ü2], [ZF_Lohnarten].[Zuschlag] " & _
                    "FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Überstunden  (Ü2)'"
        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Ü2 = dt.Rows(0)("KST_Ü2")
            intLA_Ü2 = dt.Rows(0)("LA_Ü2")
        End If

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü3], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Ü3], [ZF_Lohnarten].[Zuschlag] " & _
                    "FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Überstunden  (Ü3)'"
        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Ü3 = dt.Rows(0)("KST_Ü3")
            intLA_Ü3 = dt.Rows(0)("LA_Ü3")
        End If

        sqlString = "SELECT [ZF_Lohnarten].[Lohnartnummer] AS [LA_Ü4], " & _
                    "[Kostenstellen].[KostenStelle] AS [KST_Ü4], [ZF_Lohnarten].[Zuschlag] " & _
                    "FROM ([ZF_Lohnarten] LEFT JOIN [Kostenstellen] ON " & _
                    "[ZF_Lohnarten].[FID_Kostenstelle] = [Kostenstellen].[KostenStelle]) " & _
                    "LEFT JOIN [Kostenarten] ON [Kostenstellen].[Kostenart] = [Kostenarten].[KostArtID] " & _
                    "WHERE [Kostenarten].[Bezeichnung] = 'Überstunden  (Ü4)'"
        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            strKst_Ü4 = dt.Rows(0)("KST_Ü4")
            intLA_Ü4 = dt.Rows(0)("LA_Ü4")
        End If

    End Sub
#End Region

#Region "dgvZeiten Events"
    Private Sub dgvZeiten_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvZeiten.MouseClick
        ' The row is recorded on every click, not only right clicks, so KSTfürAlleDS and the
        ' repaint in CellLeave use the last clicked row.
        rowindex = dgvZeiten.HitTest(e.X, e.Y).RowIndex
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If rowindex >= 0 Then
                CreatePopUp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The popup offers two bulk actions on the KST column: copy the clicked row's value to all
    ''' rows, or clear it in all rows.
    ''' </summary>
    Private Sub CreatePopUp()
        Dim dgvZeiten_PopUp As PopUp
        dgvZeiten_PopUp = New PopUp(Me)
        dgvZeiten_PopUp.AddItem("KST für alle Datensätze", AddressOf KSTfürAlleDS)
        dgvZeiten_PopUp.AddItem("Kst für alle Datensätze zurücksetzen", AddressOf KstfürAlleDSNull)
        dgvZeiten_PopUp.Show()
    End Sub
    Private Sub KstfürAlleDSNull()
        For Each itm In dgvZeiten.Rows
            ' Clearing to Nothing leaves each KST cell empty, so the procedure receives an empty
            ' cost center for those rows.
            itm.Cells("KST").Value = Nothing
        Next
    End Sub
    Private Sub KSTfürAlleDS()
        ' If the clicked row has cost center "100", every row gets "100", including rows of
        ' employees who will not be imported.
        Dim kst As String = dgvZeiten.Rows(rowindex).Cells("KST").Value

        For Each itm In dgvZeiten.Rows
            itm.Cells("KST").Value = kst
        Next
    End Sub

    ''' <summary>
    ''' Reloading discards all edits in the grid, because LoadImportDatei rebuilds table and columns
    ''' from the file.
    ''' </summary>
    Private Sub btnDateiEinlesen_Click(sender As Object, e As EventArgs) Handles btnDateiEinlesen.Click
        LoadImportDatei(txtImportPfad.Text)
    End Sub

    Private Sub txtImportPfad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtImportPfad.KeyDown
        If e.KeyData = Keys.Enter Then
            LoadImportDatei(txtImportPfad.Text)
        End If
    End Sub
#End Region

#Region "Konverter Funktionen"

    ''' <summary>
    ''' Turns a minute count into hours rounded to two places and formatted with the current
    ''' culture: "45" gives 0.75, "50" gives 0.83. Non-numeric text makes CDbl throw.
    ''' </summary>
    Private Function getStunden(ByVal minuten As String) As String
        Dim strStunden As String
        Dim elm As Double = CDbl(minuten) / 60
        Dim strReturn As String = CStr(Math.Round(elm, 2))

        strStunden = strReturn
        Return strStunden
    End Function

    ''' <summary>
    ''' Turns "hh:mm" into decimal hours: "01:30" gives 1·60 + 30 = 90 minutes, and 90 / 60 = 1.5.
    ''' The result is returned as text.
    ''' </summary>
    Private Function getMinuten(ByVal stunden As String) As String
        Dim arr = stunden.Split(":")
        Dim str As String
        str = CDbl((arr(0) * 60) + arr(1))
        Dim intD = CInt(str) / 60

        Return intD


    End Function
    ''' <summary>
    ''' Maps the schedule band of a time span to its name. Soll and any unmatched value both give
    ''' "Normal".
    ''' </summary>
    Private Function setArbeitszeit(ByVal startZeit As String, ByVal endZeit As String, ByVal datum As String) As String
        Dim Arbeitszeit As String = ""
        Dim LAart As String
        Dim Arbeitszeit_s As Arbeitszeiten = getArbeitszeitEnum(startZeit, endZeit, datum)
        Select Case Arbeitszeit_s
            Case Arbeitszeiten.Soll
                LAart = "Normal"
            Case Arbeitszeiten.Ü1
                LAart = "Ü1"

            Case Arbeitszeiten.Ü2
                LAart = "Ü2"

            Case Arbeitszeiten.Ü3
                LAart = "Ü3"

            Case Arbeitszeiten.Ü4
                LAart = "Ü4"
            Case Else
                LAart = "Normal"
        End Select
        Return LAart
    End Function

    ''' <summary>
    ''' Builds the column name LA_&lt;band&gt;, e.g. LA_Ü2, and returns that wage number from the
    ''' first row of ZeitErf_Arbeitszeiten, which is read without a filter. With no rows it returns
    ''' "".
    ''' </summary>
    Private Function setLAvonAZ(ByVal startZeit As String, ByVal endZeit As String, ByVal datum As String) As String
        Dim LA As String = ""
        Dim Arbeitszeit_s As Integer = getArbeitszeitEnum(startZeit, endZeit, datum)
        Dim cmd As New SqlClient.SqlCommand
        Dim sqlString As String
        Dim dt As New DataTable
        Dim strLAArt As String
        Select Case Arbeitszeit_s
            Case Arbeitszeiten.Soll
                strLAArt = "Normal"
            Case Arbeitszeiten.Ü1
                strLAArt = "Ü1"
            Case Arbeitszeiten.Ü2
                strLAArt = "Ü2"
            Case Arbeitszeiten.Ü3
                strLAArt = "Ü3"
            Case Arbeitszeiten.Ü4
                strLAArt = "Ü4"
            Case Else
                strLAArt = "Normal"
        End Select
        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        sqlString = "SELECT [LA_" & strLAArt & "] AS [LA] FROM [ZeitErf_Arbeitszeiten]"
        cmd.CommandText = sqlString
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)
        If dt.Rows.Count > 0 Then
            LA = UtilString.NZ(dt.Rows(0)("LA"))
        End If
        Return LA
    End Function

    ''' <summary>
    ''' Picks the band of a time span from the weekday's schedule. The bands are tried in the order
    ''' Ü4, Ü3, Ü2, Ü1, Soll, and the first band whose begin and end enclose both times wins. Soll
    ''' is also the fallback. Example with Ü4 20:00–00:00 and Soll 07:00–16:00: 21:00–23:00 gives
    ''' Ü4, 08:00–12:00 gives Soll if no overtime band encloses it, and 15:00–18:00, which no band
    ''' encloses, falls back to Soll.
    ''' </summary>
    Private Function getArbeitszeitEnum(ByVal startZeit As String, ByVal endZeit As String, ByVal datum As String) As Arbeitszeiten
        Dim startZeitStr As String = startZeit
        Dim endZeitStr As String = endZeit
        Dim datumStr As String = datum
        ' Both strings are parsed with the current culture; only their time of day and the weekday
        ' of the start are used afterwards.
        Dim startZeitDate As DateTime = DateTime.Parse(datum & " " & startZeit)
        Dim endZeitDate As DateTime = DateTime.Parse(datum & " " & endZeit)

        Dim soll_stZ As DateTime, soll_enZ As DateTime
        Dim ü1_stZ As DateTime, ü1_enZ As DateTime
        Dim ü2_stZ As DateTime, ü2_enZ As DateTime
        Dim ü3_stZ As DateTime, ü3_enZ As DateTime
        Dim ü4_stZ As DateTime, ü4_enZ As DateTime

        Dim datumWochenType As DayOfWeek = startZeitDate.DayOfWeek
        Dim wochenTage As String = ""
        Dim cmd As New SqlClient.SqlCommand
        Dim sqlString As String
        Dim dt As New DataTable
        Dim boSoll_stZ As Boolean = False, boSoll_enZ As Boolean = False
        Dim boÜ1_stZ As Boolean = False, boÜ1_enZ As Boolean = False
        Dim boÜ2_stZ As Boolean = False, boÜ2_enZ As Boolean = False
        Dim boÜ3_stZ As Boolean = False, boÜ3_enZ As Boolean = False
        Dim boÜ4_stZ As Boolean = False, boÜ4_enZ As Boolean = False

        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        Select Case datumWochenType
            Case DayOfWeek.Sunday
                wochenTage = "So"
            Case DayOfWeek.Monday
                wochenTage = "Mo"
            Case DayOfWeek.Tuesday
                wochenTage = "Di"
            Case DayOfWeek.Wednesday
                wochenTage = "Mi"
            Case DayOfWeek.Thursday
                wochenTage = "Do"
            Case DayOfWeek.Friday
                wochenTage = "Fr"
            Case DayOfWeek.Saturday
                wochenTage = "Sa"
        End Select

        ' The weekday abbreviation selects the column names, e.g. Monday reads Mo_Beginn, Mo_Ende,
        ' Ü1_Mo_Beginn and so on. Only the first row of the table is read.
        sqlString = "SELECT [" & wochenTage & "_Beginn] As [SollStart], " & _
                    "[" & wochenTage & "_Ende] AS [SollEnde], " & _
                    "[Ü1_" & wochenTage & "_Beginn] As [Ü1Start], " & _
                    "[Ü1_" & wochenTage & "_Ende] AS [Ü1Ende], " & _
                    "[Ü2_" & wochenTage & "_Beginn] As [Ü2Start] ," & _
                    "[Ü2_" & wochenTage & "_Ende] AS [Ü2Ende], " & _
                    "[Ü3_" & wochenTage & "_Beginn] As [Ü3Start] ," & _
                    "[Ü3_" & wochenTage & "_Ende] AS [Ü3Ende], " & _
                    "[Ü4_" & wochenTage & "_Beginn] As [Ü4Start] ," & _
                    "[Ü4_" & wochenTage & "_Ende] AS [Ü4Ende] " & _
                    "FROM [ZeitErf_Arbeitszeiten]"

        cmd.CommandText = sqlString
        dt = New DataTable
        dt = ZeitErfConnect.SqlConnector.GetData(cmd)

        If dt.Rows.Count > 0 Then
            If IsDBNull(dt.Rows(0)("SollStart")) Then boSoll_stZ = True
            If IsDBNull(dt.Rows(0)("SollEnde")) Then boSoll_enZ = True
            soll_stZ = UtilDate.NZ(dt.Rows(0)("SollStart"))
            soll_enZ = UtilDate.NZ(dt.Rows(0)("SollEnde"))

            If IsDBNull(dt.Rows(0)("Ü1Start")) Then boÜ1_stZ = True
            If IsDBNull(dt.Rows(0)("Ü1Ende")) Then boÜ1_enZ = True
            ü1_stZ = UtilDate.NZ(dt.Rows(0)("Ü1Start"))
            ü1_enZ = UtilDate.NZ(dt.Rows(0)("Ü1Ende"))

            If IsDBNull(dt.Rows(0)("Ü2Start")) Then boÜ2_stZ = True
            If IsDBNull(dt.Rows(0)("Ü2Ende")) Then boÜ2_enZ = True
            ü2_stZ = UtilDate.NZ(dt.Rows(0)("Ü2Start"))
            ü2_enZ = UtilDate.NZ(dt.Rows(0)("Ü2Ende"))

            If IsDBNull(dt.Rows(0)("Ü3Start")) Then boÜ3_stZ = True
            If IsDBNull(dt.Rows(0)("Ü3Ende")) Then boÜ3_enZ = True
            ü3_stZ = UtilDate.NZ(dt.Rows(0)("Ü3Start"))
            ü3_enZ = UtilDate.NZ(dt.Rows(0)("Ü3Ende"))

            If IsDBNull(dt.Rows(0)("Ü4Start")) Then boÜ4_stZ = True
            If IsDBNull(dt.Rows(0)("Ü4Ende")) Then boÜ4_enZ = True
            ü4_stZ = UtilDate.NZ(dt.Rows(0)("Ü4Start"))
            ü4_enZ = UtilDate.NZ(dt.Rows(0)("Ü4Ende"))
        End If

        ' A band is skipped only when both its begin and its end are NULL; with one of them set it
        ' is still checked.
        If boÜ4_enZ = False Or boÜ4_stZ = False Then
            ' An end of exactly midnight stands for the end of the day, so it becomes 23:59 and
            ' spans that reach late evening still fit inside.
            If ü4_enZ.TimeOfDay.ToString = "00:00:00" Then
                ü4_enZ = DateTime.Parse("23:59")
            End If
            If startZeitDate.TimeOfDay >= ü4_stZ.TimeOfDay And endZeitDate.TimeOfDay <= ü4_enZ.TimeOfDay Then
                Return Arbeitszeiten.Ü4
            End If
        End If
        If boÜ3_enZ = False Or boÜ3_stZ = False Then
            If ü3_enZ.TimeOfDay.ToString = "00:00:00" Then
                ü3_enZ = DateTime.Parse("23:59")
            End If
            If startZeitDate.TimeOfDay >= ü3_stZ.TimeOfDay And endZeitDate.TimeOfDay <= ü3_enZ.TimeOfDay Then
                Return Arbeitszeiten.Ü3
            End If
        End If
        If boÜ2_enZ = False Or boÜ2_stZ = False Then
            If ü2_enZ.TimeOfDay.ToString = "00:00:00" Then
                ü2_enZ = DateTime.Parse("23:59")
            End If
            If startZeitDate.TimeOfDay >= ü2_stZ.TimeOfDay And endZeitDate.TimeOfDay <= ü2_enZ.TimeOfDay Then
                Return Arbeitszeiten.Ü2
            End If
        End If
        If boÜ1_enZ = False Or boÜ1_stZ = False Then
            If ü1_enZ.TimeOfDay.ToString = "00:00:00" Then
                ü1_enZ = DateTime.Parse("23:59")
            End If
            If startZeitDate.TimeOfDay >= ü1_stZ.TimeOfDay And endZeitDate.TimeOfDay <= ü1_enZ.TimeOfDay Then
                Return Arbeitszeiten.Ü1
            End If
        End If
        If boSoll_enZ = False Or boSoll_stZ = False Then
            If soll_enZ.TimeOfDay.ToString = "00:00:00" Then
                soll_enZ = DateTime.Parse("23:59")
            End If
            If startZeitDate.TimeOfDay >= soll_stZ.TimeOfDay And endZeitDate.TimeOfDay <= soll_enZ.TimeOfDay Then
                Return Arbeitszeiten.Soll
            End If
        End If
        Return Arbeitszeiten.Soll

    End Function
#End Region

#Region "dgvZeiten Warning Signal"
    ''' <summary>
    ''' Validates the cell being left, except during loading. The old value is read before
    ''' CommitEdit moves the edited text into the cell, so a bad entry can be put back. It then
    ''' compares the new value with a Like pattern for its column and shows a warning on a mismatch.
    ''' </summary>
    Private Sub dgvZeiten_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZeiten.CellLeave
        If blnEinlesen = True Then
            Exit Sub
        End If
        Dim intCol As Integer
        Dim intRow As Integer
        Dim PersNr As Integer
        Dim Datum As Integer
        Dim ZeitVonKol As Integer
        Dim ZeitBisKol As Integer
        Dim Stunden As Integer
        Dim Pause As Integer
        Dim Rüstzeit As Integer
        Dim LA As Integer
        Try
            intCol = e.ColumnIndex
            intRow = e.RowIndex
            PersNr = dgvZeiten.Columns("PersNummer").Index
            Datum = dgvZeiten.Columns("Datum").Index
            ZeitVonKol = dgvZeiten.Columns("ZeitVon").Index
            ZeitBisKol = dgvZeiten.Columns("ZeitBis").Index
            Stunden = dgvZeiten.Columns("Stunden").Index

            If DigiImport = False Then
                Pause = dgvZeiten.Columns("Pause").Index
                Rüstzeit = dgvZeiten.Columns("Rüstzeit").Index
                LA = dgvZeiten.Columns("LA").Index
                If intCol = LA Then
                    ' The wage type must be numeric; "12a" is rejected and the previous value is
                    ' restored.
                    Dim strLohnArtAlt As String = dgvZeiten.Item(intCol, intRow).Value
                    If strLohnArtAlt <> "" Then
                        dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        If Not IsNumeric(dgvZeiten.Item(intCol, intRow).Value) Then
                            MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgvZeiten.Item(intCol, intRow).Value = strLohnArtAlt
                        End If
                    End If
                End If
                If intCol = Pause Or intCol = Rüstzeit Then
                    Dim strRüst As String = dgvZeiten.Item(intCol, intRow).Value
                    If strRüst <> "" Then
                        dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        Dim strRüstzeit As String = dgvZeiten.Item(intCol, intRow).Value
                        ' Break and setup time take a comma decimal with at most two digits before
                        ' and after it: "7,5" and "10,25" pass, but "7.5" and a two-digit whole
                        ' number such as "12" are rejected.
                        If Not strRüstzeit Like "##,##" And Not strRüstzeit Like "##,#" And Not strRüstzeit Like "#,#" And Not strRüstzeit Like "#" Then
                            MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgvZeiten.Item(intCol, intRow).Value = strRüst
                        End If
                    End If
                End If
                If intCol = Datum And DigiImport = False Then
                    Dim strDatum As String = dgvZeiten.Item(intCol, intRow).Value
                    If strDatum <> "" Then
                        dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        Dim strDate As String = dgvZeiten.Item(intCol, intRow).Value
                        ' In the standard layout a date must be eight digits with no dots, the
                        ' form ImportierenEinfügen accepts after removing dots.
                        If Not strDate Like "########" Then
                            MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            dgvZeiten.Item(intCol, intRow).Value = strDatum
                        End If
                    End If
                End If
            End If
            If intCol = PersNr Then
                Dim strPerNr As String = dgvZeiten.Item(intCol, intRow).Value
                If strPerNr <> "" Then
                    dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If Not IsNumeric(dgvZeiten.Item(intCol, intRow).Value) Then
                        MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvZeiten.Item(intCol, intRow).Value = strPerNr
                    End If
                End If
            End If
            If intCol = Datum And DigiImport Then
                Dim strDatum As String = dgvZeiten.Item(intCol, intRow).Value
                If strDatum <> "" Then
                    dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Dim strDate As String = dgvZeiten.Item(intCol, intRow).Value
                    ' Rejected only when the text neither matches dd.MM.yyyy nor has ten
                    ' characters, so any ten-character text passes.
                    If Not strDate Like "##.##.####" And strDate.Count <> 10 Then
                        MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvZeiten.Item(intCol, intRow).Value = strDatum
                    End If
                End If
            End If
            If intCol = ZeitVonKol Or intCol = ZeitBisKol Then
                Dim strZeit As String = dgvZeiten.Item(intCol, intRow).Value
                If strZeit <> "" Then
                    dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Dim strZeitFormat As String = dgvZeiten.Item(intCol, intRow).Value
                    ' Times must be two digits, colon, two digits: "08:00" passes, "8:00" is
                    ' rejected.
                    If Not strZeitFormat Like "##:##" Then
                        MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvZeiten.Item(intCol, intRow).Value = strZeit
                    End If
                End If
            End If
            If intCol = Stunden Then
                Dim strStunden As String = dgvZeiten.Item(intCol, intRow).Value
                If strStunden <> "" Then
                    dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Dim strStdNeu As String = dgvZeiten.Item(intCol, intRow).Value
                    ' Hours accept "8", "10", "7,5", "7,25" or "10,25"; "100" and "7.5" are
                    ' rejected.
                    If strStdNeu Like "##,##" = False And strStdNeu Like "##,#" = False And strStdNeu Like "#" = False And strStdNeu Like "#,#" = False And strStdNeu Like "#,##" = False And strStdNeu Like "##" = False Then
                        MessageBox.Show("Ein Wert im falschen Format wurde versucht hinzuzufügen", "Formatierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvZeiten.Item(intCol, intRow).Value = strStunden
                    End If
                End If
            End If
        Catch ex As Exception

        Finally
            ' Repaints the row from the last mouse click (rowindex), not necessarily the row just
            ' left. Any error, e.g. rowindex -1 before a click, is ignored.
            Try
                dgvZeiten.CommitEdit(DataGridViewDataErrorContexts.Commit)
                For Each celll As DataGridViewCell In dgvZeiten.Rows(rowindex).Cells
                    CellPainting(celll)
                Next
            Catch ex As Exception
            End Try

        End Try

    End Sub
    ''' <summary>
    ''' A cell's row is shown red when any of Datum, Stunden, ZeitVon or ZeitBis is empty. This is
    ''' the same completeness rule as WichtigeAusgefüllt and AddRow, so the colors match what the
    ''' import prompt counts.
    ''' </summary>
    Private Sub CellPainting(ByVal cells As DataGridViewCell)
        If Not (UtilString.NZ(dgvZeiten.Rows(cells.RowIndex).Cells("Datum").Value, "") <> "" AndAlso UtilString.NZ(dgvZeiten.Rows(cells.RowIndex).Cells("Stunden").Value, "") <> "" AndAlso UtilString.NZ(dgvZeiten.Rows(cells.RowIndex).Cells("ZeitVon").Value, "") <> "") OrElse UtilString.NZ(dgvZeiten.Rows(cells.RowIndex).Cells("ZeitBis").Value, "") = "" Then
            cells.Style.BackColor = Color.LightCoral
            cells.Style.SelectionBackColor = Color.IndianRed
            cells.Style.ForeColor = Color.White
        Else
            cells.Style.BackColor = Color.Empty
            cells.Style.SelectionBackColor = Color.Empty
            cells.Style.ForeColor = Color.Black
            cells.Style.SelectionForeColor = Color.White
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Counts rows with any of the four required fields empty into intWichtigAusgewähltCount. The
    ''' returned value describes only the last row; an empty grid gives False and a count of 0.
    ''' </summary>
    Private Function WichtigeAusgefüllt() As Boolean
        intWichtigAusgewähltCount = 0
        Dim bReturn As Boolean = False
        For Each row As DataGridViewRow In dgvZeiten.Rows
            If Not (UtilString.NZ(row.Cells("Datum").Value, "") <> "" AndAlso UtilString.NZ(row.Cells("Stunden").Value, "") <> "" AndAlso UtilString.NZ(row.Cells("ZeitVon").Value, "") <> "") OrElse UtilString.NZ(row.Cells("ZeitBis").Value, "") = "" Then
                bReturn = False
                intWichtigAusgewähltCount += 1
            Else
                bReturn = True
            End If
        Next
        Return bReturn
    End Function

    ''' <summary>
    ''' True only when Datum, Stunden, ZeitVon and ZeitBis are all non-empty. The content is not
    ''' checked, so "x" in Stunden still counts as filled.
    ''' </summary>
    Private Function AddRow(ByVal row As DataGridViewRow) As Boolean
        Dim strDatum As String = ""
        Dim strStunden As String = ""
        Dim strZeitVon As String = ""
        Dim strZeitBis As String = ""
        strDatum = UtilString.NZ(row.Cells("Datum").Value, "")
        strStunden = UtilString.NZ(row.Cells("Stunden").Value, "")
        strZeitVon = UtilString.NZ(row.Cells("ZeitVon").Value, "")
        strZeitBis = UtilString.NZ(row.Cells("ZeitBis").Value, "")
        If strDatum = "" Or strStunden = "" Or strZeitVon = "" Or strZeitBis = "" Then
            Dim bReturn As Boolean = False
            Return bReturn
        Else
            Dim bReturn As Boolean = True
            Return bReturn
        End If
    End Function


    ''' <summary>
    ''' Schedule bands returned by getArbeitszeitEnum. Soll is both the regular band and the
    ''' fallback when no band encloses the span.
    ''' </summary>
    Private Enum Arbeitszeiten
        Soll = 0
        Ü1 = 1
        Ü2 = 2
        Ü3 = 3
        Ü4 = 4
    End Enum
End Class
