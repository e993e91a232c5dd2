' Imports a Doozer work-order spreadsheet into two staging tables: order header data goes to
' Doozer_AuftragKopf and each position row to ArtikelUGS, both keyed by the ProgID fixed in the
' constructor. The constructor clears earlier ArtikelUGS rows for that ProgID.
' ArtikelUGS_DoozerCSV_Einlesen then opens the file, which loads the first row into Zeile, and
' loops: it classifies each row by the text in its first column and fetches the next one with
' ZeileLesen. Label rows fill the header fields, a "Positionsnr." or "Paket/OZ" row writes the
' header once and switches on position mode, and position rows go through ArtikelUGSSchreiben,
' which looks up article master data by BestellNr. Option Compare Text makes the = and <> string
' comparisons case-insensitive, including the end-marker test in MoveLast.
Option Compare Text

Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Doozer_Positionen_Import
  ''' <summary>
  ''' Set once in the constructor; used with BestellNr for the article lookup and stored on every
  ''' staged position.
  ''' </summary>
  Private Property HKZ As String = ""
  Public Property DateiName As String = ""

  Private m_fs As Microsoft.VisualBasic.FileIO.TextFieldParser
  ''' <summary>
  ''' Holds the current row: indexes 0 to 9 take spreadsheet columns A to J (m_lngSpalte columns),
  ''' and ArtikelUGSSchreiben reads them by fixed index.
  ''' </summary>
  Private Zeile(10) As String
  Private PaketAnfangGesetzt As Boolean

  Private Doozerdt As DataTable

  Private m_lngZeile As Integer
  Private m_lngSpalte As Integer = 10
  Private m_ExcelFelderDt As New DataTable
  Private objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
  Private objWorkBook As Microsoft.Office.Interop.Excel.Workbook
  Private objSheet As Microsoft.Office.Interop.Excel.Worksheet
  ''' <summary>
  ''' Row of the "Auftragssumme brutto:" marker found by MoveLast; ZeileLesen stops before it, so
  ''' the marker row and everything below it are never read.
  ''' </summary>
  Private xlsEOF As Long

  ''' <summary>
  ''' Staging key for this import; every delete and insert in this class is filtered or tagged by
  ''' it.
  ''' </summary>
  Private ProgID As String
  Private PaketArtikelFolgen As Boolean = False
  Private EinzelArtikelFolgen As Boolean = False
  ''' <summary>
  ''' Running position number written to PositionsNummer and returned as the import count; it is not
  ''' reset between imports on the same instance, so a second call continues the numbering.
  ''' </summary>
  Private LfdNr As Integer = 0
  Private Auftragsnummer As String
  Private Adresse As String
  Private Lage As String
  Private Start_Ausführung As Date
  Private Ende_Ausführung As Date
  Private WohnungsID As String
  Private Gesamtfläche As String
  Private LeerstandsDatum As Date
  Private NeuvermietungsDatum As Date
  Private Vormieter As String
  Private Hauswart As String
  Private Masnahmenart As String
  Private Sonstiges As String
  ''' <summary>
  ''' Starts at row 1 and skips rows whose column A is empty.
  ''' </summary>
  Private Sub MoveFirst()
    m_lngZeile = 1
    Do While UtilString.NZ(objSheet.Cells(m_lngZeile, 1).Value(), "") = ""
      m_lngZeile += 1
    Loop
  End Sub
  Private Sub MoveNext()
    m_lngZeile = m_lngZeile + 1
  End Sub
  Private Sub MoveLast()
    m_lngZeile = 1

    Debug.Print(objSheet.Cells(m_lngZeile, 9).Value())
    Do While UtilString.NZ(objSheet.Cells(m_lngZeile, 9).Value(), "") <> "Auftragssumme brutto:"
      Debug.Print(objSheet.Cells(m_lngZeile, 1).Value())
      Debug.Print(objSheet.Cells(m_lngZeile, 9).Value())
      m_lngZeile += 1
    Loop
  End Sub
  Private Sub MoveFirstSP()
    m_lngSpalte = 1
  End Sub
  Private Sub MoveNextSP()
    m_lngSpalte = m_lngSpalte + 1
  End Sub
  Private Sub MoveLastSP()
    m_lngSpalte = 10
  End Sub

  ''' <summary>
  ''' Picks the file, asking with a dialog when DateiName is empty and saving the chosen folder as
  ''' the next start folder. It then opens the file and loads the first row into Zeile, so the
  ''' caller's loop can process that row before calling ZeileLesen. Returns False when no file was
  ''' chosen, a CSV file is empty, or Excel cannot be started.
  ''' </summary>
  Private Function Open(Optional IstCSV As Boolean = False) As Boolean
    If IstCSV Then
      If UtilString.IsStringLeer(DateiName) Then
        Dim openFileDialog As New Windows.Forms.OpenFileDialog
        openFileDialog.Filter = "Positionen (*.csv)|*.csv"
        openFileDialog.InitialDirectory = VorgabenVerwalten.globalVorgaben.DoozerPfad
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
          DateiName = openFileDialog.FileName
          VorgabenVerwalten.globalVorgaben.DoozerPfad = UtilString.GetPathName(DateiName)
        End If
        If UtilString.IsStringLeer(DateiName) Then
          EvrovanMsgBox.Show("Keine Datei zum Einspielen vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
          Return False
        End If
      End If

      ' Code page 1252 (Windows Western European); fields are separated by semicolons and may be
      ' quoted.
      Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
      m_fs = New Microsoft.VisualBasic.FileIO.TextFieldParser(DateiName, enc) With {
        .Delimiters = {";"},
        .HasFieldsEnclosedInQuotes = True
      }
      If m_fs.EndOfData Then
        EvrovanMsgBox.Show("Keine Positionen vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
        Return False
      End If

      ' The first record is read here; ZeileLesen continues from the second.
      Zeile = m_fs.ReadFields()
    Else
      '  Excel-Datei einlesen
      If UtilString.IsStringLeer(DateiName) Then
        Dim openFileDialog As New Windows.Forms.OpenFileDialog
        openFileDialog.Filter = "Positionen (*.xlsx)|*.xlsx"
        openFileDialog.InitialDirectory = VorgabenVerwalten.globalVorgaben.DoozerPfad
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
          DateiName = openFileDialog.FileName
          VorgabenVerwalten.globalVorgaben.DoozerPfad = UtilString.GetPathName(DateiName)
        End If
        If UtilString.IsStringLeer(DateiName) Then
          EvrovanMsgBox.Show("Keine Datei zum Einspielen vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
          Return False
        End If
      End If

      Try
        objExcel = CreateObject("Excel.Application")
      Catch ex As Exception
        objExcel = Nothing
        MsgBox(ex.ToString)
        Return False
      End Try

      Try
        objWorkBook = objExcel.Workbooks.Open(DateiName)
        objSheet = objWorkBook.Worksheets(1)


        Dim Spalte As Long

        ' *********************************************
        Spalte = 1
        ' xlsEOF is fixed first; the row found by MoveFirst is then overwritten, so reading always
        ' starts at row 1.
        MoveLast()
        xlsEOF = m_lngZeile
        MoveFirst()
        m_lngZeile = 1
        For Spalte = 1 To m_lngSpalte
          Zeile(Spalte - 1) = UtilString.NZ(objSheet.Cells(m_lngZeile, Spalte).Value(), "")
        Next Spalte
        ' *********************************************

      Catch ex As Exception
        MsgBox(ex.ToString, vbOKOnly)
      End Try

    End If

    Return True
  End Function
  ''' <summary>
  ''' Loads the next row into Zeile and reports whether one was available. For CSV it reads the next
  ''' record. For Excel it moves one row down and, only while still above xlsEOF, copies columns 1
  ''' to m_lngSpalte, with empty cells becoming "". For example, with the marker in row 40 the last
  ''' row read is 39.
  ''' </summary>
  Private Function ZeileLesen(Optional ByVal csv As Boolean = False) As Boolean

    If csv Then
      Zeile = Nothing
      If Not m_fs.EndOfData Then
        Zeile = m_fs.ReadFields
        Return True
      Else
        Return False
      End If
    End If

    MoveNext()
    If m_lngZeile < xlsEOF Then

      ' *********************************************
      For Spalte As Integer = 1 To m_lngSpalte
        Zeile(Spalte - 1) = UtilString.NZ(objSheet.Cells(m_lngZeile, Spalte).Value(), "")
      Next Spalte
      ' *********************************************

      Return True
    Else
      Return False
    End If

  End Function
  ''' <summary>
  ''' Looks up the article with this HKZ and BestellNr, doubling quotes for the SQL literals. On a
  ''' match it overwrites ArtikelIdent, K1 to K3 and LangText with master data from the first row,
  ''' with the long text coming via TabellenManagen. Otherwise the ByRef values passed in stay
  ''' unchanged.
  ''' </summary>
  Private Sub ArtikelDatenSuchen(BestellNr As String, ByRef ArtikelIdent As Integer, ByRef K1 As String, ByRef K2 As String, ByRef K3 As String, ByRef LangText As String)

    Dim dt As DataTable = Artikel_GlobalVar.SqlConnector.GetData("Select Nummer, Text1, Text2, Text3 FROM Artikel Where HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
    If dt.Rows.Count > 0 Then
      ArtikelIdent = UtilInt.NZ(dt.Rows(0)!Nummer, 0)
      K1 = UtilString.NZ(dt.Rows(0)!Text1, "")
      K2 = UtilString.NZ(dt.Rows(0)!Text2, "")
      K3 = UtilString.NZ(dt.Rows(0)!Text3, "")

      Dim tm As New TabellenManagen
      tm.Ident = ArtikelIdent
      tm.Hkz = HKZ
      tm.BestellNr = BestellNr
      LangText = tm.ArtikelText(Sätze.TextArt_Artikel.ArtikelText, True)
    End If

  End Sub

  ''' <summary>
  ''' Turns the current row into one ArtikelUGS record. Columns: 0 BestellNr, 1 text appended to the
  ''' long text, 2 long text, 4 ArtLQ, 6 quantity, 7 unit, 8 unit price, 9 total price. Errors are
  ''' shown and the row is skipped, so the caller's loop carries on.
  ''' </summary>
  Private Sub ArtikelUGSSchreiben(Optional ByVal PaketÜberschrift As Boolean = False)

    Dim BestellNr As String = ""
    Dim ArtLQ As String = ""
    Dim K1 As String = ""
    Dim K2 As String = ""
    Dim K3 As String = ""
    Dim K4 As String = ""
    Dim KurzText As String = ""
    Dim LangText As String = ""
    Dim Einheit As String = ""
    Dim ik As String = ""
    Dim Menge As Double = 0
    Dim nettoWert As Double = 0
    Dim bruttoWert As Double = 0
    Dim KZ As Integer = 0
    Dim Kennziffer As String = "AP"
    Dim ArtikelIdent As Integer = 0

    Try
      ' A row with no quantity, no BestellNr and no long text counts as blank and writes nothing.
      If UtilString.NZ((Zeile(6)), "").Equals("") AndAlso UtilString.NZ((Zeile(0)), "").Equals("") AndAlso UtilString.NZ((Zeile(2)), "").Equals("") Then Exit Sub

      BestellNr = UtilString.NZ((Zeile(0)), "")
      ik = UtilString.NZ((Zeile(1)), "")
      LangText = UtilString.NZ((Zeile(2)), "")
      K1 = UtilString.NZ((Zeile(3)), "")
      ArtLQ = UtilString.NZ((Zeile(4)), "")
      KurzText = UtilString.NZ((Zeile(5)), "")
      Menge = UtilDouble.NZ((Zeile(6)), 0)
      Einheit = UtilString.NZ((Zeile(7)), "")
      ' Column 8 is the unit price when non-zero; otherwise column 9 is used. With a quantity the
      ' total is divided by it (quantity 4 and total 100 give 25), and without one the total is
      ' taken as is. Net and gross are then set equal.
      If Not UtilDouble.NZ((Zeile(8)), 0) = 0 Then
        bruttoWert = UtilDouble.NZ((Zeile(8)), 0)
      Else
        If Menge = 0 AndAlso UtilDouble.NZ((Zeile(8)), 0) = 0 AndAlso Not UtilDouble.NZ((Zeile(9)), 0) = 0 Then
          bruttoWert = UtilDouble.NZ((Zeile(9)), 0)
        ElseIf Menge <> 0 AndAlso UtilDouble.NZ((Zeile(8)), 0) = 0 AndAlso Not UtilDouble.NZ((Zeile(9)), 0) = 0 Then
          bruttoWert = UtilDouble.NZ((Zeile(9)), 0) / Menge
        End If
      End If
      nettoWert = bruttoWert

      ' Done after the price division, so a missing quantity becomes 1 only for the stored record.
      If Menge = 0 Then Menge = 1

      ' A row with text but neither BestellNr nor ArtLQ is a text position: KZ 121, Kennziffer TP,
      ' quantity 0. All other rows keep KZ 0 and AP.
      If UtilString.IsStringLeer(BestellNr) AndAlso UtilString.IsStringLeer(ArtLQ) AndAlso Not UtilString.IsStringLeer(LangText) Then
        KZ = 121
        Kennziffer = "TP"
        Menge = 0
      End If

      ' Line feeds become spaces so that FlattenString decides where the 40-character lines break.
      LangText = LangText.Replace(vbLf, " ")
      LangText = LangText.Replace(vbCrLf, " ")

      Dim LangTextGesamt As String = UtilString.FlattenString(LangText, 40, vbCrLf, " ")

      ' K1 to K4 are cut from the flattened text at CRLF and limited to 40 characters, which
      ' replaces the column 3 value. K1 to K3 may be replaced again by master data below, while K4
      ' keeps the file text.
      K1 = UtilString.Left(UtilString.CutBeforeChar(LangTextGesamt, vbCrLf, "l"), 40)
      K2 = UtilString.Left(UtilString.CutBeforeChar(LangTextGesamt, vbCrLf, "l"), 40)
      K3 = UtilString.Left(UtilString.CutBeforeChar(LangTextGesamt, vbCrLf, "l"), 40)
      K4 = UtilString.Left(UtilString.CutBeforeChar(LangTextGesamt, vbCrLf, "l"), 40)

      ArtikelDatenSuchen(BestellNr, ArtikelIdent, K1, K2, K3, LangText)

      ' The column 1 text is appended after a line break, even when the long text came from master
      ' data.
      LangText = LangText & vbCrLf & ik

      Dim icmd As New Quatero.Basis.Datenbank.SqlShortInsert("ArtikelUGS")
      icmd.AddFeldWithValue("ProgID", ProgID)
      icmd.AddFeldWithValue("Uebernehmen", True)
      icmd.AddFeldWithValue("BestellNr", BestellNr)
      icmd.AddFeldWithValue("HKZ", HKZ)
      icmd.AddFeldWithValue("Nummer", ArtikelIdent)
      ' Incremented before Execute, so a failed insert still uses up a number and counts in the
      ' result.
      LfdNr += 1
      icmd.AddFeldWithValue("PositionsNummer", LfdNr)
      icmd.AddFeldWithValue("Text1", K1)
      icmd.AddFeldWithValue("Text2", K2)
      icmd.AddFeldWithValue("Text3", K3)
      icmd.AddFeldWithValue("Text4", K4)
      icmd.AddFeldWithValue("Menge", Menge)
      icmd.AddFeldWithValue("EK", nettoWert)
      icmd.AddFeldWithValue("Brutto", bruttoWert)
      icmd.AddFeldWithValue("ListenVk", bruttoWert)
      ' Only the first 4 characters of the unit are stored.
      icmd.AddFeldWithValue("MengenEinheit", Left(Einheit, 4))
      icmd.AddFeldWithValue("LangText", LangText)
      icmd.AddFeldWithValue("KZ", KZ)
      icmd.AddFeldWithValue("Kennziffer", Kennziffer)
      icmd.Execute()

    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try

  End Sub

  ''' <summary>
  ''' Replaces the header record for this ProgID with the fields collected so far. String fields are
  ''' cut to their column lengths (Auftragsnummer 10, Gesamtfläche 20, most others 100). Returns
  ''' False after showing an error.
  ''' </summary>
  Private Function KopfSatzSchreiben()

    Try
      Artikel_GlobalVar.SqlConnector.RunSql("Delete FROm Doozer_AuftragKopf WHERE ProgID='" & Replace(ProgID, "'", "''") & "'")

      Dim icmd As New Quatero.Basis.Datenbank.SqlShortInsert("Doozer_AuftragKopf")
      icmd.AddFeldWithValue("ProgID", ProgID)
      icmd.AddFeldWithValue("Auftragsnummer", UtilString.Left(UtilString.NZ(Auftragsnummer), 10))
      icmd.AddFeldWithValue("Adresse", UtilString.Left(UtilString.NZ(Adresse), 100))
      Dim tmpAdresse As String = UtilString.NZ(Adresse)
      ' The street is the text before the comma. The postcode is the 6 characters after the comma
      ' and the following blank, and the town is the rest, from 8 characters past the street. For
      ' example, in a 25-character address whose street part has 10 characters, the postcode spans
      ' indexes 12 to 17 and the town is the 7 characters from index 18. Each part is set only
      ' when the address is long enough.
      If Not UtilString.IsStringLeer(Adresse) Then
        tmpAdresse = UtilString.CutBeforeChar(tmpAdresse, ",", "l")
        icmd.AddFeldWithValue("Adresse_Strasse", UtilString.NZ(tmpAdresse))
        If Adresse.Length >= tmpAdresse.Length + 2 + 6 Then
          icmd.AddFeldWithValue("Adresse_PLZ", UtilString.NZ(Adresse).Substring(tmpAdresse.Length + 2, 6))
        End If
        If Adresse.Length >= tmpAdresse.Length + 8 Then
          icmd.AddFeldWithValue("Adresse_Ort", UtilString.NZ(Adresse).Substring(tmpAdresse.Length + 8, Adresse.Length - (tmpAdresse.Length + 8)))
        End If
      End If
      icmd.AddFeldWithValue("Lage", UtilString.Left(UtilString.NZ(Lage), 100))
      icmd.AddFeldWithValue("Gesamtfläche", UtilString.Left(UtilString.NZ(Gesamtfläche), 20))
      icmd.AddFeldWithValue("Vormieter", UtilString.Left(UtilString.NZ(Vormieter), 100))
      icmd.AddFeldWithValue("Hauswart", UtilString.Left(UtilString.NZ(Hauswart), 100))
      ' Unset dates (the Date default) and dates before 1900 are stored as 01.01.1900.
      If LeerstandsDatum < "01.01.1900" OrElse LeerstandsDatum = Nothing Then LeerstandsDatum = "01.01.1900"
      If Start_Ausführung < "01.01.1900" OrElse Start_Ausführung = Nothing Then Start_Ausführung = "01.01.1900"
      If Ende_Ausführung < "01.01.1900" OrElse Ende_Ausführung = Nothing Then Ende_Ausführung = "01.01.1900"
      If NeuvermietungsDatum < "01.01.1900" OrElse NeuvermietungsDatum = Nothing Then NeuvermietungsDatum = "01.01.1900"
      icmd.AddFeldWithValue("NeuvermietungsDatum", UtilDate.NZ(NeuvermietungsDatum))
      icmd.AddFeldWithValue("LeerstandsDatum", UtilDate.NZ(LeerstandsDatum))
      icmd.AddFeldWithValue("Start_Ausführung", UtilDate.NZ(Start_Ausführung))
      icmd.AddFeldWithValue("Ende_Ausführung", UtilDate.NZ(Ende_Ausführung))
      icmd.AddFeldWithValue("WohnungsID", UtilString.Left(UtilString.NZ(WohnungsID), 100))
      icmd.AddFeldWithValue("Masnahmenart", UtilString.Left(UtilString.NZ(Masnahmenart), 100))
      icmd.AddFeldWithValue("Sonstiges", UtilString.NZ(Sonstiges))
      icmd.Execute()

    Catch ex As Exception
      MsgBox(ex.ToString)
      Return False
    End Try

    Return True

  End Function

  ''' <summary>
  ''' Runs the import and returns LfdNr, the number of positions staged on this instance. Open is
  ''' called without arguments, so the Excel path is taken, and ZeileLesen likewise reads through
  ''' its Excel branch.
  ''' </summary>
  Function ArtikelUGS_DoozerCSV_Einlesen() As Integer

    EinzelArtikelFolgen = False
    PaketArtikelFolgen = False

    Dim Anzahl As Integer = 0
    Dim KopfSatz As Boolean = False

    If Open() Then

      ' Removes any earlier header for this ProgID; KopfSatzSchreiben deletes again before it
      ' inserts.
      Artikel_GlobalVar.SqlConnector.RunSql("Delete FROm Doozer_AuftragKopf WHERE ProgID='" & Replace(ProgID, "'", "''") & "'")
      Do

        ' Checked before the plain "Paket" prefix, which would also match it. The header is
        ' written only at the first such row or "Positionsnr." row, so header labels and Sonstiges
        ' lines must come before it to be stored.
        If Zeile(0).StartsWith("Paket/OZ") Then

          If KopfSatz = False Then
            KopfSatzSchreiben()
            KopfSatz = True
          End If

        ElseIf Zeile(0).StartsWith("Paket") Then

          ' Package rows and the positions under them are written like single positions.
          PaketArtikelFolgen = True
          EinzelArtikelFolgen = True

        ElseIf Zeile(0).StartsWith("Einzelpositionen") Then

          PaketArtikelFolgen = False
          EinzelArtikelFolgen = True

        ElseIf Zeile(0).StartsWith("Auftragsnummer:") Then

          ' Each label row stores column B and ends position mode until the next "Paket",
          ' "Einzelpositionen" or "Positionsnr." row.
          Auftragsnummer = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Adresse:") Then

          Adresse = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Lage:") Then

          Lage = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Gesamtfläche:") Then

          Gesamtfläche = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Neuvermietungsdatum:") Then

          ' The fallback date here matches the 01.01.1900 that KopfSatzSchreiben stores for unset
          ' dates.
          NeuvermietungsDatum = UtilDate.NZ(Zeile(1), CDate("01.01.1900"))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Vormieter:") Then

          Vormieter = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Hauswart:") Then

          Hauswart = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Leerstandsdatum:") Then

          LeerstandsDatum = UtilDate.NZ(Zeile(1), CDate("01.01.1900"))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Ausführungsbeginn Hauptauftrag") Then

          Start_Ausführung = UtilDate.NZ(Zeile(1), CDate("01.01.1900"))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Technischer Gesamtfertigstellungstermin") Then

          Ende_Ausführung = UtilDate.NZ(Zeile(1), CDate("01.01.1900"))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Maßnahmenart:") Then

          Masnahmenart = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Wohnungs-ID:") Then

          WohnungsID = UtilString.NZ(Zeile(1))
          EinzelArtikelFolgen = False

        ElseIf Zeile(0).StartsWith("Positionsnr.") Then

          If KopfSatz = False Then
            KopfSatzSchreiben()
            KopfSatz = True
          End If

          EinzelArtikelFolgen = True
          PaketArtikelFolgen = False

        Else

          ' Outside position mode, any row with text in column A is added with its column B to
          ' Sonstiges, one line per row.
          If EinzelArtikelFolgen Then
            ArtikelUGSSchreiben()

          Else
            If UtilString.IsStringLeer(Zeile(0)) = False Then
              Sonstiges = Sonstiges & UtilString.NZ(Zeile(0)) & " " & UtilString.NZ(Zeile(1)) & vbCrLf
            End If
          End If
        End If
      Loop While ZeileLesen()

      ' Closes the workbook and ends the Excel process started by Open.
      objSheet = Nothing
      objExcel.ActiveWorkbook.Close()
      objExcel.Quit()
      objExcel = Nothing
    End If

    Anzahl = LfdNr
    Return Anzahl

  End Function
  Private Sub Init()
    Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE ProgID='" & Replace(ProgID, "'", "''") & "'")
  End Sub
  ''' <summary>
  ''' Fixes HKZ and ProgID for this instance and clears previously staged ArtikelUGS rows for that
  ''' ProgID, so each new importer starts with an empty staging set.
  ''' </summary>
  Public Sub New(DoozerHKZ As String)

    HKZ = DoozerHKZ
    ProgID = SharedFunktionen.GetProgId
    ' Daten löschen aus ArtikelUGS
    Init()

  End Sub

End Class
