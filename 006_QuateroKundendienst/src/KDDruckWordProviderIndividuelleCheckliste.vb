' Writes an individual checklist into a Word document through late-bound Word calls. It reads the
' checklist head, positions and locations, then builds a table sized from their counts and fills
' the header row and one row per position. Finally it moves Rng past the table so that later
' content follows it.
Imports Quatero.Kundendienst.Allgemein

Partial Public Class KDDruckWordProvider

    ''' <summary>
    ''' Appends the individual checklist at Rng as one table: its name and locations in the header
    ''' row, one row per position with the article text and the quantity.
    ''' </summary>
    Private Sub IndividuelleCheckListeAnhängen(ByVal WordDoc As Object, ByVal CheckListenID As Integer, ByVal FontName As String, ByVal Fontsize As Single, ByVal Rng As Object)
        ' Nothing is written without a Word instance, a document or a positive checklist ID.
        If _WordApp Is Nothing OrElse WordDoc Is Nothing OrElse CheckListenID <= 0 Then Exit Sub
        Dim Kopf As New KDIndiChecklisteKopf(CheckListenID)
        Kopf.Nachlesen()
        Dim Positionen As KDIndiChecklistePositionCollection = KDIndiChecklistePositionProvider.GetChecklistePositionen(CheckListenID)
        Dim Standorte As KDIndiChecklisteStandortCollection = KDIndiChecklisteStandortProvider.GetChecklisteStandorte(CheckListenID)

        ' The table has one header row plus one row per position, and two fixed columns plus one
        ' per location; for example, 3 positions and 2 locations give a 4 by 4 table.
        Dim T As Object = _WordApp.Selection.Tables.Add(Rng, Positionen.Count + 1, Standorte.Count + 2)
        T.Range.Font.Name = FontName
        T.Range.Font.Size = Fontsize
        T.Cell(1, 1).Range.InsertAfter(Quatero.Basis.Datentypen.UtilString.NZ(Kopf.Bezeichnung))
        T.Cell(1, 2).Range.InsertAfter("Menge")
        Dim Col As Integer = 3
        For Each Standort As KDIndiChecklisteStandort In Standorte
            T.Cell(1, Col).Range.InsertAfter(Standort.Bezeichnung)
            Col += 1
        Next
        Dim Row As Integer = 2
        For Each Position As KDIndiChecklistePosition In Positionen
            ' Only Text1 of the article is used, and it is empty when no article matches.
            T.Cell(Row, 1).Range.InsertAfter(KDArtikelProvider.GetArtikelTexte(Position.HKZ, Position.BestellNummer)(0))
            T.Cell(Row, 2).Range.InsertAfter(CStr(Position.Menge))
            Row += 1
        Next
        T.AutoFormat(Format:=wdTableFormatGrid1)
        ' Start and End are both set past the table's end, so the next insert lands outside the
        ' table.
        Rng.Start = T.Range.End + 1
        Rng.End = T.Range.End + 1
    End Sub

End Class
