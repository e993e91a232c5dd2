' Appends a checklist to a Word document through late-bound Word automation. It reads the
' checklist header and its objects. With more than one object, it first writes a bold title and
' one summary line per object. It then builds one table per object, with a row for each base text
' and a column for each location. After each table it inserts the footer file, if one is set, and
' continues from the selection.
Imports Quatero.Kundendienst.Allgemein


Partial Public Class KDDruckWordProvider


#Region "Declarations"



#End Region

#Region "Checklisten"

    Private Sub CheckListeAnhängen(ByVal WordDoc As Object, ByVal CheckListenID As Integer, ByVal FontName As String, ByVal Fontsize As Single, ByVal Rng As Object)

        ' Without Word, a document or a positive ID, nothing is written.
        If _WordApp Is Nothing OrElse WordDoc Is Nothing OrElse CheckListenID <= 0 Then Exit Sub
        Dim checkklisteKopf As KDChecklisteKopf
        Dim KDCheckListenObjekte As KDChecklisteObjektCollection
        checkklisteKopf = New KDChecklisteKopf(CheckListenID)
        checkklisteKopf.Nachlesen()

        KDCheckListenObjekte = KDChecklisteObjektProvider.GetChecklisteObjekte(CheckListenID)
        Dim AnzObjekte As Integer = KDCheckListenObjekte.Count

        ' With exactly one object, no title or summary is written and the table starts at the
        ' given range.
        If AnzObjekte > 1 Then
            Rng.InsertBreak(6)
            Rng.InsertBreak(6)
            Rng.InsertAfter(Quatero.Basis.Datentypen.UtilString.NZ(checkklisteKopf.Bezeichnung))
            Rng.Font.Bold = True
            Rng.InsertAfter(vbCrLf & vbCrLf & vbCrLf)

            For Each KDObjekt As KDChecklisteObjekt In KDCheckListenObjekte
                Dim StandortColl As KDChecklisteStandortCollection = KDChecklisteStandortProvider.GetChecklisteStandorte(KDObjekt.CheckListenObjektID)
                ' An object with three locations, for example, yields "3 " followed by its name.
                Rng.InsertAfter(CStr(StandortColl.Count) & " " & KDObjekt.Bezeichnung & vbCrLf & vbCrLf)
            Next
        End If

        For Each KDObjekt As KDChecklisteObjekt In KDCheckListenObjekte

            Dim KDBasisColl As KDChecklisteWarenkorbProvider.KDChecklistenBasisTextCollection = KDChecklisteWarenkorbProvider.GetChecklisteBasisTexte(KDObjekt.CheckListenBasisID)
            Dim AnzPos As Integer = KDBasisColl.Count

            Dim StandortColl As KDChecklisteStandortCollection = KDChecklisteStandortProvider.GetChecklisteStandorte(KDObjekt.CheckListenObjektID)
            Dim AnzStandorte As Integer = StandortColl.Count
            Dim T As Object

            If AnzObjekte > 1 Then
                ' Collapses the range to its end so the break follows earlier content instead of
                ' replacing it.
                Rng.Start = Rng.End
                Rng.InsertBreak(7)
                Rng.Select()
            End If


            ' Size adds a header row and a label column: 4 base texts and 2 locations give 5 rows
            ' by 3 columns, with cell (1,1) holding the object name.
            T = _WordApp.Selection.Tables.Add(Rng, AnzPos + 1, AnzStandorte + 1)

            T.Range.Font.Name = FontName
            T.Range.Font.Size = Fontsize

            ' Errors from AutoFit or padding are swallowed so the table is still filled.
            Try
                T.AutoFitBehavior(1)
                T.TopPadding = 2
                T.BottomPadding = 1
            Catch ex As Exception
            End Try

            T.Cell(1, 1).Range.InsertAfter(KDObjekt.Bezeichnung)
            Dim Col As Integer = 1
            For Each KDStandort As KDChecklisteStandort In StandortColl
                T.Cell(1, Col + 1).Range.InsertAfter(KDStandort.Bezeichnung)
                Col = Col + 1
            Next

            Dim Row As Integer = 1
            For Each KDpos As KDChecklisteWarenkorbProvider.KDChecklistenBasisText In KDBasisColl
                T.Cell(Row + 1, 1).Range.InsertAfter(KDpos.Text)
                Row = Row + 1
            Next

            ' Formatting follows the filling, and AutoFit is applied again afterwards, again
            ' ignoring errors.
            T.AutoFormat(Format:=wdTableFormatGrid1)
            Try
                T.AutoFitBehavior(1)
            Catch ex As Exception
            End Try

            ' Done after AutoFormat so these fonts are applied last: the header row gets small
            ' plain text and only the object-name cell is bold and larger.
            T.Rows(1).Select()
            _WordApp.Selection.Range.Font.Bold = False
            _WordApp.Selection.Range.Font.Size = 8
            T.Cell(1, 1).Select()
            _WordApp.Selection.Range.Font.Bold = True
            _WordApp.Selection.Range.Font.Size = 11

            ' Places an empty range just past the table so the footer and the next table follow
            ' it.
            Rng.Start = T.Range.End + 1
            Rng.End = T.Range.End + 1
            Rng.Select()

            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(_FussDoc) Then
                _WordApp.Selection.InsertFile(_FussDoc)
            End If

            ' The next object continues from the selection, which lies after the footer when one
            ' was inserted.
            Rng = _WordApp.Selection.Range

        Next


    End Sub

#End Region

End Class
