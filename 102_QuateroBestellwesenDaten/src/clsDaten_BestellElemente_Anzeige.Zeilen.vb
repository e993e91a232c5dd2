''' <summary>
''' Finding and selecting a line of the shown order: by its running number, or as the row the
''' user selected, the way the goods-receipt lists do it.
''' </summary>
Partial Public Class clsDaten_BestellElemente_Anzeige

	''' <summary>The index in Rows of the line with this running number, -1 if none.</summary>
	Public Function GET_RowID_FromLaufendeNummer(ByVal LaufendeNummer As Integer) As Integer
		For i = 0 To objCol.Count - 1
			If objCol(i).LaufendeNummer = LaufendeNummer Then Return i
		Next
		Return -1
	End Function

	''' <summary>Makes the line with this running number the current one; with Markieren also marks it selected.</summary>
	Public Sub SpringezuPosition(ByVal LaufendeNummer As Integer, Optional ByVal Markieren As Boolean = False)
		Dim i = GET_RowID_FromLaufendeNummer(LaufendeNummer)
		If i < 0 Then Return
		If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then SpringeInZeile(objCol(i))
		If Markieren Then objCol(i).IsSelektiert = True
	End Sub

	''' <summary>Puts the line first in the selection unless a line of the same running number stands there.</summary>
	Public Sub SpringeInZeile(ByVal Zeile As clsDaten_BestellElemente_Anzeige_Row)
		If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then
			If SelectedItemList(0) Is Nothing OrElse SelectedItemList(0).LaufendeNummer <> Zeile.LaufendeNummer Then
				SelectedItemList(0) = Zeile
			End If
		End If
	End Sub

	''' <summary>After a new selection the current line's ID and AktZeile are told to the bindings.</summary>
	Private Sub RowSelektieren()
		If AktZeile IsNot Nothing Then ID = AktZeile.ID
		PropertyChanged("AktZeile")
	End Sub

End Class
