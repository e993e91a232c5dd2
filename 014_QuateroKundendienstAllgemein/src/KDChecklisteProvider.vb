''' <summary>
''' Deletes a whole checklist for a positive ID, removing its Standorte and objects before the
''' header row itself.
''' </summary>
Public Class KDChecklisteProvider

    Public Shared Sub ChecklisteLöschen(ChecklistenID As Integer)
        If ChecklistenID > 0 Then
            KDChecklisteStandortProvider.ChecklistenStandorteLöschen(ChecklistenID)
            KDChecklisteObjektProvider.ChecklistenObjekteLöschen(ChecklistenID)
            Dim kdChecklistenKopf As New KDChecklisteKopf(ChecklistenID)
            kdChecklistenKopf.Löschen()
        End If
    End Sub
End Class
