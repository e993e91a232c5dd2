' Appends to a Word document, through late-bound COM objects, a table of the due dates that belong
' to one piece of equipment. The equipment number is mapped through the tree provider to its
' contract node, and each due date of that node fills one row beneath a header row. Formatting
' goes through the shared _WordApp instance and its Selection, and the passed range is finally
' moved behind the table. Nothing is written when Word, the document, the number or the due-date
' list is missing or empty.
Imports Quatero.Kundendienst.Allgemein

Partial Public Class KDDruckWordProvider

#Region "API"

#End Region

#Region "Ausstattungsspezifischeen Bereich"

    Private Sub FälligkeitenAnhängen(ByVal WordDoc As Object, ByVal AusstattungsNr As Integer, ByVal FontName As String,
                                     ByVal Fontsize As Single, ByVal Rng As Object)

        If Not ((_WordApp IsNot Nothing) AndAlso (WordDoc IsNot Nothing)) Then Exit Sub
        If AusstattungsNr <= 0 Then Exit Sub

        ' The equipment's tree node is resolved first, then its child node of contract type, whose
        ' due dates are loaded.
        Dim AusstBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AusstattungsNr)
        Dim ParentBaumID As Integer = KDBaumProviderBasis.GetChildBaumID(AusstBaumID, KDObjectTyp.Vertrag)
        Dim Fälligkeiten As KDFälligkeitCollection = KDFälligkeitProvider.GetFälligkeiten(ParentBaumID)
        If Fälligkeiten.Count <= 0 Then Exit Sub

        Dim Tbl As Object
        Dim Spalten As Integer = 4
        Rng.InsertBreak(6)
        Rng.InsertAfter(vbCrLf & vbCrLf & vbCrLf)

        ' One extra row holds the headers: 3 due dates give a 4-row, 4-column table.
        Tbl = _WordApp.Selection.Tables.Add(Rng, Fälligkeiten.Count + 1, Spalten)
        Tbl.Range.Font.Name = FontName
        Tbl.Range.Font.Size = Fontsize

        ' ...and allow autofit to contents
        Try
            ' Wrapped in Try so a failing layout setting does not abort building the table.
            Tbl.AutoFitBehavior(1)          ' fit contents
            Tbl.AllowPageBreaks = False     ' no page breaks
            Tbl.TopPadding = 2
            Tbl.BottomPadding = 1
        Catch ex As Exception
        End Try

        Tbl.Cell(1, 1).Range.InsertAfter("Nr.")
        Tbl.Cell(1, 2).Range.InsertAfter("Bezeichnung")
        Tbl.Cell(1, 3).Range.InsertAfter("Fälligkeit")
        Tbl.Cell(1, 4).Range.InsertAfter("Intervall")

        ' Data rows start at 2 because row 1 holds the headers.
        Dim Zeile As Integer = 2
        For Each Fälligkeit As KDFälligkeit In Fälligkeiten
            Tbl.Cell(Zeile, 1).Range.InsertAfter(Fälligkeit.ZeilenNr)
            Tbl.Cell(Zeile, 2).Range.InsertAfter(Fälligkeit.Bezeichnung)
            Tbl.Cell(Zeile, 3).Range.InsertAfter(Fälligkeit.Fälligkeit)
            Tbl.Cell(Zeile, 4).Range.InsertAfter(Fälligkeit.GetIntervallBezeichnung())
            Zeile += 1
        Next

        ' Use "Grid 1" AutoFormat from Word 9
        Tbl.AutoFormat(Format:=wdTableFormatGrid1)

        ' Return table to autofit to contents
        Try
            Tbl.AutoFitBehavior(1)          ' fit contents
        Catch ex As Exception
        End Try

        ' Formatting works through the application Selection, so this moves the user's selection.
        Tbl.Rows(1).Select()
        ' Make the  table's header row text bold
        _WordApp.Selection.Range.Font.Bold = True
        ' Make the  table's header row text 11 point
        _WordApp.Selection.Range.Font.Size = 11

        Tbl.Columns(1).Select()
        ' Set cell alignment
        _WordApp.Selection.ParagraphFormat.Alignment = 2

        ' Position the cursor at the end of the table 
        Rng.Start = Tbl.Range.End + 1
        ' Start and End are set on the caller's range object itself, collapsing it just after the
        ' table.
        Rng.End = Tbl.Range.End + 1
        Rng.Select()

        Rng = _WordApp.Selection.Range

    End Sub

#End Region

End Class
