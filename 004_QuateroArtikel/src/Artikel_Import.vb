' Imports article data from the first worksheet of an Excel file into the Artikel table, guided by
' a saved import schema. A schema is a set of rows in Artikel_ExcelMitZuweisung sharing one
' ImportTyp; each row links an Excel header and its column number to an Artikel field, with a type
' label and a length. Choosing a file reads its header row through Excel automation into
' m_ExcelFelderDt. The user then picks or creates a schema and edits its rows in grdImport, where
' dependent cells are filled on validation and each row is saved when validated. Start checks the
' right and the header names, saves the grid, then walks the data rows and updates or inserts
' records keyed by HKZ and BestellNr. Option Compare Text makes every string comparison here
' case-insensitive, and the Move helpers share the row and column cursor fields.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen

Public Class Artikel_Import

    Private Pfad As String
    ''' <summary>
    ''' Dealer code written into HKZ of each imported article and used with BestellNr to find
    ''' existing ones. It comes from the dealer grid, or per row from the sheet when an HKZ column
    ''' is mapped and the user agrees.
    ''' </summary>
    Private m_Hkz As String
    ''' <summary>
    ''' Editable result set holding the mapping rows of the current schema; the grid edits its
    ''' DataTable through bSource and DatenSpeichern writes it back.
    ''' </summary>
    Private SqlRe_Felder As SqlConnectResult
    ''' <summary>
    ''' Declared WithEvents so the MouseClick handler below can react to clicks in the dealer grid
    ''' hosted by ctlHändlerGrid.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView

    ''' <summary>
    ''' Key of the selected import schema, carried by every mapping row of that schema; a value that
    ''' UtilInt.NumLeer treats as empty means no schema is chosen.
    ''' </summary>
    Private m_ImportTyp As Integer
    Private m_ImportBezeichnung As String
    ''' <summary>
    ''' Row and column cursors shared by the Move helpers, which advance these fields instead of
    ''' returning a value, so callers read them right after the call that set them.
    ''' </summary>
    Private m_lngZeile As Integer             'Aktuelle Zeile in der Excel-Datei
    Private m_lngSpalte As Integer
    ''' <summary>
    ''' Header row of the sheet: one row per header cell with its text (Feldname) and its 1-based
    ''' column number (Spalte).
    ''' </summary>
    Private m_ExcelFelderDt As New DataTable
    ''' <summary>
    ''' Field list of the Artikel table with type label and length, plus the extra entry Langtext;
    ''' filled by GetArtikelFelderDt.
    ''' </summary>
    Private m_ArtikelFelderDt As New DataTable
    ''' <summary>
    ''' Becomes True once at least one header cell has been read; until then grid clicks only bring
    ''' up a message and auto-mapping writes nothing.
    ''' </summary>
    Private m_FelderEingelesen As Boolean = False

    ''' <summary>
    ''' Grid row last entered or clicked; btnZeileLoeschen deletes the mapping of this row.
    ''' </summary>
    Private m_AktZeile As Integer

#Region "Excel Makroprozeduren"

    'Wartet auf den ersten Kopfdatensatz
    'ÜBERSCHRIFT
    Private Sub MoveÜberschrift()
        ' Puts the row cursor on the header row without looking at the sheet.
        m_lngZeile = 1    ' Fixer Wert, da immer die Zeile eins Überschrift ist
    End Sub
    'Wartet auf den ersten Kopfdatensatz
    'ERSTER DATENSATZ
    Private Sub MoveFirst(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Moves down past empty cells in column A to the first filled one, which is treated as the
        ' header, then steps one row further. For example, A1 empty and A2 filled leave m_lngZeile
        ' at 3.
        m_lngZeile = 1
        ' Zunächst wird die Zeile der ersten Tabellenzeile festgestellt
        While UtilString.NZ(objSheet.Cells(m_lngZeile, 1).Value, "") = ""
            m_lngZeile = m_lngZeile + 1
        End While
        ' weiter: Ein Datensatz wird als Header überlesen
        m_lngZeile = m_lngZeile + 1
    End Sub
    'Wartet auf den nächsten Kopfdatensatz
    'NÄCHSTER DATENSATZ
    Private Sub MoveNext(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Advances the row cursor by one without checking the sheet.
        m_lngZeile = m_lngZeile + 1
    End Sub
    'Wartet auf den letzten Kopfdatensatz
    'LETZTER DATENSATZ
    Private Sub MoveLast(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        'Hier wird das Zeilenende festgestellt

        While UtilString.NZ(objSheet.Cells(m_lngZeile + 1, 1).Value, "") <> ""
            ' Starts from wherever m_lngZeile currently stands and moves down while the next row
            ' has a value in column A. It therefore ends on the last filled row of the block
            ' containing the cursor, so the result depends on the previous Move call.
            m_lngZeile = m_lngZeile + 1
        End While
    End Sub
    'Wartet auf den ersten Kopfdatensatz
    'ERSTER DATENSATZ Spalte
    Private Sub MoveFirstSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Starts at column 1 and moves right past empty header cells in row 1. For example, A1
        ' empty and B1 filled leave m_lngSpalte at 2.
        m_lngSpalte = 1
        ' Zunächst wird die Zeile der ersten Tabellenzeile festgestellt
        While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") = ""
            m_lngSpalte = m_lngSpalte + 1
        End While
    End Sub
    'Wartet auf den nächsten Kopfdatensatz
    'NÄCHSTER DATENSATZ
    Private Sub MoveNextSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Advances the column cursor by one.
        m_lngSpalte = m_lngSpalte + 1
    End Sub
    'Wartet auf den letzten Kopfdatensatz
    'LETZTER DATENSATZ 
    Private Sub MoveLastSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        'Hier wird das Zeilenende festgestellt
        Dim strSpalte As String

        ' Moves right while row 1 has a value, so it ends on the first empty header cell, one past
        ' the last filled one. Headers in A to C give 4; an empty A1 gives 1.
        m_lngSpalte = 1                                 ' da sonst kein Lesen
        '                                               ' des Feldes in folgender WHILE-Schleife
        strSpalte = objSheet.Cells(1, m_lngSpalte).ToString()
        While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") <> ""
            m_lngSpalte = m_lngSpalte + 1
        End While
    End Sub
#End Region

    ''' <summary>
    ''' Returns True only when the grid has rows, the header has been read and every grid row's
    ''' Excel field name occurs in m_ExcelFelderDt.
    ''' </summary>
    Private Function CheckFelderPlausi() As Boolean
        Dim bln As Boolean = True
        If grdImport.RowCount > 0 AndAlso m_ExcelFelderDt.Rows.Count > 0 Then
            For Each row As DataGridViewRow In grdImport.Rows
                bln = False
                For Each excelrow As DataRow In m_ExcelFelderDt.Rows
                    ' A row with no Excel field chosen counts as a match, and the first matching
                    ' header ends the inner search.
                    If row.Cells("colExcelFelder").Value Is Nothing OrElse row.Cells("colExcelFelder").Value = excelrow("FeldName").ToString Then
                        bln = True
                        Exit For
                    End If
                Next
                ' The first missing name is reported and ends the check, so later rows are not
                ' examined.
                If bln = False Then
                    EvrovanMsgBox.Show("Achtung der gespeicherte Feldname: " & row.Cells("colExcelFelder").Value & " ist nicht mehr in der Exceldatei vorhanden")
                    Exit For
                End If
            Next
        Else
            ' With no mapping rows or no header read, the import is blocked.
            bln = False
        End If

        Return bln
    End Function

    ''' <summary>
    ''' Reads row 1 of the first worksheet into m_ExcelFelderDt and offers it as the choice list of
    ''' the grid's Excel column. m_FelderEingelesen is reset first and set again only if at least
    ''' one header is stored.
    ''' </summary>
    Public Sub cbxExcleFelderSetzen()
        Dim lngZ As Long
        Dim lngMaxSpalte As Long
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim objApp As Microsoft.Office.Interop.Excel.Application
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook

        m_FelderEingelesen = False
        If UtilString.IsStringLeer(tbxDateiname.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Excel Datei angegeben")
            Exit Sub
        End If

        Try
            ' Excel is started through COM by its ProgID; if that fails, the error text is shown
            ' and nothing is read.
            objApp = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        Catch err As Exception
            objApp = Nothing
            MsgBox(err.ToString)
            Exit Sub
        End Try


        objBook = objApp.Workbooks.Open(tbxDateiname.Text)
        objSheet = CType(objBook.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)
        objApp.Visible = False


        lngZ = 1              ' Für aktuelle Spaltennummer in der Excel-Datei
        ' MoveLastSP yields one past the last filled header, which becomes the loop bound;
        ' MoveFirstSP then puts the cursor on the first filled header.
        MoveLastSP(objSheet)  ' Letzte Spalte der Excel-Datei ermitteln

        lngMaxSpalte = m_lngSpalte  ' Spalten ermitteln

        MoveFirstSP(objSheet) ' Erste Spalte der Excel-Datei ermitteln
        ' Moves only the row cursor; the header loop below reads row 1 directly.
        MoveFirst(objSheet)
        m_ExcelFelderDt.Clear()
        ' Clear removes rows but not columns, so the two columns are added on the first call only
        ' and kept afterwards.
        If m_ExcelFelderDt.Columns.Count <> 2 Then
            m_ExcelFelderDt.Columns.Add("Feldname", GetType(String))
            m_ExcelFelderDt.Columns.Add("Spalte", GetType(Integer))
        End If

        ' Runs lngMaxSpalte minus one times. With headers in A to C, lngMaxSpalte is 4, and
        ' columns 1, 2 and 3 are stored with their numbers.
        While lngZ <> lngMaxSpalte            ' Schleife bis zur letzten Spalte

            m_ExcelFelderDt.Rows.Add(UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, ""), m_lngSpalte)
            MoveNextSP(objSheet)
            lngZ = lngZ + 1
            If Not m_FelderEingelesen Then
                m_FelderEingelesen = True
            End If
        End While

        objSheet = Nothing
        ' The opened workbook is closed and the Excel instance quit before the grid is rebound.
        objApp.ActiveWorkbook.Close()
        objApp.Quit()
        objApp = Nothing

        If m_ExcelFelderDt IsNot Nothing Then
            ' The grid is first bound to the TOP 1 row for ImportTyp 999 and the Excel combo
            ' column gets the new header list. Then the rows of the current schema are loaded
            ' again. With no schema chosen, both calls leave the grid's binding as it is.
            grdImportSetzen(True)
            grdImport.SetColumnMCComboBox("colExcelFelder", False, m_ExcelFelderDt, "Feldname", 420, {180, 80})
            grdImportSetzen(False)
        End If
    End Sub

    ''' <summary>
    ''' Turns a .NET type name such as System.Int32 into the label stored in the mapping's Typ
    ''' column; the match ignores case, and a name not listed, e.g. System.Decimal, is returned
    ''' unchanged.
    ''' </summary>
    Private Function GetFeldArt(ByVal art As String) As String
        art = UtilString.NZ(art)
        Select Case art
            Case "System.int32", "System.int16", "System.Byte"
                art = "GanzeZahl"
            Case "System.float", "System.double", "System.single"
                art = "KommaZahl"
            Case "System.string"
                art = "Text"
            Case "System.byte"
                art = "Zeichen"
            Case "System.Date", "System.DateTime"
                art = "Datum"
            Case "System.boolean"
                art = "Ja/Nein"
        End Select
        Return art
    End Function

    ''' <summary>
    ''' Builds one row per column of the given table, with the label from GetFeldArt and the length
    ''' from SharedFunktionen.GetFeldLängeFromTable, or 0 when that gives no value.
    ''' </summary>
    Private Function GetArtikelFelderDt(ByVal dtArtikel As DataTable) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Feldname", GetType(String))
        dt.Columns.Add("Art", GetType(String))
        dt.Columns.Add("Laenge", GetType(String))
        For Each col As DataColumn In dtArtikel.Columns
            Dim laenge As Integer = UtilInt.NZ(SharedFunktionen.GetFeldLängeFromTable(col.ColumnName, "Artikel"), 0)
            dt.Rows.Add(col.ColumnName, GetFeldArt(col.DataType.ToString), laenge)
        Next
        ' Langtext is added as an extra choice with length 0; during the import it is written
        ' through ArtikelSatzVerarbeiten, not through the SQL statements.
        dt.Rows.Add("Langtext", "TEXT", 0)
        ' Stored as a side effect, since auto-mapping and grid validation look up types and
        ' lengths here.
        m_ArtikelFelderDt = dt

        Return dt
    End Function

    Private Sub cbxArtikelFelderSetzen()
        Try
            ' Only the column names and data types of this one-row result are used.
            Dim dt As DataTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1  * FROM Artikel")
            grdImport.SetColumnMCComboBox("colArtikelFelder", False, GetArtikelFelderDt(dt), "Feldname", 420, {180, 80, 50})
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub OrdnerWählen()
        Dim iConf As New Windows.Forms.OpenFileDialog
        iConf.Filter = "Excel Dateien (*.xls)|*.xls|Excel Dateien (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects the .xlsx filter.
        iConf.FilterIndex = 2
        iConf.RestoreDirectory = True
        If iConf.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Cancelling leaves the previous file name in place.
            tbxDateiname.Text = iConf.FileName
        End If
    End Sub

    Private Sub DatenSpeichern()
        ' EndEdit commits a pending cell edit into the bound DataTable before that table is handed
        ' to SqlRe_Felder for saving.
        bSource.EndEdit()
        If bSource.DataSource IsNot Nothing Then
            SqlRe_Felder.DataTable = CType(bSource.DataSource, DataTable)
            SqlRe_Felder.SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Loads the mapping rows of m_ImportTyp into an editable result set and binds the grid and
    ''' navigator to it through bSource; with GridLeerSetzen the TOP 1 query for ImportTyp 999 is
    ''' used instead.
    ''' </summary>
    Private Sub grdImportSetzen(Optional ByVal GridLeerSetzen As Boolean = False)
        If UtilInt.NumLeer(m_ImportTyp) Then
            ' With no schema chosen, only the result set is dropped; the grid keeps its current
            ' binding.
            SqlRe_Felder = Nothing
        Else
            If GridLeerSetzen Then
                SqlRe_Felder = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT Top 1 *  FROM ARtikel_ExcelMitZuweisung WHERE ImportTyp=999")
            Else
                SqlRe_Felder = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT * FROM ARtikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp)
            End If
            If SqlRe_Felder Is Nothing Then
                grdImport.DataSource = Nothing
            Else
                ' Columns are not generated from the data, so only the columns defined on the grid
                ' are shown.
                grdImport.AutoGenerateColumns = False
                bSource.DataSource = SqlRe_Felder.DataTable
                grdImport.DataSource = bSource.DataSource
                bNavImport.BindingSource = bSource
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selects the dealer, fills the Artikel field choices and the schema list, and keeps the
    ''' mapping fields disabled until a file is chosen.
    ''' </summary>
    Private Sub Artikel_Import_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblFaktor.Visible = True
        Faktor.Visible = True

        'Gridzuweisung
        m_grdHändler = ctlHändlerGrid.grdHändler

        ' Without a preset code, the first dealer row is selected and its HKZ taken; otherwise the
        ' preset code is marked in the dealer grid.
        If UtilString.IsStringLeer(m_Hkz) Then
            If ctlHändlerGrid.grdHändler.RowCount > 0 Then
                ctlHändlerGrid.grdHändler.Rows(0).Selected = True
                m_Hkz = CStr(ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)
            End If


        Else
            ctlHändlerGrid.grdHändler.HKZ = m_Hkz
            ctlHändlerGrid.grdHändler.HändlerMarkieren()
        End If

        ' Must run before any mapping is made, as it fills m_ArtikelFelderDt used by auto-mapping
        ' and by grdImportSpaltenBesetzen.
        cbxArtikelFelderSetzen()
        ImportcbxSetzen()
        chkArtikelAkt.Checked = True

        ' The schema list is disabled here; the schema is chosen in code by
        ' Quell_Pfad_Suchen_Click and ImportSchemaAnlegen.
        cboImportType.Enabled = False
        lblFaktor.Visible = False
        Faktor.Visible = False

        Dim objExcelCon As New ExcelCon

        If Not objExcelCon.CheckExcel Then
        End If
        ' Fields of the group Daten stay disabled until Quell_Pfad_Suchen_Click has read an Excel
        ' file.
        FelderEnabledSetzen("Daten", False)

        sfh1.SubForm = New Artikel_ImportAusDB
    End Sub

    Private Sub m_grdHändler_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_grdHändler.MouseClick
        Dim HitTest As DataGridView.HitTestInfo
        Dim X As Integer
        HitTest = ctlHändlerGrid.grdHändler.HitTest(e.X, e.Y)

        X = HitTest.RowIndex

        ' A click on a data row selects it, and a left click makes that row's HKZ the dealer code
        ' for the import. Clicks outside the rows give RowIndex -1 and are ignored.
        If X >= 0 Then
            ctlHändlerGrid.grdHändler.Rows(X).Selected = True
            If e.Button = MouseButtons.Left Then
                m_Hkz = CStr(ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)
            ElseIf e.Button = MouseButtons.Right Then
            End If
        End If
    End Sub

    Private Sub ImportcbxSetzen()
        Dim strSQL As String
        ' Grouped because a schema is stored as one row per field mapping, so each schema appears
        ' once.
        strSQL = "SELECT ImportTyp, Bezeichnung FROM Artikel_ExcelMitZuweisung GROUP By ImportTyp,Bezeichnung"
        ' Setting DataSource can raise SelectedIndexChanged, whose handler overwrites m_ImportTyp
        ' with the item now selected.
        cboImportType.DataSource = Artikel_SqlConnector.SqlConnector.GetData(strSQL)
        cboImportType.DisplayMember = "Bezeichnung"
        cboImportType.ValueMember = "ImportTyp"
    End Sub

    Private Sub btnImportLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportLöschen.Click
        ' Reads the schema from the combo so the delete targets what is shown.
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)
        If UtilInt.NumLeer(m_ImportTyp) Then
            EvrovanMsgBox.Show("Es wurde kein Importschema gewählt")
        Else
            Dim msgres As EvrovanMsgBoxResult
            msgres = EvrovanMsgBox.Show("Möchten Sie das aktulle Importschema löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Import löschen", "nicht löschen", "Löschen")
            If msgres = EvrovanMsgBoxResult.EvrovanYes Then
                Dim strSQL As String
                ' Deleting every mapping row of the schema also removes it from the grouped list.
                strSQL = "DELETE FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp
                Artikel_SqlConnector.SqlConnector.RunSql(strSQL)
                ImportcbxSetzen()
                cboImportType.Text = ""
                grdImportSetzen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates a schema under a new, unique name. It writes either one mapping row per Excel header
    ''' with automatic matching or a single row holding only key and name, then selects the new
    ''' schema.
    ''' </summary>
    Private Sub ImportSchemaAnlegen()
        Dim ImportBez As String = CType(EvrovanEingabeBox.Show("Importbezeichnung", "Bitte Wert eingeben", ""), String)
        If UtilString.IsStringLeer(ImportBez) Then
            EvrovanMsgBox.Show("Es wurde keine Bezeichnung angegeben")
            Exit Sub
        End If
        ' Single quotes are doubled because the name goes into SQL string literals below.
        Dim ImportBezSql As String = Replace(ImportBez, "'", "''")
        If Not UtilString.IsStringLeer(Artikel_SqlConnector.SqlConnector.DLookUp("Bezeichnung", "Artikel_ExcelMitZuweisung", "Bezeichnung='" & ImportBezSql & "'")) Then
            EvrovanMsgBox.Show("Die von Ihnen eingegebene Bezeichnung ist schon vorhanden")
            Exit Sub
        End If
        ' The new key is one above the highest ImportTyp: with 1, 2 and 5 stored it is 6. With an
        ' empty table, DMax gives no value, NZ makes it 0 and the key is 1.
        m_ImportTyp = UtilInt.NZ(Artikel_SqlConnector.SqlConnector.DMax("ImportTyp", "Artikel_ExcelMitZuweisung", "")) + 1
        m_ImportBezeichnung = ImportBez
        If EvrovanMsgBox.Show("Sollten die Excel Spalten die gleichen Bezeichnung haben, wie die Spalten in der Artikeltabelle, können diese jetzt automatisch zugeordnet werden", EvrovanMsgBoxStyle.ButtonYesNo, "Auomatische Zurordnung starten", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' If the header has not been read, no row is written for the new schema.
            If m_FelderEingelesen AndAlso m_ExcelFelderDt IsNot Nothing AndAlso m_ExcelFelderDt.Rows.Count > 0 Then

                ' One row per header except a header named HKZ, storing header text and column
                ' number; ArtikelBez stays empty at this point.
                For Each row As DataRow In m_ExcelFelderDt.Rows
                    If row("FeldName") <> "HKZ" Then
                        Dim sqlInsert As New SqlShortInsert("Artikel_ExcelMitZuweisung")
                        sqlInsert.AddFeldWithValue("Bezeichnung", ImportBez)
                        sqlInsert.AddFeldWithValue("ImportTyp", m_ImportTyp)
                        sqlInsert.AddFeldWithValue("ExcelBez", row("FeldName"))
                        sqlInsert.AddFeldWithValue("ExcelSpalte", row("Spalte"))
                        sqlInsert.Execute()
                    End If
                Next

                ' The rows just written are read back by name and each header is compared with the
                ' Artikel field names. On a match, ArtikelBez, Typ and Laenge are filled and the
                ' search for that header ends. Headers without a matching field keep an empty
                ' ArtikelBez.
                Dim dt As DataTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT ExcelBez FROM Artikel_ExcelMitZuweisung WHERE Bezeichnung='" & ImportBezSql & "'")
                For Each row As DataRow In dt.Rows
                    For Each row2 As DataRow In m_ArtikelFelderDt.Rows
                        If UtilString.NZ(row("ExcelBez"), "") = UtilString.NZ(row2("FeldName"), "") And UtilString.NZ(row2("FeldName"), "") <> "HKZ" Then
                            Dim sqlupdate As New SqlShortUpdate("Artikel_ExcelMitZuweisung", "Bezeichnung='" & ImportBezSql & "' AND ExcelBez='" & Replace(UtilString.NZ(row("ExcelBez"), ""), "'", "''") & "'")
                            sqlupdate.AddFeldWithValue("ArtikelBez", row2("FeldName"))
                            sqlupdate.AddFeldWithValue("Typ", row2("Art"))
                            sqlupdate.AddFeldWithValue("Laenge", row2("Laenge"))
                            sqlupdate.Execute()
                            Exit For
                        End If
                    Next
                Next
            End If
        Else
            ' Without auto-mapping, a single row with only key and name is written so the schema
            ' shows up in the grouped list.
            Artikel_SqlConnector.SqlConnector.RunSql("INSERT INTO Artikel_ExcelMitZuweisung (ImportTyp,Bezeichnung) Values (" & m_ImportTyp & ",'" & ImportBezSql & "')")
        End If

        ' ImportcbxSetzen rebinds the combo, which can fire SelectedIndexChanged and replace
        ' m_ImportTyp, so the new key is kept in a local and restored before it is selected.
        Dim int As Integer = m_ImportTyp

        ImportcbxSetzen()
        m_ImportTyp = int
        cboImportType.SelectedValue = m_ImportTyp
        grdImportSetzen()
    End Sub
    Private Sub btnImportDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportDazu.Click
        ImportSchemaAnlegen()
    End Sub
    ''' <summary>
    ''' Takes the key and name of the combo's current item and loads its mapping rows.
    ''' </summary>
    Private Sub SchemaAusgewählt()
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)
        m_ImportBezeichnung = UtilString.NZ(cboImportType.Text)

        grdImportSetzen()


    End Sub
    ''' <summary>
    ''' Does the same as SchemaAusgewählt whenever the selection changes, including when the combo's
    ''' data source is rebound.
    ''' </summary>
    Private Sub cboImportType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboImportType.SelectedIndexChanged
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)
        m_ImportBezeichnung = UtilString.NZ(cboImportType.Text)
        grdImportSetzen()

    End Sub

    ''' <summary>
    ''' Lets the user pick a file and, on request, reads its header. It then makes sure a schema is
    ''' selected: one is created if none exists, otherwise the first is chosen.
    ''' </summary>
    Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        OrdnerWählen()
        If EvrovanMsgBox.Show("Felder der Tabelle jetzt einlesen", EvrovanMsgBoxStyle.ButtonYesNo, "Felder einlesen", "Abbrechen", "Excel Tabelle lesen") = EvrovanMsgBoxResult.EvrovanYes Then

            cbxExcleFelderSetzen()
            'Prüfungen
            If UtilInt.NZ(cboImportType.Items.Count, 0) = 0 Then
                EvrovanMsgBox.Show("Es wurde noch kein Import Schema angegelegt - Anlage erfolgt jetzt", EvrovanMsgBoxStyle.ButtonOKOnly, "Felder einlesen", "Abbrechen", "Import Schema anlegen")
                ImportSchemaAnlegen()
            Else
                If cboImportType.DataSource IsNot Nothing Then
                    ' Selecting the first schema replaces any earlier selection.
                    cboImportType.SelectedIndex = 0
                    SchemaAusgewählt()
                End If

            End If
            ' The Daten fields are enabled only when the user chose to read the file.
            FelderEnabledSetzen("Daten", True)
        End If
    End Sub

    Private Sub grdImport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdImport.Leave

    End Sub

    Private Sub grdImport_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.RowEnter
        ' A row without ImportTyp, such as a new grid row, gets the current schema key and name so
        ' it is saved as part of that schema. Nothing is filled while no schema is chosen.
        If UtilInt.NZ(grdImport.Item("ImportTyp", e.RowIndex).Value, 0) = 0 AndAlso m_ImportTyp > 0 Then
            m_AktZeile = e.RowIndex
            grdImport.Item("ImportTyp", e.RowIndex).Value = m_ImportTyp
            grdImport.Item("colBezeichnung", e.RowIndex).Value = m_ImportBezeichnung
        End If
    End Sub

    ''' <summary>
    ''' Fills the dependent cells after a choice cell was validated. An Excel field sets colSpalte
    ''' from m_ExcelFelderDt; an Artikel field sets colTyp and colLaenge from m_ArtikelFelderDt.
    ''' </summary>
    Private Sub grdImportSpaltenBesetzen(ByVal SpaltenIndex As Integer, ByVal ZeilenIndex As Integer)
        Dim bln As Boolean = False
        If grdImport.Columns(SpaltenIndex).Name = "colExcelFelder" Then
            If Not UtilString.IsStringLeer(grdImport.Item("colExcelFelder", ZeilenIndex).Value) Then
                For Each row As DataRow In m_ExcelFelderDt.Rows

                    ' The loop runs over all headers, so when two headers share a text, the column
                    ' of the last one is kept.
                    If row("Feldname").ToString = grdImport.Item("colExcelFelder", ZeilenIndex).Value Then
                        grdImport.Item("colSpalte", ZeilenIndex).Value = UtilInt.NZ(row("Spalte").ToString)
                        bln = True
                    End If
                Next
                ' A name missing from the current header list is reported, but the cell keeps its
                ' value.
                If Not bln Then
                    EvrovanMsgBox.Show("Die ausgewählte Spalte konnte in der Excle Tabelle nicht gefunden werden. Eventuell haben Sie das falsch Schema zum Einlesen gewähl", EvrovanMsgBoxStyle.PictureExclamation)
                End If
            End If
        ElseIf grdImport.Columns(SpaltenIndex).Name = "colArtikelFelder" Then
            If Not UtilString.IsStringLeer(grdImport.Item("colArtikelFelder", ZeilenIndex).Value) Then
                For Each row As DataRow In m_ArtikelFelderDt.Rows
                    If row("Feldname").ToString = grdImport.Item("colArtikelFelder", ZeilenIndex).Value Then
                        grdImport.Item("colTyp", ZeilenIndex).Value = UtilString.NZ(row("Art").ToString)
                        grdImport.Item("colLaenge", ZeilenIndex).Value = UtilInt.NZ(row("Laenge"), 0)
                    End If
                Next
            End If

        End If
    End Sub

    Private Sub grdImport_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdImport.CellValidating

    End Sub

    Private Sub grdImport_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.CellClick
        ' Clicks before a file has been read only bring up the message; the clicked row is not
        ' recorded.
        If Not m_FelderEingelesen Then
            EvrovanMsgBox.Show("Bitte wählen Sie zuerst die zu importierende Exceltabelle aus")
            Exit Sub
        End If
        ' Remembered for btnZeileLoeschen.
        m_AktZeile = e.RowIndex
    End Sub

    ''' <summary>
    ''' Converts a cell value to the type named by the mapping's Typ label through the NZ helpers,
    ''' which supply a default for missing values; an unknown label yields 0. Without a label, the
    ''' raw value is returned, or 0 when it is empty.
    ''' </summary>
    Private Function ExcelFelderKonvert(ByVal objsheetCelle As Object, ByVal Feldart As String) As Object
        If Not UtilString.IsStringLeer(Feldart) Then
            Select Case Feldart
                Case "Text", "Zeichen"
                    Return UtilString.NZ(objsheetCelle)
                Case "GanzeZahl"
                    Return UtilInt.NZ(objsheetCelle)
                Case "KommaZahl"
                    ' The value is converted to Double and then returned as the result of
                    ' UtilString.ReplaceKomma.
                    Return UtilString.ReplaceKomma(UtilDouble.NZ(objsheetCelle))
                Case "Datum"
                    Return UtilDate.NZ(objsheetCelle)
                Case "Ja/Nein"
                    Return UtilBool.NZ(objsheetCelle)
                Case Else
                    Return 0
            End Select
        Else
            If Not UtilString.IsStringLeer(objsheetCelle) Then
                Return objsheetCelle
            Else
                Return 0
            End If

        End If
    End Function

    ''' <summary>
    ''' Walks the data rows of the first worksheet and updates or inserts one Artikel record per row
    ''' with a non-empty BestellNr, using the mapping rows of m_ImportTyp as stored in the database.
    ''' </summary>
    Private Sub ExcelTabelleLesenUndImportieren()
        Dim lngZ As Long
        Dim lngMaxZeile As Long
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim objApp As Microsoft.Office.Interop.Excel.Application
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook
        Dim Artikel As ArtikelSatzVerarbeiten
        Dim strLangtext As String
        Dim intAnzArtikel As Integer
        Dim LTFelderDt As DataTable
        Dim strlen As String
        If UtilString.IsStringLeer(tbxDateiname.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Excel Datei angegeben")
            Exit Sub
        End If


        objApp = Nothing
        Dim blnartbeznochnichtgesetzt As Boolean = True 'Dieser Boolean besagt ob Text2 oder Text3 schon gesetzt sind.
        'Bei Dateien die mehr als 30 pro Mandant anlegen soll dies nur einmal geprüft werden.

        Me.Cursor = Cursors.WaitCursor

        Try
            objApp = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)

            objBook = objApp.Workbooks.Open(tbxDateiname.Text)
            objSheet = CType(objBook.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)

            lngZ = 1              ' Für aktuelle Zeilennummer in der Excel-Datei
            ' MoveLast starts from the row cursor left by the previous Move call, so lngMaxZeile
            ' is the end of the filled block in column A containing that row. MoveFirst then puts
            ' the cursor on the first data row.
            MoveLast(objSheet)    ' Letzten Datensatz der Excel-Datei ermitteln

            lngMaxZeile = m_lngZeile  ' Zeilen ermitteln

            MoveFirst(objSheet) ' Ersten Datensatz der Excel-Datei ermitteln

            Artikel = New ArtikelSatzVerarbeiten
            ' The mapping is read from the database, not from the grid, which is why
            ' ArtikelImportieren saves the grid first.
            LTFelderDt = Artikel_SqlConnector.SqlConnector.GetData("SELECT * FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp) 'Ermitteln der felder die vordefiniert wurden

            ' True when no mapping targets Text2 or Text3; the Text1 value is then also written
            ' into both.
            blnartbeznochnichtgesetzt = (Artikel_SqlConnector.SqlConnector.DCount("ArtikelBez", "Artikel_ExcelMitZuweisung", "(ArtikelBez='Text2' OR ArtikelBez='Text3')  AND ImportTyp=" & m_ImportTyp) = 0)

            strLangtext = ""

            If LTFelderDt.Rows.Count > 0 Then
                intAnzArtikel = 0

                Dim lngHkzSpalte As Integer = -1
                'Ermitteln der HKZZeile in der Exceltabelle
                lngHkzSpalte = CInt(UtilInt.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("ExcelSpalte", "Artikel_ExcelMitZuweisung", "ArtikelBez = 'HKZ' AND ImportTyp=" & m_ImportTyp), 0))
                If lngHkzSpalte > 0 Then
                    If EvrovanMsgBox.Show("Sie haben die Spalte HKZ zugewiesen. Möchten Sie den Händler aus der Zuweisung verwenden", EvrovanMsgBoxStyle.ButtonYesNo, "Händler aus Excel", "Händler " & m_Hkz & " verwenden", "Welcher Händler darf es sein?") = EvrovanMsgBoxResult.EvrovanYes Then
                        ' On yes, the code is taken from the first data row at once and read again
                        ' for every row. On no, lngHkzSpalte becomes -1 and every row uses the
                        ' dealer chosen in the form.
                        m_Hkz = UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, lngHkzSpalte).Value, ""), 4)
                    Else
                        lngHkzSpalte = -1
                    End If

                End If

                ' Runs from the first data row through lngMaxZeile inclusive.
                While m_lngZeile <= lngMaxZeile            ' Schleife bis letzten Datensatz gewartet wurde
                    ' The BestellNr column is looked up for each row; the value is cut to 15
                    ' characters and the HKZ to 4.
                    m_lngSpalte = CInt(UtilInt.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("ExcelSpalte", "Artikel_ExcelMitZuweisung", "ArtikelBez = 'BestellNr' AND ImportTyp=" & m_ImportTyp), 0))
                    Dim BestNummer As String = UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, m_lngSpalte).Value, ""), 15)
                    If lngHkzSpalte > 0 Then
                        m_Hkz = UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, lngHkzSpalte).Value, ""), 4)
                    End If
                    ' Rows without BestellNr are skipped and not counted.
                    If BestNummer <> "" Then

                        ' A record with the same HKZ and BestellNr is updated only when
                        ' chkArtikelAkt is checked; otherwise the row is passed over and not
                        ' counted.
                        If Artikel.SchonDa(m_Hkz, BestNummer) Then    'Aktualisierung der Datensätze
                            If chkArtikelAkt.Checked Then
                                Artikel.ReadFirst()
                                ' The update targets every Artikel row with this HKZ and
                                ' BestellNr, with quotes doubled for the literals.
                                Dim sqlup As New SqlShortUpdate("Artikel", "Hkz='" & Replace(m_Hkz, "'", "''") & "' AND BestellNr='" & Replace(BestNummer, "'", "''") & "'")
                                For Each excelrow As DataRow In LTFelderDt.Rows

                                    If excelrow("ArtikelBez") = "Langtext" Then
                                        ' Langtext is not part of the SQL update; it is set on the
                                        ' loaded record and written with EigenenLangTextSchreiben.
                                        Artikel.m_ArtikelSatz.Langtext = UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, "")
                                        Artikel.EigenenLangTextSchreiben()

                                    ElseIf excelrow("ArtikelBez") = "Text1" Then
                                        Dim str As String = CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ"))))
                                        ' Text1 is flattened to 40 characters, cut before the
                                        ' first line break and limited to 40 characters. The same
                                        ' value fills Text2 and Text3 when these have no mapping
                                        ' of their own.
                                        str = UtilString.FlattenString(str, 40)
                                        sqlup.AddFeldWithValue("Text1", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                        If blnartbeznochnichtgesetzt Then
                                            sqlup.AddFeldWithValue("Text2", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                            sqlup.AddFeldWithValue("Text3", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                        End If

                                    Else
                                        If excelrow("ArtikelBez") = "HKZ" Then
                                            ' The HKZ mapping only selects the dealer and is never
                                            ' written as a field.
                                            Continue For
                                        ElseIf UtilString.NZ(excelrow("Typ")) = "Text" Then
                                            strlen = CStr(excelrow("Laenge"))
                                            ' Text values are cut to the stored Laenge when it is
                                            ' above 0. Laenge 20 keeps the first 20 characters;
                                            ' Laenge 0 keeps the whole text.
                                            If UtilInt.NZ(strlen) > 0 Then
                                                sqlup.AddFeldWithValue(CStr(excelrow("ArtikelBez")), UtilString.Left(CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ")))), CInt(strlen)))
                                            Else
                                                sqlup.AddFeldWithValue(CStr(excelrow("ArtikelBez")), CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ")))))
                                            End If

                                        ElseIf UtilString.NZ(excelrow("Typ")) = "Ja/Nein" Then
                                            ' Yes/no cells are first turned into a Boolean with 0
                                            ' as default, then passed through the conversion.
                                            sqlup.AddFeldWithValue(CStr(excelrow("ArtikelBez")), ExcelFelderKonvert(UtilBool.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, CInt(0)), UtilString.NZ(excelrow("Typ"))))
                                        Else
                                            sqlup.AddFeldWithValue(CStr(excelrow("ArtikelBez")), ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ"))))
                                        End If

                                    End If
                                Next
                                ' All mapped fields of the row go out in one update, and updated
                                ' rows are counted.
                                sqlup.Execute()
                                intAnzArtikel += 1
                            End If
                        Else
                            Dim sqlIns As New SqlShortInsert("Artikel")
                            If chkAuchNummer.Checked Then
                                ' SET IDENTITY_INSERT applies to the SQL Server session, so it
                                ' runs on the insert's own command to let a mapped identity value
                                ' be stored. It is switched off again after the insert.
                                sqlIns.SqlCmd.CommandText = "SET IDENTITY_INSERT Artikel ON"
                                sqlIns.SqlCmd.ExecuteNonQuery()
                            End If
                            ' The record always gets the current dealer code; HKZ mapping rows are
                            ' skipped below.
                            sqlIns.AddFeldWithValue("HKZ", m_Hkz)
                            Try
                                For Each excelrow As DataRow In LTFelderDt.Rows
                                    Debug.Print("Feld:" & excelrow("ArtikelBez"))
                                    If excelrow("ArtikelBez") = "Langtext" Then
                                        ' Langtext is only collected here and written after the
                                        ' insert, because it needs the stored record.
                                        strLangtext = UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, "")
                                    ElseIf excelrow("ArtikelBez") = "Text1" Then

                                        Dim str As String = CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ"))))
                                        str = UtilString.FlattenString(str, 40)
                                        sqlIns.AddFeldWithValue("Text1", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                        If blnartbeznochnichtgesetzt Then
                                            sqlIns.AddFeldWithValue("Text2", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                            sqlIns.AddFeldWithValue("Text3", UtilString.Left(UtilString.CutBeforeChar(str, vbCrLf), 40))
                                        End If
                                    Else
                                        If excelrow("ArtikelBez") = "HKZ" Then
                                            'HKZ ARtikelfeld nur hinzufügen, wenn über Tastenbedinung auch die Möglichkeit gegeben ist
                                            Continue For
                                        ElseIf UtilString.NZ(excelrow("Typ")) = "Text" Then
                                            strlen = UtilString.NZ(excelrow("Laenge"), "0")
                                            If CDbl(strlen) > 0 Then
                                                sqlIns.AddFeldWithValue(CStr(excelrow("ArtikelBez")), UtilString.Left(CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ")))), CInt(strlen)))
                                            Else
                                                sqlIns.AddFeldWithValue(CStr(excelrow("ArtikelBez")), CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, UtilInt.NZ(excelrow("ExcelSpalte"))).Value, ""), UtilString.NZ(excelrow("Typ")))))
                                            End If

                                        ElseIf UtilString.NZ(excelrow("Typ")) = "Ja/Nein" Then
                                            sqlIns.AddFeldWithValue(CStr(excelrow("ArtikelBez")), ExcelFelderKonvert(UtilBool.NZ(objSheet.Cells(m_lngZeile, excelrow("ExcelSpalte")).Value, CInt(0)), UtilString.NZ(excelrow("Typ"))))
                                        Else
                                            sqlIns.AddFeldWithValue(CStr(excelrow("ArtikelBez")), ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, excelrow("ExcelSpalte")).Value, ""), UtilString.NZ(excelrow("Typ"))))
                                        End If
                                    End If

                                Next

                                ' An error while building or running the insert is shown in a
                                ' message, and the loop goes on with the next row. The counter
                                ' below is raised for this row either way.
                                sqlIns.Execute()
                            Catch ex As Exception
                                MsgBox(ex.ToString)
                            End Try

                            intAnzArtikel += 1
                            Debug.Print("AnzArtikel: " & intAnzArtikel.ToString)
                            If chkAuchNummer.Checked Then
                                sqlIns.SqlCmd.CommandText = "SET IDENTITY_INSERT Artikel OFF"
                                sqlIns.SqlCmd.ExecuteNonQuery()
                            End If
                            ' The new record is looked up again by HKZ and BestellNr and loaded
                            ' before its Langtext is written.
                            If Not UtilString.IsStringLeer(strLangtext) AndAlso Artikel.SchonDa(m_Hkz, BestNummer) Then
                                Artikel.ReadFirst()
                                Artikel.m_ArtikelSatz.Langtext = strLangtext
                                Artikel.EigenenLangTextSchreiben()
                            End If
                        End If
                    End If 'Bestellnummer<>""
                    ' The cursor moves on for every row, whether processed or skipped.
                    m_lngZeile += 1
                End While
            End If
            objSheet = Nothing
            ' Closes the workbook, quits Excel, resets the cursor and reports how many rows were
            ' updated or inserted.
            objApp.ActiveWorkbook.Close()
            objApp.Quit()
            objApp = Nothing
            Me.Cursor = Cursors.Default
            EvrovanMsgBox.Show(intAnzArtikel.ToString & " Datensätze wurden importiert")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ArtikelImportieren()
        ' Pending grid edits are saved first, because the import reads its mapping from the
        ' database.
        DatenSpeichern()
        ExcelTabelleLesenUndImportieren()
    End Sub


    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click

        ' Requires the right to edit articles.
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten")
            Exit Sub

        End If

        ' Stops when a saved Excel field name is missing from the header that was read, or when
        ' nothing has been read or mapped yet.
        If Not CheckFelderPlausi() Then Exit Sub
        ' The confirmation names the current dealer code and defaults to No.
        Dim msgres As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Möchten Sie die ausgewählte Excel Datei in den Händlerbereich: " & m_Hkz & " importieren", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Daten importieren", "Abbrechen", "Import Start")

        If msgres = EvrovanMsgBoxResult.EvrovanYes Then
            ArtikelImportieren()
            ctlHändlerGrid.grdHändler.Refresh_Grid()
        End If
    End Sub

    Private Sub grdImport_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdImport.RowValidating
        ' Each row is written to the database as soon as the grid validates it, not only when
        ' Start is pressed.
        DatenSpeichern()
    End Sub

    Private Sub grdImport_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.CellValidated
        ' Fills the dependent cells from the value just validated.
        grdImportSpaltenBesetzen(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub btnZeileLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeileLoeschen.Click
        ' The Excel field is read before EndEdit. The delete then removes every mapping row of
        ' this schema with that Excel field name, and the grid is reloaded.
        Dim strAktFeld As String = UtilString.NZ(grdImport.Item("colExcelFelder", m_AktZeile).Value)
        grdImport.EndEdit()
        Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp & " AND ExcelBez='" & Replace(strAktFeld, "'", "''") & "'")
        grdImportSetzen()
    End Sub

End Class
