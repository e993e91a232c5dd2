' Builds a Word table of the positions stored under RegieVorgangsNr in KleinteilElemente and
' inserts it at the given range, with optional unit and total price columns. The calculation type
' of the process picks the price column used in the SQL query. The table is then created, filled
' row by row and formatted. All Word work goes through the class-level _WordApp instance and its
' Selection.
Imports System.Windows.Forms
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Dokumente


Partial Public Class KDDruckWordProvider

    Private Sub RegiePositionenAnhängen(ByVal WordDoc As Object, ByVal RegieVorgangsNr As String, ByVal FontName As String, ByVal Fontsize As Single, ByVal Rng As Object, ByVal Einzelpreis As Boolean, ByVal Gesamtpreis As Boolean)
        If _WordApp Is Nothing Then Return
        If WordDoc Is Nothing Then Return
        ' Without a Word application, a document or a process number, nothing is inserted and the
        ' range is left unchanged.
        If UtilString.IsStringLeer(RegieVorgangsNr) Then Return
        Dim ins As String = ""
        If (Einzelpreis OrElse Gesamtpreis) Then
            Dim aktKalkulationsArt As String = KDRegieProvider.GetVorgangKalkulationsArt(RegieVorgangsNr)
            Dim aktPreisSpalte As String
            ' Type "Z" reads prices from Vk2, while "L" and every other value read from Vk1.
            Select Case aktKalkulationsArt
                Case "L"
                    aktPreisSpalte = "Vk1"
                Case "Z"
                    aktPreisSpalte = "Vk2"
                Case Else
                    aktPreisSpalte = "Vk1"
            End Select
            Dim Ausdruck As String = aktPreisSpalte & " AS EinzelPreis"
            If (Einzelpreis OrElse Gesamtpreis) Then
                ins = ", " & Ausdruck
            End If
            ' With type Z and both flags set, ins becomes ", Vk2 AS EinzelPreis, Vk2 * Stueck AS
            ' GesamtPreis".
            If (Gesamtpreis) Then
                ins = ins & ", " & aktPreisSpalte & " * Stueck AS GesamtPreis"
            End If
        End If
        ' Single quotes in the number are doubled so it stays one SQL string literal. The aliases
        ' are read back later as "Einzelpreis" and "Gesamtpreis", which works because DataRow
        ' column lookup by name ignores case.
        Dim sql As String = "SELECT PositionsNummer, Stueck, Text1, Text2, Text3" & ins & " FROM KleinteilElemente WHERE KopfNummer='" & RegieVorgangsNr.Replace("'", "''") & "'"
        Dim td As DataTable = KDConnect.SqlConnector.GetData(sql)
        Rng.InsertBreak(6)
        Rng.InsertAfter(vbCrLf & vbCrLf & vbCrLf)

        ' The three fixed columns come first, and price columns are appended in order. With only
        ' Gesamtpreis set, it lands in column 4. With both set, the unit price goes in column 4
        ' and the total in column 5.
        Dim spalten As Integer = 3
        Dim einzelpreisSpalte As Integer
        Dim gesamtpreisSpalte As Integer
        If (Einzelpreis) Then
            spalten = spalten + 1
            einzelpreisSpalte = spalten
        End If
        If (Gesamtpreis) Then
            spalten = spalten + 1
            gesamtpreisSpalte = spalten
        End If

        Dim AnzahlPositionen As Integer = td.Rows.Count

        ' The table gets one header row plus one row per position, so an empty result still
        ' produces a header-only table.
        Dim tbl As Object = _WordApp.Selection.Tables.Add(Rng, AnzahlPositionen + 1, spalten)

        With tbl
            .Range.Font.Name = FontName
            .Range.Font.Size = Fontsize
            ' The layout settings are best-effort: a failure here is swallowed so that filling the
            ' table still goes ahead.
            Try
                .AutoFitBehavior(1)
                .AllowPageBreaks = False
                .TopPadding = 2
                .BottomPadding = 1
            Catch ex As Exception

            End Try

            .Cell(1, 1).Range.InsertAfter("Nr.")
            .Cell(1, 2).Range.InsertAfter("Menge")
            .Cell(1, 3).Range.InsertAfter("Bezeichnung")
            If (Einzelpreis) Then
                .Cell(1, einzelpreisSpalte).Range.InsertAfter("Preis")
            End If
            If (Gesamtpreis) Then
                .Cell(1, gesamtpreisSpalte).Range.InsertAfter("Gesamtpreis")
            End If
            ' Data starts at row 2 because row 1 holds the headings.
            Dim aktRow As Integer = 2
            For Each aktRowData As DataRow In td.Rows
                ' Null text parts are converted by NZ, and the three parts are joined with line
                ' breaks into a single description cell.
                Dim StdText As String = UtilString.AnhaengenCRLF(UtilString.NZ(aktRowData.Item("Text1")), UtilString.NZ(aktRowData.Item("Text2")), UtilString.NZ(aktRowData.Item("Text3")))
                .Cell(aktRow, 1).Range.InsertAfter(UtilString.NZ(aktRowData.Item("PositionsNummer")))
                .Cell(aktRow, 2).Range.InsertAfter(UtilDouble.NZ(aktRowData.Item("Stueck")).ToString("n"))
                .Cell(aktRow, 3).Range.InsertAfter(StdText)
                If (Einzelpreis) Then
                    .Cell(aktRow, einzelpreisSpalte).Range.InsertAfter(UtilDouble.NZ(aktRowData.Item("Einzelpreis")).ToString("n"))
                End If
                If (Gesamtpreis) Then
                    .Cell(aktRow, gesamtpreisSpalte).Range.InsertAfter(UtilDouble.NZ(aktRowData.Item("Gesamtpreis")).ToString("n"))
                End If
                aktRow = aktRow + 1
            Next
            .AutoFormat(Format:=wdTableFormatGrid1)
            Try
                .AutoFitBehavior(1)
            Catch ex As Exception

            End Try
            ' Set table heading formatting
            .Rows(1).Select()
            _WordApp.Selection.Range.Font.Bold = True
            _WordApp.Selection.Range.Font.Size = 11

            .Columns(1).Select()
            _WordApp.Selection.ParagraphFormat.Alignment = 2

            .Columns(2).Select()
            _WordApp.Selection.ParagraphFormat.Alignment = 2

            If (Einzelpreis) Then
                .Columns(einzelpreisSpalte).Select()
                _WordApp.Selection.ParagraphFormat.Alignment = 2
            End If
            If (Gesamtpreis) Then
                .Columns(gesamtpreisSpalte).Select()
                _WordApp.Selection.ParagraphFormat.Alignment = 2
            End If
        End With

        ' The range is collapsed to the position just after the table, so later insertions follow
        ' the table instead of landing inside it.
        Rng.Start = tbl.Range.End + 1
        Rng.End = tbl.Range.End + 1
        Rng.Select()
        Rng = _WordApp.Selection.Range
    End Sub

End Class
