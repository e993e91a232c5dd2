Partial Public Class clsPositionCollection

    ''' <summary>
    ''' Structure data of a project order: each line gets as ParentPos the nearest line before it
    ''' that stands on a higher hierarchy level (title, lot, section, main section); lines above
    ''' every level get Nothing. The whole list is walked in its order, so StartPos is not needed.
    ''' </summary>
    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)
        Dim Stufen As New List(Of clsBaseAuftragPosition)
        For Each Pos As clsBaseAuftragPosition In Items
            Do While Stufen.Count > 0 AndAlso Not evrovanProjektauftrag.HierarchieHöher(Stufen(Stufen.Count - 1).Zeilentyp, Pos.Zeilentyp)
                Stufen.RemoveAt(Stufen.Count - 1)
            Loop
            Pos.ParentPos = If(Stufen.Count > 0, Stufen(Stufen.Count - 1), Nothing)
            If evrovanProjektauftrag.IsHierarchieStufe(Pos.Zeilentyp) Then Stufen.Add(Pos)
        Next
    End Sub

    Public Overloads Sub StrukturdatenAktualisieren()
        StrukturdatenAktualisieren("")
    End Sub
End Class
