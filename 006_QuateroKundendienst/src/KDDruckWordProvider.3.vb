' Builds a Word table of a macro's equipment entries for one installation and appends it to the
' end of the open document, through late-bound calls on the document and on the shared `_WordApp`.
' The entries come from `KDAusstattungProvider`, the column captions from `KDMakroSpaltenProvider`
' and the title text from a re-read `KDAnlage`. The table is laid out as a merged title row, a
' caption row, then one row per entry, and is formatted only after all rows are filled.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen.UtilString

Partial Public Class KDDruckWordProvider

    Private Sub AusstattungAnhängen(ByVal WordDoc As Object, ByVal MakroID As Integer, ByVal AnlageID As Integer, ByVal FontName As String, ByVal Fontsize As Single, ByVal AutoFormatTyp As Integer)
        ' Nothing is written unless Word and the document exist and both IDs are positive.
        If (_WordApp Is Nothing) OrElse (WordDoc Is Nothing) OrElse (MakroID <= 0) OrElse (AnlageID <= 0) Then Return

        Dim LastRow As Integer
        Dim Selektion As Object
        Dim Table As Object = Nothing
        Dim index As Integer = 1
        Dim NeueSeite As Boolean = True

        Dim AusstattungsCollection As KDAusstattungCollection = KDAusstattungProvider.GetAusstattungen(MakroID, AnlageID)
        Dim maxrows As Integer = AusstattungsCollection.Count

        ' An empty collection leaves the document untouched; otherwise the field count of the
        ' first entry fixes the number of value columns for every row.
        If maxrows <= 0 Then Return
        Dim maxcol As Integer = AusstattungsCollection.First.Felder.Count
        LastRow = WordDoc.Paragraphs.Count
        Selektion = WordDoc.Paragraphs(LastRow).Range

        Selektion.InsertBreak(6)

        For Each oneAusstattung In AusstattungsCollection
            ' `NeueSeite` is cleared after the first entry and never set again, so exactly one
            ' table is created.
            If NeueSeite Then
                LastRow = WordDoc.Paragraphs.Count
                Selektion = WordDoc.Paragraphs(LastRow).Range
                Selektion.InsertBreak(6)

                ' Rows are the title, the captions and one per entry; columns are number, name and
                ' one per field, e.g. 4 entries with 3 fields give 6 × 5.
                Table = WordDoc.Tables.Add(Selektion, maxrows + 2, maxcol + 2)

                Table.Range.Font.Name = FontName
                Table.Range.Font.Size = Fontsize

                Try
                    Table.AllowPageBreaks = False
                    Table.TopPadding = 2
                    Table.BottomPadding = 1
                    Table.AllowAutoFit = False
                Catch ex As Exception
                End Try

                Dim r As Integer
                ' The loop runs maxcol+1 times, each merge absorbing the neighbouring cell, so row
                ' 1 ends as one cell (5 cells, 4 merges).
                For r = 0 To maxcol
                    Table.Cell(1, 1).Merge(Table.Cell(1, 2))
                Next
                Dim Anlage As New KDAnlage(AnlageID)
                Anlage.Nachlesen()
                ' Ampersands in the installation name are doubled before insertion.
                Dim Leergut As String = "Ausstattung:  " & MakroID & "  " & Anlage.Bezeichnung.Replace("&", "&&")
                Table.Cell(1, 1).Range.InsertAfter(Leergut)
                Table.Cell(2, 1).Range.InsertAfter("Nr.")
                Table.Cell(2, 2).Range.InsertAfter("Bezeichnung")

                Dim MakroSpaltenBase As KDMakroSpalteBaseCollection
                MakroSpaltenBase = KDMakroSpaltenProvider.GetMakroSpalten(MakroID)
                Dim j As Integer = 1
                For Each oneColumn In MakroSpaltenBase
                    Table.Cell(2, j + 2).Range.InsertAfter(oneColumn.Bezeichnung)
                    j += 1
                Next
                Table.Cell(2, 1).Select()
                _WordApp.Selection.Range.ParagraphFormat.Alignment = 2
                NeueSeite = False
                index = 3
            End If

            Table.Cell(index, 1).Range.InsertAfter(oneAusstattung.ZeilenNr)
            Table.Cell(index, 2).Range.InsertAfter(oneAusstattung.Bezeichnung)
            Dim x As Integer = 1
            For Each oneAusstFeld In oneAusstattung.Felder
                ' Empty values are skipped but `x` still advances, so later values stay under
                ' their own captions.
                If Not IsStringLeer(oneAusstFeld.Wert) Then
                    Table.Cell(index, 2 + x).Range.InsertAfter(oneAusstFeld.Wert)
                End If
                x += 1
            Next
            Table.Cell(index, 1).Select()
            _WordApp.Selection.Range.ParagraphFormat.Alignment = 2
            index += 1
        Next

        ' Auto-fit is turned on only after all text is in place, so column widths follow the
        ' content.
        Try
            Table.AllowAutoFit = True
            Table.AutoFitBehavior(1)
        Catch ex As Exception
        End Try
        ' Title and caption rows are marked to repeat on each page; bold is set after `AutoFormat`
        ' so the format does not replace it.
        Table.Rows(1).HeadingFormat = True
        Table.Rows(2).HeadingFormat = True
        Table.AutoFormat(Format:=AutoFormatTyp, ApplyHeadingRows:=False)
        Table.Rows(1).Borders(-3).LineStyle = 1
        Table.Rows(1).Range.Font.Bold = True
        Table.Rows(2).Range.Font.Bold = True
        Try
            Table.AllowPageBreaks = False
        Catch ex As Exception
        End Try

    End Sub

End Class
