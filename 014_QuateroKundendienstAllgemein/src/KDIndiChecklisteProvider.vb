''' <summary>
''' Deletes an individual checklist, removing its positions and locations before its head row, and
''' ignores non-positive IDs.
''' </summary>
Public Class KDIndiChecklisteProvider

    Public Shared Sub IndiChecklisteLöschen(ByVal ChecklistenID As Integer)
        If Not ChecklistenID > 0 Then Exit Sub
        KDIndiChecklistePositionProvider.ChecklistenPositionenLöschen(ChecklistenID)
        KDIndiChecklisteStandortProvider.ChecklistenStandorteLöschen(ChecklistenID)
        Dim nChecklisteKopf As New KDIndiChecklisteKopf(ChecklistenID)
        nChecklisteKopf.Löschen()
    End Sub

End Class
