' Lets a user map the header columns of an Excel sheet onto fields of the article tables, store
' each mapping as a named import schema in Artikel_ExcelMitZuweisung, and then import every sheet
' row into Artikel and [Artikel Einkauf]. cbxExcleFelderSetzen reads the header row of the first
' worksheet into m_ExcelFelderDt, and cbxArtikelFelderSetzen derives the list of target fields
' into m_ArtikelFelderDt. Both tables feed combo columns of grdImport, whose rows are the stored
' mapping of the schema in m_ImportTyp. Grid edits are saved through SqlRe_Felder, and the import
' reloads the mapping from the database, so the import saves first. During the import, each data
' row is matched to an article by ISBN or EigeneArtikelNummer and is then updated or inserted,
' together with a supplier row and an optional stock booking. Option Compare Text makes every
' string =, <> and Select Case in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports System.Drawing.Bitmap
Imports BelleTra.Artikel.Allgemein
Imports Microsoft.Office.Interop.Excel.XlHAlign
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' Import form built on VorgabeForm. Its fields carry state between the event handlers: the
''' selected schema, the Excel and article field lists, and the sheet cursors that the Move helpers
''' and the import loop share.
''' </summary>
Public Class Artikel_Import
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    Dim Pfad As String
    Dim m_Hkz As String
    ''' <summary>
    ''' Editable query result behind grdImport. grdImportSetzen replaces it whenever the schema
    ''' changes, and DatenSpeichern writes the grid's DataTable back through it.
    ''' </summary>
    Dim SqlRe_Felder As SqlConnectResult

    ''' <summary>
    ''' Number of the current import schema. All rows of Artikel_ExcelMitZuweisung that share this
    ''' ImportTyp together form one mapping.
    ''' </summary>
    Dim m_ImportTyp As Integer
    ''' <summary>
    ''' Display name of the current schema. grdImport_RowEnter copies it into new grid rows.
    ''' </summary>
    Dim m_ImportBezeichnung As String

    ''' <summary>
    ''' Current sheet row. The Move helpers and ExcelTabelleLesenUndImportieren all read and advance
    ''' this shared cursor.
    ''' </summary>
    Dim m_lngZeile As Integer
    ''' <summary>
    ''' Current sheet column. The header helpers use it, and the import loop reuses it for the ISBN
    ''' column.
    ''' </summary>
    Dim m_lngSpalte As Integer

    ''' <summary>
    ''' Header cells of the selected Excel file, one row per column, holding the header text
    ''' (Feldname) and its 1-based column number (Spalte).
    ''' </summary>
    Dim m_ExcelFelderDt As New DataTable
    ''' <summary>
    ''' Target fields with type and length, built by GetArtikelFelderDt. It is used for the auto
    ''' mapping and to fill colTyp and colLaenge.
    ''' </summary>
    Dim m_ArtikelFelderDt As New DataTable
    ''' <summary>
    ''' Becomes True once at least one header cell has been read. Grid clicks and the auto mapping
    ''' check this flag.
    ''' </summary>
    Dim m_FelderEingelesen As Boolean = False

    ''' <summary>
    ''' Grid row that btnZeileLoeschen_Click deletes. CellClick sets it, and so does RowEnter when
    ''' it stamps a new row.
    ''' </summary>
    Dim m_AktZeile As Integer

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Row 1 is the header row, the same row that MoveFirstSP and MoveLastSP read.
    ''' </summary>
    Private Sub MoveÜberschrift()
        m_lngZeile = 1
    End Sub

    ''' <summary>
    ''' Finds the first data row, which is the row after the first one with text in column A. With
    ''' the header in row 1, the loop never runs and the result is 2. With rows 1 and 2 empty and
    ''' the header in row 3, the result is 4.
    ''' </summary>
    Private Sub MoveFirst(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        m_lngZeile = 1

        ' The loop has no upper bound. A sheet whose column A is empty all the way down keeps it
        ' going row after row.
        Do While UtilString.NZ(objSheet.Cells(m_lngZeile, 1).Value, "") = ""
            m_lngZeile = m_lngZeile + 1
        Loop
        m_lngZeile = m_lngZeile + 1
    End Sub

    Private Sub MoveNext(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        m_lngZeile = m_lngZeile + 1
    End Sub

    ''' <summary>
    ''' Advances m_lngZeile to the last row that still has text in column A, counting on from
    ''' whatever row the cursor holds at the call. Row-by-row COM reads are slow, so the count is
    ''' shown in a FortschrittAnzeige every 100 rows.
    ''' </summary>
    Private Sub MoveLast(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        Dim fa As New FortschrittAnzeige("Anzahl Datensätze wird ermittelt", False)
        fa.Show()

        ' The loop checks the next row before stepping. It therefore stops on the last filled row
        ' rather than on the first empty one.
        Do While UtilString.NZ(objSheet.Cells(m_lngZeile + 1, 1).Value, "") <> ""
            m_lngZeile = m_lngZeile + 1
            If m_lngZeile Mod 100 = 0 Then
                fa.setAktText(String.Format("Ermittelt bisher: {0} Datensätze", m_lngZeile))
            End If
        Loop

        fa.Close()
    End Sub

    ''' <summary>
    ''' Moves to the first column with a header text in row 1, skipping empty leading columns.
    ''' </summary>
    Private Sub MoveFirstSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        m_lngSpalte = 1

        Do While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") = ""
            m_lngSpalte = m_lngSpalte + 1
        Loop
    End Sub
    Private Sub MoveNextSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        m_lngSpalte = m_lngSpalte + 1
    End Sub

    ''' <summary>
    ''' Leaves m_lngSpalte on the first empty header cell, counting from column A. With headers in A
    ''' to D, the result is 5. With A empty, the result is 1.
    ''' </summary>
    Private Sub MoveLastSP(ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet)
        m_lngSpalte = 1
        objSheet.Cells(1, m_lngSpalte).ToString()
        Do While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") <> ""
            m_lngSpalte = m_lngSpalte + 1
        Loop
    End Sub

    ''' <summary>
    ''' Checks that every Excel field named in the grid still exists among the headers just read.
    ''' Rows whose colExcelFelder is Nothing, such as the grid's new row, pass the check. The first
    ''' unknown name shows a message and makes the result False. The result is also False when the
    ''' grid is empty or no headers were read, so Start_Click cannot import without both.
    ''' </summary>
    Private Function CheckFelderPlausi() As Boolean
        Dim Check As Boolean = True

        If grdImport.RowCount > 0 AndAlso m_ExcelFelderDt.Rows.Count > 0 Then
            For Each row As DataGridViewRow In grdImport.Rows
                ' Check is reset for each grid row, so after the loop it reflects the first
                ' failing row, or True if none failed.
                Check = False
                For Each Excelrow As DataRow In m_ExcelFelderDt.Rows
                    If row.Cells("colExcelFelder").Value Is Nothing OrElse row.Cells("colExcelFelder").Value = Excelrow("FeldName").ToString() Then
                        Check = True
                        Exit For
                    End If
                Next
                If Check = False Then
                    EvrovanMsgBox.Show("Achtung der gespeicherte Feldname: " & row.Cells("colExcelFelder").Value & " ist nicht mehr in der Exceldatei vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Exit For
                End If
            Next
        Else
            Check = False
        End If

        Return Check
    End Function

    ''' <summary>
    ''' Opens the chosen workbook through Excel automation, reads the header row of the first
    ''' worksheet into m_ExcelFelderDt, closes Excel, and then refreshes grdImport so its Excel
    ''' field combo offers the new headers.
    ''' </summary>
    Public Sub cbxExcleFelderSetzen()
        m_FelderEingelesen = False
        If UtilString.IsStringLeer(tbxDateiname.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Excel Datei angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Dim i As Long
        Dim maxI As Long
        Dim objexcel As Microsoft.Office.Interop.Excel.Application

        Dim objworkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet
        Try
            ' Late-bound creation of the Excel COM server. If Excel cannot be started, the
            ' exception text is shown and nothing is read.
            objexcel = CreateObject("Excel.Application")
        Catch ex As Exception
            objexcel = Nothing
            MsgBox(ex.ToString())
            Exit Sub
        End Try
        objworkbook = objexcel.Workbooks.Open(tbxDateiname.Text)
        objsheet = objworkbook.Worksheets(1)
        objexcel.Visible = False

        i = 1
        ' MoveLastSP gives maxI as the first empty header column, and MoveFirstSP then sets the
        ' start column. For headers in A to D: maxI is 5, i runs from 1 to 4, and four rows are
        ' added, for columns 1 to 4. If the headers do not start in column A, maxI is 1 and no
        ' fields are read.
        MoveLastSP(objsheet)
        maxI = m_lngSpalte
        MoveFirstSP(objsheet)
        MoveFirst(objsheet)
        ' Clear removes only the rows. The column check below adds the two columns just once, on
        ' the first call.
        m_ExcelFelderDt.Clear()
        If m_ExcelFelderDt.Columns.Count <> 2 Then
            m_ExcelFelderDt.Columns.Add("Feldname", GetType(String))
            m_ExcelFelderDt.Columns.Add("Spalte", GetType(Integer))
        End If
        Do While i <> maxI
            ' Each header text is stored with its column number. The import later reads cells by
            ' this number, through ExcelSpalte.
            m_ExcelFelderDt.Rows.Add(New Object() {UtilString.NZ(objsheet.Cells(1, m_lngSpalte).Value, ""), m_lngSpalte})
            MoveNextSP(objsheet)
            i = i + 1
            If Not m_FelderEingelesen Then
                m_FelderEingelesen = True
            End If
        Loop


        objsheet = Nothing
        objexcel.ActiveWorkbook.Close()
        objexcel.Quit()
        objexcel = Nothing

        ' The grid is first bound to the ImportTyp=999 query before the Excel combo column gets
        ' its new list. It is then bound again to the rows of the current schema.
        If Not m_ExcelFelderDt Is Nothing Then
            grdImportSetzen(True)
            Me.grdImport.SetColumnMCComboBox("colExcelFelder", False, m_ExcelFelderDt, "Feldname", 420, New Integer() {180, 80})
            grdImportSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Maps the DataType name of a column to the type words that ExcelFelderKonvert understands. A
    ''' name that matches no case is returned unchanged, and ExcelFelderKonvert then converts such a
    ''' value to 0.
    ''' </summary>
    Private Function GetFeldArt(ByVal art As String) As String
        art = UtilString.NZ(art)
        Dim FeldArt As String = art
        ' Under Option Compare Text, "System.Int32" matches "System.int32". A "System.Byte" column
        ' matches the first Case and becomes GanzeZahl.
        Select Case art
            Case "System.int32", "System.int16", "System.Byte"
                FeldArt = "GanzeZahl"
            Case "System.float", "System.double", "System.single"
                FeldArt = "KommaZahl"
            Case "System.string"
                FeldArt = "Text"
            Case "System.byte"
                FeldArt = "Zeichen"
            Case "System.Date", "System.DateTime"
                FeldArt = "Datum"
            Case "System.boolean"
                FeldArt = "Ja/Nein"
        End Select

        Return FeldArt
    End Function

    ''' <summary>
    ''' Builds the target field list from the columns of a query result: field name, type word from
    ''' GetFeldArt, and maximum length. The first row stays empty. The result is also kept in
    ''' m_ArtikelFelderDt for the auto mapping and the grid.
    ''' </summary>
    Private Function GetArtikelFelderDt(ByVal dtArtikel As DataTable) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Feldname", GetType(String))
        dt.Columns.Add("Art", GetType(String))
        dt.Columns.Add("Laenge", GetType(String))
        dt.Rows.Add(New Object(2) {}) 'Eine Zeile für die Nummer einfügen

        Dim Laenge As Integer
        For Each Column As DataColumn In dtArtikel.Columns
            ' The condition is true for BestellNr, Rabatt, MinBestellMenge, HauptLieferant,
            ' Einkauf_EK and ListenEK. Their lengths come from [Artikel Einkauf], and every other
            ' column takes its length from Artikel. Einkauf_EK is an alias of the column EK, so
            ' its length is looked up under that name.
            If Not (Column.ColumnName <> "BestellNr" AndAlso Column.ColumnName <> "Rabatt" AndAlso
            Column.ColumnName <> "MinBestellMenge" AndAlso Column.ColumnName <> "HauptLieferant" AndAlso
            Column.ColumnName <> "Einkauf_EK") OrElse (Column.ColumnName = "ListenEK") Then
                If Column.ColumnName = "Einkauf_EK" Then
                    Laenge = UtilInt.NZ(Daten.Allgemeines.GetFeldLängeFromTable("EK", "Artikel Einkauf"), 0)
                Else
                    Laenge = UtilInt.NZ(Daten.Allgemeines.GetFeldLängeFromTable(Column.ColumnName, "Artikel Einkauf"), 0)
                End If
            Else
                Laenge = UtilInt.NZ(Daten.Allgemeines.GetFeldLängeFromTable(Column.ColumnName, "Artikel"), 0)
            End If

            dt.Rows.Add(New Object() {Column.ColumnName, GetFeldArt(Column.DataType.ToString), Laenge})
        Next
        m_ArtikelFelderDt = dt
        Return dt
    End Function

    ''' <summary>
    ''' Fills the article field combo column. TOP 1 is enough because only the column list of the
    ''' result matters. The select list fixes the names that mappings can use, for example the
    ''' aliases Einkauf_EK and Einkauf_ListenEK. If the query fails, the error text is shown and the
    ''' combo column is left unset.
    ''' </summary>
    Private Sub cbxArtikelFelderSetzen()
        Try
            Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT TOP 1 [Artikel Einkauf].BestellNr, [Artikel Einkauf].Rabatt,[Artikel Einkauf].MinBestellMenge, [Artikel Einkauf].HauptLieferant,[Artikel Einkauf].Ek AS Einkauf_EK,[Artikel Einkauf].ListenEK as Einkauf_ListenEK, Artikel.* From Artikel Left Join [Artikel Einkauf] ON (Artikel.ArtikelIdent=[Artikel Einkauf].Artikelident) WHere Isnull(ISBN,'')<>''", False)
            grdImport.SetColumnMCComboBox("colArtikelFelder", False, GetArtikelFelderDt(dt), "Feldname", 420, New Integer() {180, 80, 50})
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the Excel file. FilterIndex is 1-based, so 2 preselects the .xlsx filter.
    ''' The path is written to tbxDateiname only when the dialog ends with OK.
    ''' </summary>
    Private Sub OrdnerWählen()
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Filter = "Excel Dateien (*.xls)|*.xls|Excel Dateien (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            tbxDateiname.Text = openFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Writes the grid's mapping rows back to Artikel_ExcelMitZuweisung. EndEdit first commits the
    ''' row being edited into the DataTable, so that row is included in the save.
    ''' </summary>
    Private Sub DatenSpeichern()
        bSource.EndEdit()

        If (bSource.DataSource Is Nothing) Then
            Return
        End If
        SqlRe_Felder.DataTable = bSource.DataSource

        SqlRe_Felder.SaveChanges()
    End Sub

    ''' <summary>
    ''' Loads the mapping rows of the current schema into grdImport. With GridLeerSetzen, it loads
    ''' the single row of the ImportTyp=999 query instead. With no schema selected, SqlRe_Felder is
    ''' cleared and the grid is left as it was.
    ''' </summary>
    Private Sub grdImportSetzen(Optional ByVal GridLeerSetzen As Boolean = False)
        If UtilInt.NumLeer(m_ImportTyp) Then
            SqlRe_Felder = Nothing
            Exit Sub
        End If

        If (GridLeerSetzen) Then
            SqlRe_Felder = ArtikelConnect.SqlConnector.GetDataEdit("SELECT Top 1 *  FROM ARtikel_ExcelMitZuweisung WHERE ImportTyp=999")
        Else
            SqlRe_Felder = ArtikelConnect.SqlConnector.GetDataEdit("SELECT * FROM ARtikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp)
        End If


        If SqlRe_Felder Is Nothing Then
            grdImport.DataSource = Nothing
            Exit Sub
        End If
        ' Only the columns defined on the grid are shown, so query columns do not add grid columns
        ' of their own.
        grdImport.AutoGenerateColumns = False

        bSource.DataSource = SqlRe_Felder.DataTable
        grdImport.DataSource = bSource.DataSource
        bNavImport.BindingSource = bSource
    End Sub

    ''' <summary>
    ''' Fills the supplier list, the target fields and the schema list. The data fields stay
    ''' disabled until Quell_Pfad_Suchen_Click has read an Excel file. The factor controls end up
    ''' hidden, and the four block checkboxes start disabled.
    ''' </summary>
    Private Sub Artikel_Import_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblFaktor.Visible = True
        Faktor.Visible = True

        LoadcmbLieferant()
        cbxArtikelFelderSetzen()
        ImportcbxSetzen()
        chkArtikelAkt.Checked = True
        cboImportType.Enabled = False
        lblFaktor.Visible = False
        Faktor.Visible = False
        Dim Excel As New ExcelCon
        If Excel.CheckExcel = False Then
        End If
        FelderEnabledSetzen("Daten", False)

        chkBlockierenFelderSetzen.Checked = False
        chkFelderEnabledSetzen()
    End Sub

    ''' <summary>
    ''' Each schema is stored as several mapping rows that repeat ImportTyp and Bezeichnung. GROUP
    ''' BY turns these into one combo entry per schema. Setting DataSource can change the selection
    ''' and so run cboImportType_SelectedIndexChanged, which overwrites m_ImportTyp.
    ''' </summary>
    Private Sub ImportcbxSetzen()
        Dim SQL As String = "SELECT ImportTyp, Bezeichnung FROM Artikel_ExcelMitZuweisung GROUP By ImportTyp,Bezeichnung"
        cboImportType.DataSource = ArtikelConnect.SqlConnector.GetData(SQL, False)
        cboImportType.DisplayMember = "Bezeichnung"
        cboImportType.ValueMember = "ImportTyp"
    End Sub

    ''' <summary>
    ''' Deletes every mapping row of the selected schema, then reloads the combo and the grid. A
    ''' schema number of 0 or empty is rejected before the confirmation prompt.
    ''' </summary>
    Private Sub btnImportLöschen_Click(sender As System.Object, e As System.EventArgs) Handles btnImportLöschen.Click
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)

        If UtilInt.NumLeer(m_ImportTyp) Then
            EvrovanMsgBox.Show("Es wurde kein Importschema gewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Möchten Sie das aktulle Importschema löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Import löschen", "nicht löschen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            ArtikelConnect.SqlConnector.RunSql("DELETE FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp, True, True, 30)
            ImportcbxSetzen()
            cboImportType.Text = ""
            grdImportSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Creates a new schema under a unique name. Its number is the highest stored ImportTyp plus
    ''' one, so with schemas 1, 2 and 5 the new one is 6. Optionally, a mapping row is created for
    ''' each Excel header, and the article field with the same name is filled in.
    ''' </summary>
    Private Sub ImportSchemaAnlegen()
        Dim Bez As String = EvrovanEingabeBox.Show("Importbezeichnung", "Bitte Wert eingeben", "")
        Dim tmpImportTyp As Integer

        If UtilString.IsStringLeer(Bez) Then
            EvrovanMsgBox.Show("Es wurde keine Bezeichnung angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        ' The name is checked case-insensitively against all stored schemas. Quotes are doubled,
        ' so a name containing ' still forms a valid SQL literal.
        If Not UtilString.IsStringLeer(ArtikelConnect.SqlConnector.DLookUp("Bezeichnung", "Artikel_ExcelMitZuweisung", "Bezeichnung='" & Bez.Replace("'", "''") & "'")) Then
            EvrovanMsgBox.Show("Die von Ihnen eingegebene Bezeichnung ist schon vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        m_ImportTyp = UtilInt.NZ(ArtikelConnect.SqlConnector.DMax("ImportTyp", "Artikel_ExcelMitZuweisung", "")) + 1
        m_ImportBezeichnung = Bez

        If EvrovanMsgBox.Show("Sollten die Excel Spalten die gleichen Bezeichnung haben, wie die Spalten in der Artikeltabelle, können diese jetzt automatisch zugeordnet werden", EvrovanMsgBoxStyle.ButtonYesNo, "Auomatische Zurordnung starten", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' The auto mapping needs headers already read. Without them, nothing is inserted, the
            ' schema has no rows, and so it does not appear in the GROUP BY list.
            If Me.m_FelderEingelesen = True AndAlso Not m_ExcelFelderDt Is Nothing AndAlso m_ExcelFelderDt.Rows.Count > 0 Then
                For Each Zeile As DataRow In m_ExcelFelderDt.Rows
                    ' HKZ headers get no mapping row. Under Option Compare Text this also covers
                    ' "hkz".
                    If Zeile("FeldName") <> "HKZ" Then
                        Dim Sql As New SqlShortInsert("Artikel_ExcelMitZuweisung")

                        Sql.AddFeldWithValue("Bezeichnung", Bez)
                        Sql.AddFeldWithValue("ImportTyp", m_ImportTyp)
                        Sql.AddFeldWithValue("ExcelBez", Zeile("FeldName"))
                        Sql.AddFeldWithValue("ExcelSpalte", Zeile("Spalte"))

                        Sql.Execute()
                    End If
                Next

                ' In a second pass, each stored header name is matched against the target field
                ' names. On a match, the row gets ArtikelBez, Typ and Laenge of that field.
                ' Headers without a matching field keep an empty ArtikelBez, and the import
                ' ignores such rows.
                Dim ExcelImportFelderBezeichnungen As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT ExcelBez FROM Artikel_ExcelMitZuweisung WHERE Bezeichnung='" & Bez.Replace("'", "''") & "'", False)
                For Each row As DataRow In ExcelImportFelderBezeichnungen.Rows
                    For Each ArtRow As DataRow In m_ArtikelFelderDt.Rows
                        If UtilString.NZ(row("ExcelBez"), "") = UtilString.NZ(ArtRow("FeldName"), "") And UtilString.NZ(ArtRow("FeldName"), "") <> "HKZ" Then
                            Dim Sql As New SqlShortUpdate("Artikel_ExcelMitZuweisung", "Bezeichnung='" & Bez.Replace("'", "''") & "' AND ExcelBez='" & UtilString.NZ(row("ExcelBez"), "").Replace("'", "''") & "'")
                            Sql.AddFeldWithValue("ArtikelBez", ArtRow("FeldName"))
                            Sql.AddFeldWithValue("Typ", ArtRow("Art"))
                            Sql.AddFeldWithValue("Laenge", ArtRow("Laenge"))
                            Sql.Execute()
                            Exit For
                        End If
                    Next

                Next

            End If
        Else
            ' Without the auto mapping, a single row with only the number and the name is stored,
            ' so the schema still shows up in the list.
            ArtikelConnect.SqlConnector.RunSql("INSERT INTO Artikel_ExcelMitZuweisung (ImportTyp,Bezeichnung) Values (" & m_ImportTyp & ",'" & Bez.Replace("'", "''") & "')", True, True, 30)
        End If

        ' ImportcbxSetzen can overwrite m_ImportTyp through the SelectedIndexChanged handler. The
        ' new number is therefore saved here and restored before it is selected.
        tmpImportTyp = m_ImportTyp
        ImportcbxSetzen()
        m_ImportTyp = tmpImportTyp
        cboImportType.SelectedValue = m_ImportTyp
        grdImportSetzen()
    End Sub

    Private Sub btnImportDazu_Click(sender As System.Object, e As System.EventArgs) Handles btnImportDazu.Click
        ImportSchemaAnlegen()
    End Sub

    ''' <summary>
    ''' Takes over the number and name of the schema selected in the combo and loads its mapping
    ''' rows.
    ''' </summary>
    Private Sub SchemaAusgewählt()
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)
        m_ImportBezeichnung = UtilString.NZ(cboImportType.Text)
        grdImportSetzen()
    End Sub

    Private Sub cboImportType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboImportType.SelectedIndexChanged
        m_ImportTyp = UtilInt.NZ(cboImportType.SelectedValue)
        m_ImportBezeichnung = UtilString.NZ(cboImportType.Text)
        grdImportSetzen()
    End Sub

    ''' <summary>
    ''' After a file is chosen, optionally reads its headers. If no schema exists yet, one is
    ''' created at once. Otherwise the first schema is selected and loaded. Only then are the data
    ''' fields enabled.
    ''' </summary>
    Private Sub Quell_Pfad_Suchen_Click(sender As System.Object, e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        OrdnerWählen()
        If EvrovanMsgBox.Show("Felder der Tabelle jetzt einlesen", EvrovanMsgBoxStyle.ButtonYesNo, "Felder einlesen", "Abbrechen", "Excel Tabelle lesen") = EvrovanMsgBoxResult.EvrovanYes Then
            cbxExcleFelderSetzen()

            If UtilInt.NZ(cboImportType.Items.Count, 0) = 0 Then
                EvrovanMsgBox.Show("Es wurde noch kein Import Schema angegelegt - Anlage erfolgt jetzt", EvrovanMsgBoxStyle.ButtonOKOnly, "Felder einlesen", "Abbrechen", "Import Schema anlegen")
                ImportSchemaAnlegen()
            Else
                If Not (cboImportType.DataSource Is Nothing) Then
                    cboImportType.SelectedIndex = 0
                    SchemaAusgewählt()
                End If
            End If
            FelderEnabledSetzen("Daten", True)
        End If
    End Sub

    Private Sub grdImport_Leave(sender As Object, e As System.EventArgs) Handles grdImport.Leave
    End Sub

    ''' <summary>
    ''' A row with no ImportTyp, such as a row the user has just started, gets the current schema's
    ''' number and name. When it is saved, it then belongs to that schema.
    ''' </summary>
    Private Sub grdImport_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.RowEnter
        If UtilInt.NZ(grdImport.Item("ImportTyp", e.RowIndex).Value, 0) = 0 AndAlso m_ImportTyp > 0 Then
            m_AktZeile = e.RowIndex
            grdImport.Item("ImportTyp", e.RowIndex).Value = m_ImportTyp
            grdImport.Item("colBezeichnung", e.RowIndex).Value = m_ImportBezeichnung
        End If
    End Sub

    ''' <summary>
    ''' Fills the dependent cells after the user picks a field. An Excel field sets colSpalte from
    ''' m_ExcelFelderDt, for example header "Preis" in column 3 gives 3. An article field sets
    ''' colTyp and colLaenge from m_ArtikelFelderDt. The loops do not stop at a match, so with
    ''' duplicate names the last one wins.
    ''' </summary>
    Private Sub grdImportSpaltenBesetzen(ByVal SpaltenIndex As Integer, ByVal ZeilenIndex As Integer)
        Dim Vorhanden As Boolean = False

        If grdImport.Columns(SpaltenIndex).Name = "colExcelFelder" AndAlso Not UtilString.IsStringLeer(grdImport.Item("colExcelFelder", ZeilenIndex).Value) Then
            For Each Zeile As DataRow In m_ExcelFelderDt.Rows
                If Zeile("Feldname").ToString() = grdImport.Item("colExcelFelder", ZeilenIndex).Value Then
                    grdImport.Item("colSpalte", ZeilenIndex).Value = UtilInt.NZ(Zeile("Spalte").ToString())
                    Vorhanden = True
                End If
            Next
            ' A name missing from the headers read suggests that the schema was built for a
            ' different file layout.
            If Vorhanden = False Then
                EvrovanMsgBox.Show("Die ausgewählte Spalte konnte in der Excle Tabelle nicht gefunden werden. Eventuell haben Sie das falsch Schema zum Einlesen gewähl", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        ElseIf grdImport.Columns(SpaltenIndex).Name = "colArtikelFelder" AndAlso Not UtilString.IsStringLeer(grdImport.Item("colArtikelFelder", ZeilenIndex).Value) Then
            For Each Zeile As DataRow In m_ArtikelFelderDt.Rows
                If Zeile("Feldname").ToString() = grdImport.Item("colArtikelFelder", ZeilenIndex).Value Then
                    grdImport.Item("colTyp", ZeilenIndex).Value = UtilString.NZ(Zeile("Art").ToString())
                    grdImport.Item("colLaenge", ZeilenIndex).Value = UtilInt.NZ(Zeile("Laenge"), 0)
                End If
            Next

        End If
    End Sub

    Private Sub grdImport_CellValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdImport.CellValidating

    End Sub

    ''' <summary>
    ''' Grid clicks only record the row. Before any headers have been read, a message is shown and
    ''' the row is not recorded.
    ''' </summary>
    Private Sub grdImport_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.CellClick
        If Not Me.m_FelderEingelesen Then
            EvrovanMsgBox.Show("Bitte wählen Sie zuerst die zu importierende Exceltabelle aus", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        m_AktZeile = e.RowIndex
    End Sub

    ''' <summary>
    ''' Converts a cell value according to the stored type word. KommaZahl swaps "." for "," before
    ''' the number conversion, so "12.50" arrives as "12,50". An unknown type word gives 0. With no
    ''' type word, the raw value is returned, or 0 if it is empty.
    ''' </summary>
    Private Function ExcelFelderKonvert(ByVal objsheetCelle As Object, ByVal Feldart As String) As Object
        If Not UtilString.IsStringLeer(Feldart) Then
            Select Case Feldart
                Case "Text", "Zeichen"
                    Return UtilString.NZ(objsheetCelle)
                Case "GanzeZahl"
                    Return UtilInt.NZ(objsheetCelle)
                Case "KommaZahl"
                    Return UtilDouble.NZ(Replace(objsheetCelle, ".", ","))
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
    ''' True when [Artikel Einkauf] already holds a row for this article and supplier. This decides
    ''' between update and insert of the supplier row.
    ''' </summary>
    Private Function SchonDa_Einkauf(ByVal ArtikelIdent As Integer, ByVal LieferantNr As Integer) As Boolean
        Return Not UtilInt.NumLeer(SQLConnect.DLookUp("ArtikelIdent", "[Artikel Einkauf]", "ArtikelIdent=" & ArtikelIdent & " AND LieferantNr=" & LieferantNr))
    End Function

    ''' <summary>
    ''' Looks up the ArtikelIdent of an existing article. Hyphens and spaces are stripped from the
    ''' ISBN first, so "978-3-16 148410-0" is searched as "9783161484100". The ISBN takes
    ''' precedence, EigeneArtikelNummer is used only when the ISBN is empty, and the result is 0
    ''' when both are empty.
    ''' </summary>
    Private Function SchonDa(ByVal ISBN As String, ByVal EigeneArtikelNummer As String) As Integer
        ISBN = ISBN.Replace("-", "")
        ISBN = ISBN.Replace(" ", "")
        If Not UtilString.IsStringLeer(ISBN) Then
            Return UtilInt.NZ(SQLConnect.DLookUp("ArtikelIdent", "Artikel", "ISBN='" & ISBN.Replace("'", "''") & "'"))

        ElseIf Not UtilString.IsStringLeer(EigeneArtikelNummer) Then
            Return UtilInt.NZ(SQLConnect.DLookUp("ArtikelIdent", "Artikel", "EigeneArtikelNummer='" & EigeneArtikelNummer.Replace("'", "''") & "'"))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Lists addresses of Gruppe 3 that have a SuchName, plus a "&lt;Bitte wählen&gt;" entry with
    ''' number 0. UNION removes duplicates, so that entry appears once even though it is selected
    ''' for every Adressen row. Preselecting 0 forces a choice, because the import rejects supplier
    ''' 0.
    ''' </summary>
    Private Sub LoadcmbLieferant()
        cmbLieferant.DataSource = SQLConnect.GetData("SELECT Nummer, SuchName From Adressen WHERE Gruppe = 3 AND isNull(Suchname,'')<>'' " & _
                                                            "Union Select 0 as Nummer,'<Bitte wählen>' as SuchName From Adressen  ORDER BY Adressen.SuchName", False)
        cmbLieferant.DisplayMember = "SuchName"
        cmbLieferant.ValueMember = "Nummer"
        cmbLieferant.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' obj is late-bound, so the same code serves the SqlShortUpdate and the SqlShortInsert for
    ''' Artikel. The four block flags come only from the checkboxes, and only when the master
    ''' checkbox is set. The import loop skips mappings for these fields.
    ''' </summary>
    Private Sub BlockierenFelderVerarbeiten(ByRef obj)
        If chkBlockierenFelderSetzen.Checked Then
            obj.AddFeldWithValue("Matchcode_Blockieren", UtilBool.NZ(chkMatch_BLock.Checked))
            obj.AddFeldWithValue("VK_Blockieren", UtilBool.NZ(chkVK_BLock.Checked))
            obj.AddFeldWithValue("Verlag_Blockieren", UtilBool.NZ(chkVerlag_BLock.Checked))
            obj.AddFeldWithValue("Warengruppe_Blockieren", UtilBool.NZ(chkWarengruppe_BLock.Checked))
        End If
    End Sub

    ''' <summary>
    ''' Runs the import. It reads every data row of the first worksheet, writes each mapped cell
    ''' into the article or supplier statement, executes them, and books stock when a Bestand column
    ''' is mapped. Optionally it then divides prices by VerpackEinh and starts the publisher
    ''' assignment.
    ''' </summary>
    Private Sub ExcelTabelleLesenUndImportieren()
        If UtilString.IsStringLeer(tbxDateiname.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Excel Datei angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        ' The "<Bitte wählen>" entry has value 0, which the NumLeer check below rejects.
        Dim LieferantNr As Integer = cmbLieferant.SelectedValue

        If UtilInt.NumLeer(LieferantNr) Then
            EvrovanMsgBox.Show("Es wurde kein Lieferant angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Dim i As Long
        Dim maxI As Long
        Dim objexcel As Object = Nothing
        Dim objworkbook As Microsoft.Office.Interop.Excel.Workbook
        Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim Schreiben As Boolean = True
        Me.Cursor = Cursors.WaitCursor
        Try
            objexcel = CreateObject("Excel.Application")
        Catch ex As Exception
            objexcel = Nothing
            MsgBox(ex.ToString())
            Exit Sub
        End Try
        Try
            objworkbook = objexcel.Workbooks.Open(tbxDateiname.Text)
            objsheet = objworkbook.Worksheets(1)

            i = 1
            ' maxI becomes the last row with text in column A. MoveFirst then puts the cursor on
            ' the first data row. With a header in row 1 and data in rows 2 to 101, rows 2 to 101
            ' are processed.
            MoveLast(objsheet)
            maxI = m_lngZeile
            MoveFirst(objsheet)

            Dim anzImportError As Integer = 0
            Dim anzArtikelErstellt As Integer = 0
            Dim OK As Boolean = False
            Dim ISBN As String = ""
            Dim EigeneArtikelNummer As String = ""

            Dim AnzArtikel As Integer = 0
            ' The mapping is read from the database, not from the grid. This is why
            ' ArtikelImportieren saves the grid first.
            Dim ImportDatensatzSC As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp, True)
            Dim ZeichenSchneiden As String = ""
            Dim ArtikelIdent As Integer = 0
            Dim Bestand As Double = 0
            Dim TitelNr As String = ""

            If ImportDatensatzSC.Rows.Count > 0 Then
                Dim Spalte As Integer = 0
                Dim ZeileEigeneArtNummer As Integer = -1
                ' Set when any mapping targets VerpackEinh. It enables the price division after
                ' the loop.
                Dim chkMinuteEntschlüsslung As Boolean = False

                ' Taken before any writes. After the loop, it selects the articles changed during
                ' this import through LastUpdate.
                Dim Startzeit As Date = Now()
                For Each Row As DataRow In ImportDatensatzSC.Rows
                    If Not Row("ArtikelBez") Is DBNull.Value Then
                        If Not chkMinuteEntschlüsslung AndAlso Row("ArtikelBez") = "VerpackEinh" Then
                            chkMinuteEntschlüsslung = True
                            Exit For
                        End If
                    End If
                Next

                Dim fa As New FortschrittAnzeige("Datensätze werden importiert", False)

                Try
                    ' A row count too large for CInt is ignored here, and the progress bar then
                    ' keeps its default maximum.
                    fa.MaxValue = CInt(maxI)
                Catch ex As Exception

                End Try
                fa.Show()
                ' The loop runs inclusively up to maxI, and m_lngZeile is advanced at the end of
                ' each pass.
                Do While Not m_lngZeile > maxI
                    fa.CurrentValue = m_lngZeile

                    ' Bestand, OK and TitelNr are reset for every row, so values from the previous
                    ' row are not reused.
                    Bestand = 0
                    OK = False
                    TitelNr = ""
                    ' The ISBN column is looked up again for each row and stored in m_lngSpalte.
                    ' The cell text is cut to 20 characters, and the EigeneArtikelNummer to 15.
                    m_lngSpalte = UtilInt.NZ(ArtikelConnect.SqlConnector.DLookUp("ExcelSpalte", "Artikel_ExcelMitZuweisung", "ArtikelBez = 'ISBN' AND ImportTyp=" & m_ImportTyp), 0)
                    If m_lngZeile <> 0 And m_lngSpalte <> 0 Then ISBN = UtilString.Left(UtilString.NZ(objsheet.Cells(m_lngZeile, m_lngSpalte).Value, ""), 20)
                    ZeileEigeneArtNummer = UtilInt.NZ(ArtikelConnect.SqlConnector.DLookUp("ExcelSpalte", "Artikel_ExcelMitZuweisung", "ArtikelBez = 'EigeneArtikelNummer' AND ImportTyp=" & m_ImportTyp), 0)
                    If ZeileEigeneArtNummer <> 0 Then EigeneArtikelNummer = UtilString.Left(UtilString.NZ(objsheet.Cells(m_lngZeile, ZeileEigeneArtNummer).Value, ""), 15)

                    ' Rows without an ISBN and without an EigeneArtikelNummer are skipped
                    ' completely, including their stock.
                    If ISBN <> "" OrElse EigeneArtikelNummer <> "" Then
                        ArtikelIdent = SchonDa(ISBN, EigeneArtikelNummer)

                        ' Existing article path. When chkArtikelAkt is unchecked, nothing is
                        ' written and the row is not counted. Bestand also stays 0, so no stock is
                        ' booked.
                        If Not UtilInt.NumLeer(ArtikelIdent) Then
                            Dim SqlArtikel As SqlShortUpdate
                            If chkArtikelAkt.Checked Then
                                If Not UtilString.IsStringLeer(ISBN) Then
                                    SqlArtikel = New SqlShortUpdate("Artikel", "ISBN='" & ISBN.Replace("'", "''") & "'")
                                Else
                                    SqlArtikel = New SqlShortUpdate("Artikel", "EigeneArtikelNummer='" & EigeneArtikelNummer.Replace("'", "''") & "'")
                                End If

                                BlockierenFelderVerarbeiten(SqlArtikel)

                                ' Declared as Object, so one variable can hold either the update
                                ' or the insert for [Artikel Einkauf].
                                Dim Sql As Object


                                ' An existing supplier row is updated by article and supplier.
                                ' Otherwise a new row is started with both keys. Either way, both
                                ' date fields are set to now.
                                If SchonDa_Einkauf(ArtikelIdent, LieferantNr) Then
                                    Sql = New SqlShortUpdate("Artikel Einkauf", "ArtikelIdent=" & ArtikelIdent & " AND LieferantNr=" & LieferantNr)
                                    Sql.AddFeldWithValue("LetztEKDatum", Now())
                                    Sql.AddFeldWithValue("LetzterEintrag", Now())
                                Else
                                    Sql = New SqlShortInsert("Artikel Einkauf")
                                    Sql.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
                                    Sql.AddFeldWithValue("LieferantNr", LieferantNr)

                                    Sql.AddFeldWithValue("LetztEKDatum", Now())
                                    Sql.AddFeldWithValue("LetzterEintrag", Now())
                                End If

                                ' Sends each mapped field to its target. Bestand goes only to the
                                ' stock booking. The five purchase fields go to [Artikel Einkauf],
                                ' and the two aliases are written as EK and ListenEK. Fields the
                                ' code sets itself, or takes from checkboxes, are skipped.
                                ' Everything else goes to Artikel.
                                For Each Felder As DataRow In ImportDatensatzSC.Rows
                                    If Not Felder("ArtikelBez") Is DBNull.Value Then

                                        If Felder("ArtikelBez") = "Bestand" Then
                                            Bestand = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ")))
                                        ElseIf ((Felder("ArtikelBez") = "BestellNr" OrElse Felder("ArtikelBez") = "Rabatt" OrElse Felder("ArtikelBez") = "MinBestellMenge" OrElse Felder("ArtikelBez") = "Einkauf_EK") OrElse (Felder("ArtikelBez") = "Einkauf_ListenEK")) Then
                                            If Felder("ArtikelBez") = "Einkauf_EK" Then
                                                Sql.AddFeldWithValue("EK", ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                            ElseIf Felder("ArtikelBez") = "Einkauf_ListenEK" Then
                                                Sql.AddFeldWithValue("ListenEK", ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                            Else
                                                ' Text values are cut to the stored Laenge when it
                                                ' is above 0. BestellNr also supplies TitelNr.
                                                If UtilString.NZ(Felder("Typ")) = "Text" Then
                                                    ZeichenSchneiden = Felder("Laenge")
                                                    If UtilInt.NZ(ZeichenSchneiden) > 0 Then
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden))
                                                        If Felder("ArtikelBez") = "BestellNr" Then
                                                            TitelNr = UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden)
                                                            If Not UtilString.IsStringLeer(TitelNr) Then Sql.AddFeldWithValue("TitelNr", TitelNr)
                                                        End If
                                                    Else
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))

                                                    End If
                                                Else
                                                    If UtilString.NZ(Felder("Typ")) = "Ja/Nein" Then
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilBool.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, 0), UtilString.NZ(Felder("Typ"))))
                                                    Else
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                End If
                                            End If
                                            ' Marks that the supplier statement has content, so it
                                            ' gets executed.
                                            OK = True
                                        ElseIf Felder("ArtikelBez") <> "ArtikelArt" AndAlso Felder("ArtikelBez") <> "ArtikelIdent" AndAlso Felder("ArtikelBez") <> "ArtikelNummer" AndAlso Felder("ArtikelBez") <> "ISBN_Text" AndAlso Felder("ArtikelBez") <> "VK_Blockieren" AndAlso Felder("ArtikelBez") <> "Warengruppe_Blockieren" AndAlso Felder("ArtikelBez") <> "Matchcode_Blockieren" AndAlso Felder("ArtikelBez") <> "Verlag_Blockieren" Then
                                            ' The ISBN is stored twice: as read in ISBN_Text, and
                                            ' without hyphens in ISBN, the form that SchonDa
                                            ' searches for.
                                            If Felder("ArtikelBez") = "ISBN" Then
                                                SqlArtikel.AddFeldWithValue("ISBN_Text", UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""))
                                                SqlArtikel.AddFeldWithValue("ISBN", UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), "").ToString().Replace("-", ""))
                                            ElseIf Felder("ArtikelBez") = "VK" Then
                                                ' The converted value is turned into text with "."
                                                ' replaced by ",", then into a Double. It is
                                                ' multiplied by Faktor.Value, and the product is
                                                ' passed to SetNachkomma with 2. For example, VK 10
                                                ' with factor 1.5 gives 15.
                                                Dim VK As Double = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))).ToString().Replace(".", ",")
                                                SqlArtikel.AddFeldWithValue("VK", UtilDouble.SetNachkomma(UtilDouble.NZ(VK) * UtilDouble.NZ(Faktor.Value), 2))
                                            ElseIf Felder("ArtikelBez") = "Mwst" Then
                                                Dim Mwst As String = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ")))
                                                ' The text is reduced to its number without "%" and
                                                ' mapped to a code: 19, 16, 1, 0,19 or 0.19 become
                                                ' "1"; 7, 5, 2, 0,07 or 0.07 become "2"; anything
                                                ' else, including an empty cell, becomes "3". So "19
                                                ' %" gives "1".
                                                Dim Absolutwert As String = Mwst.Replace("%", "").Trim()

                                                If Absolutwert = "1" OrElse Absolutwert = "19" OrElse Absolutwert = "16" OrElse Absolutwert = "0,19" OrElse Absolutwert = "0.19" Then
                                                    Mwst = "1"
                                                ElseIf Absolutwert = "2" OrElse Absolutwert = "7" OrElse Absolutwert = "5" OrElse Absolutwert = "0,07" OrElse Absolutwert = "0.07" Then
                                                    Mwst = "2"
                                                Else
                                                    Mwst = "3"
                                                End If
                                                SqlArtikel.AddFeldWithValue("Mwst", Mwst)

                                            Else
                                                If UtilString.NZ(Felder("Typ")) = "Text" Then
                                                    ZeichenSchneiden = Felder("Laenge")
                                                    If UtilInt.NZ(ZeichenSchneiden) > 0 Then
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden))
                                                    Else
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                Else
                                                    If UtilString.NZ(Felder("Typ")) = "Ja/Nein" Then
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilBool.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, 0), UtilString.NZ(Felder("Typ"))))
                                                    Else
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                End If
                                            End If
                                        End If

                                    End If


                                Next

                                ' Without a BestellNr, the ISBN becomes the TitelNr. Setting OK
                                ' then also writes a supplier row for articles with no purchase
                                ' fields mapped.
                                If Not UtilString.IsStringLeer(ISBN) AndAlso UtilString.IsStringLeer(TitelNr) Then
                                    Sql.AddFeldWithValue("TitelNr", ISBN)
                                    OK = True
                                End If
                                ' The article is written before the supplier row. The supplier
                                ' statement runs only when it has content, and OK is cleared
                                ' again.
                                SqlArtikel.Execute()

                                If OK Then
                                    If AlsHauptlieferant.Checked Then Sql.AddFeldWithValue("Hauptlieferant", True)
                                    Sql.Execute()
                                    OK = False
                                End If
                                AnzArtikel = AnzArtikel + 1
                            End If
                        Else
                            ' New article path. The article insert and the supplier insert are
                            ' built side by side from the same mapping.
                            Dim SqlArtikel As SqlShortInsert = New SqlShortInsert("Artikel")
                            Dim Sql As SqlShortInsert = New SqlShortInsert("Artikel Einkauf")

                            ' IDENTITY_INSERT for Artikel is switched on here through the insert's
                            ' own command, and switched off again after the row at chkAuchNummer
                            ' below.
                            If chkAuchNummer.Checked Then
                                SqlArtikel.SqlCmd.CommandText = "SET IDENTITY_INSERT Artikel ON"
                                SqlArtikel.SqlCmd.ExecuteNonQuery()
                            End If

                            Try

                                For Each Felder As DataRow In ImportDatensatzSC.Rows

                                    If Not Felder("ArtikelBez") Is DBNull.Value Then
                                        Debug.Print("Feld:" & Felder("ArtikelBez"))
                                        If Felder("ArtikelBez") = "Bestand" Then
                                            Bestand = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ")))
                                        ElseIf ((Felder("ArtikelBez") = "BestellNr" OrElse Felder("ArtikelBez") = "Rabatt" OrElse Felder("ArtikelBez") = "MinBestellMenge" OrElse Felder("ArtikelBez") = "Einkauf_EK") OrElse (Felder("ArtikelBez") = "Einkauf_ListenEK")) Then
                                            If Felder("ArtikelBez") = "Einkauf_EK" Then
                                                Sql.AddFeldWithValue("EK", ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                            ElseIf Felder("ArtikelBez") = "Einkauf_ListenEK" Then
                                                Sql.AddFeldWithValue("ListenEK", ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                            Else
                                                If UtilString.NZ(Felder("Typ")) = "Text" Then
                                                    ' Unlike the update path, Laenge goes through
                                                    ' UtilInt.NZ with 0 before the comparison.
                                                    ZeichenSchneiden = UtilInt.NZ(Felder("Laenge"), 0)
                                                    If ZeichenSchneiden > 0 Then
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden))
                                                        If Felder("ArtikelBez") = "BestellNr" Then
                                                            TitelNr = UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden)
                                                            If Not UtilString.IsStringLeer(TitelNr) Then Sql.AddFeldWithValue("TitelNr", TitelNr)
                                                        End If
                                                    Else
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                Else
                                                    If UtilString.NZ(Felder("Typ")) = "Ja/Nein" Then
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilBool.NZ(objsheet.Cells(m_lngZeile, Felder("ExcelSpalte")).Value, 0), UtilString.NZ(Felder("Typ"))))
                                                    Else
                                                        Sql.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                End If
                                            End If
                                            OK = True

                                        ElseIf Felder("ArtikelBez") <> "ArtikelArt" AndAlso Felder("ArtikelBez") <> "ArtikelIdent" AndAlso Felder("ArtikelBez") <> "ArtikelNummer" AndAlso Felder("ArtikelBez") <> "ISBN_Text" AndAlso Felder("ArtikelBez") <> "VK_Blockieren" AndAlso Felder("ArtikelBez") <> "Warengruppe_Blockieren" AndAlso Felder("ArtikelBez") <> "Matchcode_Blockieren" AndAlso Felder("ArtikelBez") <> "Verlag_Blockieren" Then
                                            ' Here the converted value is assigned straight to the
                                            ' Double, without the "." to "," replacement that the
                                            ' update path applies.
                                            If Felder("ArtikelBez") = "VK" Then
                                                Dim VK As Double = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ")))
                                                SqlArtikel.AddFeldWithValue("VK", UtilDouble.SetNachkomma(VK * UtilDouble.NZ(Faktor.Value), 2))
                                            ElseIf Felder("ArtikelBez") = "ISBN" Then
                                                SqlArtikel.AddFeldWithValue("ISBN_Text", UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""))
                                                SqlArtikel.AddFeldWithValue("ISBN", UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), "").ToString().Replace("-", ""))
                                            ElseIf Felder("ArtikelBez") = "Mwst" Then
                                                Dim Mwst As String = ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ")))
                                                Dim Absolutwert As String = Mwst.Replace("%", "").Trim()

                                                If Absolutwert = "1" OrElse Absolutwert = "19" OrElse Absolutwert = "16" OrElse Absolutwert = "0,19" OrElse Absolutwert = "0.19" Then
                                                    Mwst = "1"
                                                ElseIf Absolutwert = "2" OrElse Absolutwert = "7" OrElse Absolutwert = "5" OrElse Absolutwert = "0,07" OrElse Absolutwert = "0.07" Then
                                                    Mwst = "2"
                                                Else
                                                    Mwst = "3"
                                                End If
                                                SqlArtikel.AddFeldWithValue("Mwst", Mwst)
                                            Else
                                                If UtilString.NZ(Felder("Typ")) = "Text" Then
                                                    ZeichenSchneiden = UtilInt.NZ(Felder("Laenge"), 0)
                                                    If ZeichenSchneiden > 0 Then
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), UtilString.Left(UtilString.NZ(ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))), ""), ZeichenSchneiden))
                                                    Else
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                Else
                                                    If UtilString.NZ(Felder("Typ")) = "Ja/Nein" Then
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilBool.NZ(objsheet.Cells(m_lngZeile, Felder("ExcelSpalte")).Value, 0), UtilString.NZ(Felder("Typ"))))
                                                    Else
                                                        SqlArtikel.AddFeldWithValue(Felder("ArtikelBez"), ExcelFelderKonvert(UtilString.NZ(objsheet.Cells(m_lngZeile, UtilInt.NZ(Felder("ExcelSpalte"))).Value, ""), UtilString.NZ(Felder("Typ"))))
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next

                                If Not UtilString.IsStringLeer(ISBN) AndAlso UtilString.IsStringLeer(TitelNr) Then
                                    Sql.AddFeldWithValue("TitelNr", ISBN)
                                    OK = True
                                End If

                                ' ArtikelArt is fixed to 1, and the ArtikelNummer comes from
                                ' ArtikelFreieNummerSuchen. This is why both fields are skipped in
                                ' the mapping loop.
                                SqlArtikel.AddFeldWithValue("ArtikelArt", 1)
                                Dim ArtikelNummer As String = ""
                                ArtikelNummer = ArtikelConnect.ArtikelFreieNummerSuchen("")
                                SqlArtikel.AddFeldWithValue("ArtikelNummer", ArtikelNummer)
                                SqlArtikel.FehlermeldungIgnorieren = True
                                BlockierenFelderVerarbeiten(SqlArtikel)
                                SqlArtikel.Execute()
                                ' The new ArtikelIdent is found again through ISBN or
                                ' EigeneArtikelNummer. The supplier row and the stock booking
                                ' depend on this lookup finding the row just inserted.
                                ArtikelIdent = SchonDa(ISBN, EigeneArtikelNummer)

                                If OK Then
                                    If AlsHauptlieferant.Checked Then Sql.AddFeldWithValue("Hauptlieferant", True)
                                    Sql.AddFeldWithValue("LetztEKDatum", Now())
                                    Sql.AddFeldWithValue("LetzterEintrag", Now())
                                    Sql.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
                                    Sql.AddFeldWithValue("LieferantNr", LieferantNr)
                                    ' A failing supplier insert is logged and counted in
                                    ' anzImportError. The row still counts as imported.
                                    Try
                                        Sql.FehlermeldungIgnorieren = True
                                        Sql.Execute()
                                    Catch ex As Exception
                                        Logging.Warn(Logging.LibrasModul.ArtikelStamm, "Fehler beim Import von Zeile mit ISBN " & ISBN)
                                        Logging.Exception(Logging.LibrasModul.ArtikelStamm, ex)
                                        anzImportError = anzImportError + 1
                                    End Try

                                    OK = False
                                End If
                            Catch ex As Exception
                                anzArtikelErstellt = anzArtikelErstellt + 1
                                OK = False
                                Logging.Warn(Logging.LibrasModul.ArtikelStamm, "Fehler beim Import von Zeile mit ISBN " & ISBN)
                                Logging.Exception(Logging.LibrasModul.ArtikelStamm, ex)
                            End Try

                            AnzArtikel = AnzArtikel + 1
                            Debug.Print("AnzArtikel: " & AnzArtikel.ToString)
                            If chkAuchNummer.Checked Then
                                SqlArtikel.FehlermeldungIgnorieren = False
                                SqlArtikel.SqlCmd.CommandText = "SET IDENTITY_INSERT Artikel OFF"
                                SqlArtikel.SqlCmd.ExecuteNonQuery()
                            End If

                        End If

                        ' Negative stock is booked with its absolute value in the third argument,
                        ' positive stock in the second. For example, -5 calls LagerBuchenV2(id, 0,
                        ' 5, ...) and 12 calls LagerBuchenV2(id, 12, 0, ...).
                        If Not Bestand = 0 Then
                            If Bestand < 0 Then
                                Buchung.LagerBuchenV2(ArtikelIdent, 0, Math.Abs(Bestand), 0, False, False, Date.MinValue, Date.MinValue, True, "Artikel Stapelimport", 0, "", "")

                            Else
                                Buchung.LagerBuchenV2(ArtikelIdent, Bestand, 0, 0, False, False, Date.MinValue, Date.MinValue, True, "Artikel Stapelimport", 0, "", "")
                            End If
                        End If
                    End If

                    m_lngZeile += 1
                Loop
                fa.Close()
                'FIXE VK PREISE

                If chkMinuteEntschlüsslung And Not VE_NurEintragen.Checked Then
                    Dim SqlAbfrage As String = "Select ArtikelIdent, VerpackEinh, EK, VK From Artikel WHERE isnull(VErpackeinh,0)>1 and LastUpdate>='" & UtilDate.NZ(Startzeit) & "'"
                    Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData(SqlAbfrage, False)
                    If dt Is Nothing Then

                    Else
                        For Each Row As DataRow In dt.Rows

                            ' The supplier EK is divided first, using the VerpackEinh read into
                            ' dt. In the second statement, SQL Server evaluates the SET
                            ' expressions with the values from before the update, so EK and VK are
                            ' still divided by the old VerpackEinh while it is reset to 1.
                            ArtikelConnect.SqlConnector.RunSql("Update [Artikel EINKAUF] Set EK=EK/" & Row("VErpackeinh").ToString() & "  FROM [Artikel EINKAUF] WHERE ArtikelIdent=" & Row("ArtikelIdent"), True, True, 30)
                            ArtikelConnect.SqlConnector.RunSql("Update Artikel Set EK=EK/VErpackeinh,VK = VK/VErpackeinh, VErpackeinh=1 FROM ArtikeL WHERE ArtikelIdent=" & Row("ArtikelIdent"), True, True, 30)

                        Next
                    End If

                End If
            End If
            ' Excel is closed and quit so that no hidden Excel process stays running after the
            ' import.
            objsheet = Nothing
            objworkbook.Close()
            objexcel.Quit()
            objexcel = Nothing
            Me.Cursor = Cursors.Default
            Dim strErgebnis As String = String.Format("Import abgeschlossen{0}{1}Datensätze wurden importiert.{2}Fehler beim Import von Artikeln: {3}{4}Fehler beim Import von Artikel Einkauf: {5}", vbCrLf, AnzArtikel.ToString, vbCrLf, anzArtikelErstellt.ToString, vbCrLf, anzImportError.ToString)
            EvrovanMsgBox.Show(AnzArtikel.ToString & " Datensätze wurden importiert", EvrovanMsgBoxStyle.ButtonOKOnly)

            ' Optionally runs the publisher assignment over the articles after the import.
            Dim VerlagEinlesen As New Daten.clsDaten_Artikel_Verlagszuweisung
            Dim Result = EvrovanMsgBox.Show("Verlagszuweisung jetzt starten? Dies ist nur notwendig, wenn Sie mit unserem Tool 'Verlagszusammenschlüsse' arbeiten und es sich bei den importierten Artikeln um Bücher handelt.", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Zuweisung starten", "NEIN - bin fertig")
            If Result = EvrovanMsgBoxResult.EvrovanYes Then
                VerlagEinlesen.VerlagsDaten_denArtikelnZuweisen(True)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The pending grid mapping is saved first, because the import reads the mapping from
    ''' Artikel_ExcelMitZuweisung.
    ''' </summary>
    Private Sub ArtikelImportieren()
        DatenSpeichern()
        ExcelTabelleLesenUndImportieren()
    End Sub

    ''' <summary>
    ''' The import starts only when every Excel field named in the grid still exists in the file,
    ''' and the user confirms.
    ''' </summary>
    Private Sub Start_Click(sender As System.Object, e As System.EventArgs) Handles Start.Click
        If CheckFelderPlausi() = False Then Exit Sub
        If EvrovanMsgBox.Show("Möchten Sie die ausgewählte Excel Datei importieren", EvrovanMsgBoxStyle.ButtonYesNo, "Daten importieren", "Abbrechen", "Import Start") = EvrovanMsgBoxResult.EvrovanYes Then
            ArtikelImportieren()
        End If
    End Sub

    ''' <summary>
    ''' Each row is saved to the database when the grid validates it, so mapping edits are stored
    ''' row by row.
    ''' </summary>
    Private Sub grdImport_RowValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdImport.RowValidating
        DatenSpeichern()
    End Sub

    ''' <summary>
    ''' After a cell is validated, its dependent cells (Spalte, or Typ and Laenge) are filled from
    ''' the field lists.
    ''' </summary>
    Private Sub grdImport_CellValidated(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdImport.CellValidated
        grdImportSpaltenBesetzen(e.ColumnIndex, e.RowIndex)
    End Sub

    ''' <summary>
    ''' Deletes by schema and Excel field name rather than by row key. Every mapping row of this
    ''' schema with the same ExcelBez is removed, and then the grid is reloaded.
    ''' </summary>
    Private Sub btnZeileLoeschen_Click(sender As System.Object, e As System.EventArgs) Handles btnZeileLoeschen.Click
        Dim ExcelBez As String = UtilString.NZ(grdImport.Item("colExcelFelder", m_AktZeile).Value)
        grdImport.EndEdit()
        ArtikelConnect.SqlConnector.RunSql("DELETE FROM Artikel_ExcelMitZuweisung WHERE ImportTyp=" & m_ImportTyp & " And ExcelBez='" & ExcelBez.Replace("'", "''") & "'", True, True, 30)
        grdImportSetzen()
    End Sub

    ''' <summary>
    ''' The four single block checkboxes are enabled only while the master checkbox is set.
    ''' BlockierenFelderVerarbeiten also writes them only in that state.
    ''' </summary>
    Private Sub chkFelderEnabledSetzen()
        chkMatch_BLock.Enabled = chkBlockierenFelderSetzen.Checked
        chkVerlag_BLock.Enabled = chkBlockierenFelderSetzen.Checked
        chkVK_BLock.Enabled = chkBlockierenFelderSetzen.Checked
        chkWarengruppe_BLock.Enabled = chkBlockierenFelderSetzen.Checked

    End Sub

    Private Sub chkBlockierenFelderSetzen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBlockierenFelderSetzen.CheckedChanged
        chkFelderEnabledSetzen()
    End Sub
End Class
