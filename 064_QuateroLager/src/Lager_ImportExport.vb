' Lets the user either export stock records (LagerKopf) within a range of warehouse numbers and
' HKZ codes to a new Excel workbook, or import an Excel sheet back into LagerKopf, optionally
' deleting the records in that range first. The range combos are turned into one SQL condition by
' EingrenzungBasteln, which the preview grid, the export and the deletion before an import all
' use. An import drives Excel through COM automation. It builds the LagerFelder table, which maps
' each LagerKopf column to its type category and sheet column, then walks the data rows with the
' shared row cursor m_lngZeile, creating or updating one record per row. BeimLAden keeps the
' preview grid from querying until the form has been shown. Option Compare Text makes every string
' comparison in the file case-insensitive.
Option Compare Text
Option Explicit On
Option Infer On

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Suchen
Imports System.Data
Imports Quatero.Basis.FormsCore

Public Class Lager_ImportExport
    Inherits EvrovanForm

#Region "******************* ATTRIBUTE *******************************"



#End Region
#Region "******************* EINGANGSPARAMETER *************************"
    ''' <summary>
    ''' Setting a range bound stores it and also selects the matching combo entry;
    ''' EingrenzungBasteln reads only the combos, so this is what makes a preset bound take effect.
    ''' </summary>
    Public Property VonLager As Integer
        Get
            Return _VonLager
        End Get
        Set(value As Integer)
            _VonLager = value
            cbx_VonLager.SelectedValue = value
        End Set
    End Property
    Private _VonLager As Integer

    Public Property BisLager As String
        Get
            Return _BisLager
        End Get
        Set(value As String)
            _BisLager = value
            cbx_BisLager.SelectedValue = value
        End Set
    End Property
    Private _BisLager As String

    Public Property VonHkz As String
        Get
            Return _VonHkz
        End Get
        Set(value As String)
            _VonHkz = value
            cbx_VonHKZ.SelectedValue = value
        End Set
    End Property
    Private _VonHkz As String

    Public Property BisHkz As String
        Get
            Return _BisHkz
        End Get
        Set(value As String)
            _BisHkz = value
            cbx_BisHKZ.SelectedValue = value
        End Set
    End Property
    Private _BisHkz As String

#End Region


    ''' <summary>
    ''' Row and column cursors shared by the Move helpers, KopfSatzBesetzen and LagerSatzSchreiben;
    ''' both hold 1-based Excel cell indices.
    ''' </summary>
    Private m_lngZeile As Integer
    Private m_lngSpalte As Integer

    ''' <summary>
    ''' LagerFelder rows are 0 = LagerKopf column name, 1 = field length, 2 = type category from
    ''' GetFeldArt, 3 = header column on the sheet as text (999 if absent). Columns 1..AnzFelder are
    ''' filled, index 0 is unused, and the table holds at most 100 fields.
    ''' </summary>
    Dim LagerFelder(3, 100) As String
    Dim AnzFelder As Integer = 0
    ''' <summary>
    ''' Stays True from construction until the Shown event, so grdExportDatenVorschauSetzen does no
    ''' query while the constructor is still filling the controls.
    ''' </summary>
    Private BeimLAden As Boolean = True
    ''' <summary>
    ''' Fills all four range combos through Artikel_FormularControls and selects option 0 in grpArt,
    ''' which btnVorschau_Click treats as export.
    ''' </summary>
    Private Sub ControlsBesetzen()

        Dim FormCtrls As New Artikel_FormularControls

        FormCtrls.LagerComboSetzen(Me.cbx_VonLager, False)
        FormCtrls.LagerComboSetzen(Me.cbx_BisLager, False)

        FormCtrls.HändlerComboSetzen(Me.cbx_VonHKZ, False)
        FormCtrls.HändlerComboSetzen(Me.cbx_BisHKZ, False)

        Me.grpArt.SetSelectedValue(0)
    End Sub
    ''' <summary>
    ''' Starts with " 1=1" so each bound can be appended with AND without checking whether it is the
    ''' first. Example: Von 2, Bis 5, VonHKZ AB gives " 1=1 AND Lagerkopf.LagerNummer &gt;= 2 AND
    ''' LagerKopf.LagerNummer &lt;= 5 AND LagerKopf.HKZ &gt;= 'AB'". With chkAlleLagerDaten checked,
    ''' or with all combos empty, it stays " 1=1".
    ''' </summary>
    Private Function EingrenzungBasteln() As String
        Try
            EingrenzungBasteln = " 1=1"
            'Eingrenzung bebasteln

            If Me.chkAlleLagerDaten.Checked = False Then

                ' Warehouse numbers are appended unquoted as numeric comparisons; an empty combo
                ' adds no bound on that side.
                If UtilInt.NumLeer(Me.cbx_VonLager.SelectedValue) = False Then EingrenzungBasteln &= " AND Lagerkopf.LagerNummer >= " & Me.cbx_VonLager.SelectedValue
                If UtilInt.NumLeer(Me.cbx_BisLager.SelectedValue) = False Then EingrenzungBasteln &= " AND LagerKopf.LagerNummer <= " & Me.cbx_BisLager.SelectedValue

                ' HKZ bounds are compared as text, with apostrophes doubled so O'K becomes 'O''K'.
                If UtilString.IsStringLeer(Me.cbx_VonHKZ.SelectedValue) = False Then EingrenzungBasteln &= " AND LagerKopf.HKZ >= '" & Replace(Me.cbx_VonHKZ.SelectedValue, "'", "''") & "'"
                If UtilString.IsStringLeer(Me.cbx_BisHKZ.SelectedValue) = False Then EingrenzungBasteln &= " AND LagerKopf.HKZ <= '" & Replace(Me.cbx_BisHKZ.SelectedValue, "'", "''") & "'"

            End If
        Catch ex As Exception
            ' This fallback matches every row; Import passes the same string to
            ' LagerArtikelLöschen, so there it covers the whole table.
            EingrenzungBasteln = "1=1"   'Im Fehlerfall einfach "STIMMT" zurückgeben

        End Try
    End Function
    ''' <summary>
    ''' Loads the preview grid with the export rows for the current range; Export relies on it to
    ''' refresh the grid before exporting.
    ''' </summary>
    Private Sub grdExportDatenVorschauSetzen()

        If Me.BeimLAden Then Return

        Dim LagerFunk As New Lager_Funktionen
        grdExportDaten.DataSource = LagerFunk.Get_ExportDaten(EingrenzungBasteln)

    End Sub
#Region "Exelmanipulation"
    Private Sub MoveÜberschrift()
        'Geht zur  Überschrift 

        m_lngZeile = 1
    End Sub
    ''' <summary>
    ''' Skips empty cells in column 1 from row 1 down, then steps one row further to pass the
    ''' header. Example: A1 empty and A2 filled leaves m_lngZeile at 3.
    ''' </summary>
    Private Sub MoveFirst(ByVal objSheet As Excel.Worksheet)
        'Geht zur  1. eingeschriebe Zeile

        m_lngZeile = 1
        Do While UtilString.NZ(objSheet.Cells(m_lngZeile, 1).Value, "") = ""
            m_lngZeile += 1
        Loop

        'ZEile 1 ist immer eine Überschrift
        m_lngZeile += 1
    End Sub
    Private Sub MoveNext(ByVal objSheet As Excel.Worksheet)
        'Geht zum  Nächste Zeile

        m_lngZeile += 1
    End Sub

    ''' <summary>
    ''' Starts from the current m_lngZeile rather than row 1 and stops on the last filled cell in
    ''' column 1 of the unbroken run that follows. From 0 with A1..A10 filled it stops at 10.
    ''' </summary>
    Private Sub MoveLast(ByVal objSheet As Excel.Worksheet)
        'Geht zur  letzte Zeile

        Do While UtilString.NZ(objSheet.Cells(m_lngZeile + 1, 1).Value, "") <> ""
            m_lngZeile += 1
        Loop

    End Sub

    ''' <summary>
    ''' Moves right along header row 1 to the first non-empty header cell.
    ''' </summary>
    Private Sub MoveFirstSP(ByVal objSheet As Excel.Worksheet)
        'Geht zur  1. eingeschriebe Spalte

        m_lngSpalte = 1
        Do While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") = ""
            m_lngSpalte += 1
        Loop
    End Sub
    Private Sub MoveNextSP(ByVal objSheet As Excel.Worksheet)
        'Geht zum  Nächste Spalte

        m_lngSpalte += 1
    End Sub
    ''' <summary>
    ''' Ends one past the last header: with headers in A..F, m_lngSpalte becomes 7.
    ''' </summary>
    Private Sub MoveLastSP(ByVal objSheet As Excel.Worksheet)
        'Geht zur  letzte Spalte

        m_lngSpalte = 1
        Dim wertHK As String = objSheet.Cells(1, m_lngSpalte).ToString
        Do While UtilString.NZ(objSheet.Cells(1, m_lngSpalte).Value, "") <> ""
            m_lngSpalte += 1
        Loop
    End Sub


    ''' <summary>
    ''' Turns a .NET type name into the category that ExcelFelderKonvert switches on. Because of
    ''' Option Compare Text, "System.Int32" matches the first case, and "System.Byte" is caught by
    ''' the case just below it. Unmatched names such as "System.Decimal" come back unchanged and
    ''' later convert to 0.
    ''' </summary>
    Private Function GetFeldArt(ByVal art As String) As String
        art = UtilString.NZ(art)
        GetFeldArt = art

        Select Case art


            Case "System.int32", "System.int16"
                GetFeldArt = "GanzeZahl"
            Case "System.Byte"
                GetFeldArt = "GanzeZahl"
            Case "System.float", "System.double", "System.single"
                GetFeldArt = "KommaZahl"
            Case "System.string"
                GetFeldArt = "Text"
            Case "System.byte"
                GetFeldArt = "Zeichen"
            Case "System.Date", "System.DateTime"
                GetFeldArt = "Datum"
            Case "System.boolean"
                GetFeldArt = "Ja/Nein"
        End Select

    End Function

    ''' <summary>
    ''' Converts a cell value by category. Empty cells become an empty string, 0, or the NZ default
    ''' of the other helpers. KommaZahl stays a string with the decimal point swapped for a comma
    ''' ("1.5" gives "1,5", empty gives "0") and is left for the caller's CDbl to parse. An unknown
    ''' category returns 0.
    ''' </summary>
    Private Function ExcelFelderKonvert(ByVal objsheetCelle As Object, ByVal Feldart As String) As Object

        If (UtilString.IsStringLeer(Feldart) = False) Then
            Select Case Feldart
                Case "Text", "Zeichen"
                    Return UtilString.NZ(objsheetCelle)
                Case "GanzeZahl"
                    Return UtilInt.NZ(objsheetCelle)
                Case "KommaZahl"
                    Return UtilString.NZ(objsheetCelle, "0").Replace(".", ",")
                Case "Datum"
                    Return UtilDate.NZ(objsheetCelle)
                Case "Ja/Nein"
                    Return UtilBool.NZ(objsheetCelle)
                Case Else
                    Return 0
            End Select
        Else
            ' Without a category, a non-empty value passes through unchanged and an empty one
            ' becomes 0.
            If UtilString.IsStringLeer(objsheetCelle) = False Then
                Return objsheetCelle

            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Scans header row 1 from column A and stops at the first empty header, so columns after a gap
    ''' are never found. Returns 999 when the name is missing. Matching ignores case, so "BestellNr"
    ''' finds a header Bestellnr.
    ''' </summary>
    Private Function SpalteErmitteln(ByVal FeldName As String, ByVal objSheet As Excel.Worksheet) As Integer


        SpalteErmitteln = 999   'Feld wurde nicht gefunden
        Dim FeldNamAusExcel As String
        Dim Spaltenindex As Integer = 1

        Do
            FeldNamAusExcel = UtilString.NZ(objSheet.Cells(1, Spaltenindex).Value, "")
            Debug.Print(FeldNamAusExcel)
            If FeldNamAusExcel = "" Then Exit Do
            If FeldNamAusExcel = FeldName Then
                SpalteErmitteln = Spaltenindex
                Exit Do

            Else
                Spaltenindex += 1
            End If

        Loop

    End Function
    ''' <summary>
    ''' Looks the name up in row 0 of LagerFelder and returns the sheet column stored in row 3. The
    ''' result is 999 both for names that are not LagerKopf columns and for columns missing from the
    ''' sheet, so LagerFelder must be filled first.
    ''' </summary>
    Private Function SpalteErmitteln_Array(ByVal FeldName As String) As Integer


        SpalteErmitteln_Array = 999   'Feld wurde nicht gefunden

        For Spaltenindex As Integer = 1 To AnzFelder

            If LagerFelder(0, Spaltenindex) = FeldName Then
                SpalteErmitteln_Array = CInt(LagerFelder(3, Spaltenindex))
                Exit For
            End If
        Next

    End Function
    ''' <summary>
    ''' Copies the listed fields from the current sheet row into the record. The guard 0 &lt; index
    ''' &lt; 999 skips fields whose column is absent, leaving the record's value as read or
    ''' defaulted. ArtikelIdent is not taken from the sheet but looked up in Artikel.Nummer by the
    ''' HKZ and BestellNr already set on the record. A conversion error stops the remaining fields,
    ''' shows the exception, and returns normally, so the caller still writes the record.
    ''' </summary>
    Private Sub KopfSatzBesetzen(ByRef clsLagerkKopf As LagerKopf_Satz, ByVal objSheet As Excel.Worksheet)

        Try
            Dim SpaltenIndex As Integer

            'Textfelder
            SpaltenIndex = SpalteErmitteln_Array("ABC")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.ABC = CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("ABCProzent")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.ABCProzent = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("AbgewertetAuf")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.AbgewertetAuf = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))

            'Hier muss Artikelindent selbst gesucht weerden
            clsLagerkKopf.ArtikelIdent = UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(clsLagerkKopf.HKZ, "'", "''") & "' AND Bestellnr='" & Replace(clsLagerkKopf.BestellNr, "'", "''") & "'"))
            SpaltenIndex = SpalteErmitteln_Array("Differenz DM")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.DifferenzDM = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Differenz Stk")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.DifferenzStk = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("DurchschnittEK")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.DurchschnittEK = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Gelöscht")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.Gelöscht = CBool(ExcelFelderKonvert(UtilBool.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Inventurbestand")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.Inventurbestand = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("LagerArtikelIdent")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.LagerArtikelIdent = CInt(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Lagerbestand")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.Lagerbestand = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Lagerfach Nr")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.LagerfachNr = CStr(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("LöschDatum")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.LöschDatum = CDate(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Max Bestand")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.MaxBestand = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Min Bestand")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.MinBestand = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("MWSt")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.MWSt = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Opt Bestand")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.OptBestand = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))
            SpaltenIndex = SpalteErmitteln_Array("Verkauft")
            If SpaltenIndex > 0 AndAlso SpaltenIndex < 999 Then clsLagerkKopf.Verkauft = CDbl(ExcelFelderKonvert(UtilString.NZ(objSheet.Cells(m_lngZeile, SpaltenIndex).value), UtilString.NZ(LagerFelder(2, SpaltenIndex))))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Key values come from fixed columns 2 (LagerNummer), 4 (BestellNr, cut to 15 characters) and
    ''' 5 (HKZ, cut to 4), whatever their headers say. A 17-character order number keeps its first
    ''' 15.
    ''' </summary>
    Private Function LagerSatzSchreiben(ByVal objSheet As Excel.Worksheet) As Boolean

        'Liest sich den Satz anhand Lagernummer, HKZ, Bestellnummer. Wird er nicht gefunden, wird er angelegt
        Dim clsLagerkKopf As New LagerKopf_Satz

        Dim LagerNummer, ArtikelIdent As Integer
        Dim BestellNr, HKZ, LagerfachNr, wertBestellnr, wertNr, wertHkz As String

        LagerNummer = UtilInt.NZ(objSheet.Cells(m_lngZeile, 2).value)
        BestellNr = UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, 4).value), 15)
        HKZ = UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, 5).value), 4)

        clsLagerkKopf.LeseArt = Funktionen.LeseArt.HKZ_Bestellnummer
        clsLagerkKopf.LagerNummer = LagerNummer
        clsLagerkKopf.HKZ = HKZ
        clsLagerkKopf.BestellNr = BestellNr


        ' Not found by warehouse, HKZ and order number: the record is filled and created, then
        ' read again, and the function returns False if it still cannot be read. Found: the fields
        ' are overwritten and the record is updated.
        If clsLagerkKopf.Lesen("") = False Then
            'Hier soll der Satz angelegt werden
            KopfSatzBesetzen(clsLagerkKopf, objSheet)
            clsLagerkKopf.Schreiben(Funktionen.Schreibart.Anlegen, True)           'Satz wird angelegt

            If clsLagerkKopf.Lesen("") = False Then Return False
        Else
            KopfSatzBesetzen(clsLagerkKopf, objSheet)
            clsLagerkKopf.Schreiben(Funktionen.Schreibart.Update, False)
        End If


    End Function
    ''' <summary>
    ''' Runs the import over the first worksheet of the file named in Dateiname. It fixes the last
    ''' row, builds LagerFelder from the LagerKopf columns, and writes one record per qualifying
    ''' row. The Excel instance is closed and quit at the end of the success path.
    ''' </summary>
    Private Sub ExcelTabelleLesenUndImportieren()


        Dim zeile, SpalteMaxAnz As Long

        Dim objex As Excel.Application = Nothing

        Dim objb As Excel.Workbook
        Dim objSheet As Excel.Worksheet
        Dim MitÜberschrift As Boolean = True
        Dim BlattÜberschrift As String

        Me.Cursor = Cursors.WaitCursor


        Try
            ' Excel is started late-bound through its ProgID; if it cannot be created, the error
            ' is shown and nothing is imported.
            objex = DirectCast( _
                   CreateObject("Excel.Application"), Excel.Application)
        Catch ex As Exception
            objex = Nothing

            MsgBox(ex.ToString())

            Exit Sub
        End Try

        Dim AnzSpalten, i, m, e As Integer
        Try

            '************************************************************************
            '* Eine bestehend Excel-Datei soll geöffnet werden
            '*************************************************************************
            objb = objex.Workbooks.Open(Me.Dateiname.Text)

            objSheet = CType(objb.Worksheets(1), Excel.Worksheet)


            '*****************************************************************************+
            '* Kopfdaten sichern und Anlegen, wenn notwemdig
            '*******************************************************************************
            SpalteMaxAnz = 1
            ' m_lngZeile is still 0 on the first import, so MoveLast begins at row 1; zeile then
            ' holds the last row of the block in column 1.
            MoveLast(objSheet)
            zeile = m_lngZeile

            MoveFirst(objSheet)

            'Spaltennamen einlesen und dabei Arraydaten besetzen
            Dim dt As DataTable = SqlConnector.GetData("SELECT Top 1 * FRom LagerKopf")
            ' Only the column names and types of this one-row query are used, not its data.
            SpalteMaxAnz = 1
            ' Clears all 100 slots so names or sheet columns from an earlier import cannot linger
            ' past the new AnzFelder.
            For i = 1 To 100
                LagerFelder(0, i) = ""
                LagerFelder(1, i) = ""
                LagerFelder(2, i) = ""
                LagerFelder(3, i) = ""
            Next
            For Each col As DataColumn In dt.Columns
                LagerFelder(0, SpalteMaxAnz) = col.ColumnName
                LagerFelder(1, SpalteMaxAnz) = CStr(UtilInt.NZ(SharedFunktionen.GetFeldLängeFromTable(col.ColumnName, "LagerKopf"), 0))
                LagerFelder(2, SpalteMaxAnz) = GetFeldArt(col.DataType.ToString)
                ' Each column's sheet position is resolved once here, so the per-row lookups in
                ' KopfSatzBesetzen only search the array.
                LagerFelder(3, SpalteMaxAnz) = CStr(SpalteErmitteln(col.ColumnName, objSheet))

                SpalteMaxAnz += 1


            Next
            ' SpalteMaxAnz ends one past the last filled slot, so 20 LagerKopf columns give
            ' AnzFelder 20.
            AnzFelder = CInt(SpalteMaxAnz - 1)
            dt = Nothing

            ' Puts the cursor back on the first data row below the header before the row loop.
            MoveFirst(objSheet)             'Der Gesamte Satzbereich sollte immer von links hintereinander eingegeben sein

            '**************************************************************************************
            '*   Ab hier die eigentlichen Artikeldaten sichern
            '***************************************************************************************
            Dim BestellnrZeile As Integer = SpalteErmitteln("BestellNr", objSheet)
            Dim HkzZeile As Integer = SpalteErmitteln("HKZ", objSheet)
            Dim LagerNummerZeile As Integer = SpalteErmitteln("LagerNummer", objSheet)

            Do While m_lngZeile <= zeile
                ' Rows with an empty order number or HKZ are skipped, but the cursor still
                ' advances. Every qualifying row is written, whether or not it lies inside the
                ' selected range.
                If UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, 4).value), 15) <> "" And UtilString.Left(UtilString.NZ(objSheet.Cells(m_lngZeile, 5).value), 4) <> "" Then
                    LagerSatzSchreiben(objSheet)
                End If
                MoveNext(objSheet)


            Loop

            objSheet = Nothing

            ' Closes the workbook without passing a save flag, then ends the Excel process and
            ' drops the reference.
            CType(objex.ActiveWorkbook, Excel.Workbook).Close()
            objex.Quit()
            objex = Nothing


            Me.Cursor = Cursors.Default

            EvrovanMsgBox.Show("Import beendet", EvrovanMsgBoxStyle.ButtonOKOnly)


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try


    End Sub
    ''' <summary>
    ''' Asks for confirmation before restoring; the restore never covers movement or inventory data.
    ''' Deleting first is optional and needs a second confirmation. When all stock data is selected,
    ''' a third warning follows, because the range string is then " 1=1" and LagerArtikelLöschen
    ''' removes every record. The import runs whether or not anything was deleted.
    ''' </summary>
    Private Sub Import()
        Dim LagerFunk As New Lager_Funktionen
        If UtilString.IsStringLeer(Me.Dateiname.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Excel Datei angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Dim Erg1 As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Möchten Sie die Lagerartikel aus der Sicherung: " & Me.Dateiname.Text & " wiederherstellen? Bewegungs- und Inventurdaten werden NICHT wiederhergestellt.", EvrovanMsgBoxStyle.ButtonYesNo, _
                                                       "Wiederherstellen", "Nicht wiederherstellen")
        If Erg1 <> EvrovanMsgBoxResult.EvrovanYes Then Return

        Dim Erg2 As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sollen die Lagerartikel im eingegrenzten Bereich vor dem Wiederherstellen gelöscht werden?", _
                                                       EvrovanMsgBoxStyle.ButtonYesNo, _
                                                       "Löschen", "Nicht löschen")
        If Erg2 = EvrovanMsgBoxResult.EvrovanYes Then

            Dim Erg3 As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Bitte kontrollieren Sie die Sicherungs-Excel-Datei bevor Sie fortfahren. Eine aktuelle Datensicherung wird empfohlen", EvrovanMsgBoxStyle.ButtonYesNo, _
                                                           "Fortfahren", "Abbrechen")
            If Erg3 <> EvrovanMsgBoxResult.EvrovanYes Then Return

            If Me.chkAlleLagerDaten.Checked = True Then
                Dim Erg4 As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Achtung - Sie haben alle Lagerdaten eingegrenzt. Ihr Lager wird komplett gelöscht", EvrovanMsgBoxStyle.ButtonYesNo, _
                                                               "Fortfahren", "Abbrechen")
                If Erg4 <> EvrovanMsgBoxResult.EvrovanYes Then Return

            End If


            LagerFunk.LagerArtikelLöschen(EingrenzungBasteln, True)

            EvrovanMsgBox.Show("Artikel wurden gelöscht - Daten werden wiederhergestellt", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        ExcelTabelleLesenUndImportieren()

    End Sub

#End Region

    ''' <summary>
    ''' Refreshes the preview so the grid holds the rows for the current range, then exports that
    ''' DataTable. It returns early when the grid is empty, which is what happens while BeimLAden is
    ''' still True.
    ''' </summary>
    Private Sub Export()
        grdExportDatenVorschauSetzen()
        If (grdExportDaten.DataSource Is Nothing) Then Return

        Dim Result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Die selektierten Lagerdaten jetzt in eine Exceldatei exportieren", EvrovanMsgBoxStyle.ButtonYesNo, _
                                                  "Daten exportieren", "Abbrechen", "Datenexport starten")
        ' Only an explicit No cancels; any other result goes on to the export.
        If Result = EvrovanMsgBoxResult.EvrovanNo Then Exit Sub


        Me.Cursor = Cursors.WaitCursor
        Dim xl As New ExcelCon
        Dim xlFormat As New ExcelConFeldFormatCollection

        ' When CheckExcel fails, nothing is exported and only the cursor is reset.
        If xl.CheckExcel() Then
            ' Formats are keyed by column name; numeric stock and value columns get the "#,##0.00"
            ' format and the rest an empty format string.
            Dim xlff As New ExcelConFeldFormat("LagerArtikelIdent", "", UtilDatentyp.TypInteger)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("LagerNummer", "", UtilDatentyp.TypByte)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("ArtikelIdent", "", UtilDatentyp.TypInteger)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Bestellnr", "", UtilDatentyp.TypString)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("HKZ", "", UtilDatentyp.TypString)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Lagerfach Nr", "", UtilDatentyp.TypString)
            xlFormat.Add(xlff)
            xlff = New ExcelConFeldFormat("Mwst", "", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Min Bestand", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Max Bestand", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Opt Bestand", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Verkauft", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("LagerBestand", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("InventurBestand", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Differenz Stk", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Differenz DM", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("DurchschnittEK", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("ABC", "", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("ABCProzent", "#,##0.00", UtilDatentyp.TypDouble)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("Gelöscht", "", UtilDatentyp.TypString)
            xlFormat.Add(xlff)

            xlff = New ExcelConFeldFormat("LöschDatum", "", UtilDatentyp.TypDate)
            xlFormat.Add(xlff)

            xl.FeldFormatColl = xlFormat
            xl.NewWorkbook(Nothing)

            ' The names of the grid's hidden columns are passed on together with the full
            ' DataTable, and the header row is included.
            xl.InvisibleColsColl = grdExportDaten.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)
            xl.Export(DirectCast(grdExportDaten.DataSource, DataTable), True)
            xl.Show()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The grid is queried only while its preview tab is selected; on any other tab its DataSource
    ''' is cleared.
    ''' </summary>
    Private Sub tabDaten_Click(sender As System.Object, e As System.EventArgs) Handles tabDaten.Click
        If (tabDaten.SelectedTab.Name = "tabDatenVorschau") Then
            grdExportDatenVorschauSetzen()
        Else
            grdExportDaten.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' grpArt value 1 means import; only then is the file path group shown.
    ''' </summary>
    Private Sub ImportPfadSichtbar()
        'Nur dann den Pfad eingeben, wenn man eine Datei importieren möchte

        Me.grpDateiName.Visible = (Me.grpArt.GetSelectedValue = 1)
    End Sub

    ''' <summary>
    ''' BeimLAden is set before the controls are filled so that nothing fills the preview grid
    ''' during construction.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.

        InitializeComponent()


        BeimLAden = True
        ControlsBesetzen()
        ImportPfadSichtbar()
    End Sub

    ''' <summary>
    ''' Shown is the first point at which the preview grid may query the database.
    ''' </summary>
    Private Sub LagerArtikel_ImportExport(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        BeimLAden = False
    End Sub

#Region "Allgemeine Funktionen"


    ''' <summary>
    ''' FilterIndex is 1-based, so 2 preselects the *.xlsx filter; the chosen path only lands in
    ''' Dateiname when the user confirms.
    ''' </summary>
    Private Sub OrdnerWählen()

        Dim fd As OpenFileDialog = New OpenFileDialog()
        Dim strFileName As String

        fd.Filter = "Excel Dateien (*.xls)|*.xls|Excel Dateien (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        fd.FilterIndex = 2
        fd.RestoreDirectory = True

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFileName = fd.FileName
            Me.Dateiname.Text = strFileName

        End If

    End Sub

#End Region


    Private Sub DateiSuchen_Click(sender As System.Object, e As System.EventArgs) Handles DateiSuchen.Click
        OrdnerWählen()
    End Sub
    ''' <summary>
    ''' The path group is disabled for export and enabled otherwise, and its visibility is then set
    ''' from grpArt.
    ''' </summary>
    Private Sub Pfad_EnabledSetzen()
        If Me.Art_Export.Checked Then
            Me.grpDateiName.Enabled = False
        Else
            Me.grpDateiName.Enabled = True
        End If

        ImportPfadSichtbar()

    End Sub

    ''' <summary>
    ''' Handles both option buttons, so switching between import and export updates the path group.
    ''' </summary>
    Private Sub Art_Export_Click(sender As System.Object, e As System.EventArgs) Handles Art_Export.Click, Art_Import.Click
        Pfad_EnabledSetzen()
    End Sub

    ''' <summary>
    ''' Export or import depends on the grpArt selection at the moment of the click, not on the
    ''' option button's own event.
    ''' </summary>
    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click

        If Me.grpArt.GetSelectedValue = 0 Then
            Export()
        Else
            Import()
        End If


    End Sub

    ''' <summary>
    ''' Passes Not Checked, matching EingrenzungBasteln, which ignores the range combos while the
    ''' box is checked.
    ''' </summary>
    Private Sub chkAlleLagerDaten_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlleLagerDaten.CheckedChanged
        FelderEnabledSetzen("Eingrenzen;", (Not Me.chkAlleLagerDaten.Checked))
    End Sub
End Class
