Partial Public MustInherit Class clsBaseAuftragPositionCollection

    ''' <summary>
    ''' Gives Pos the OZ that the order's OZ mask yields at its place: the numbers are generated
    ''' from the first line down to Pos. With a freely chosen OZ (WAHLFREI) or no mask the entered
    ''' OZ stays.
    ''' </summary>
    Protected Sub SetRichtigeOZ(ByVal Pos As clsBaseAuftragPosition)
        If Pos Is Nothing OrElse Projektauftrag Is Nothing OrElse Projektauftrag.OZMaskeWahlfrei OrElse Projektauftrag.OZMaske = "" Then Exit Sub
        Dim OZGen As New ProjektRegieauftrag.Basis.clsOZErzeugung(Projektauftrag.OZMaske)
        OZGen.StartOZErzeugung()
        For Each P As clsBaseAuftragPosition In Items
            Dim strOZ As String = OZGen.AddPosition(P.Zeilentyp, P.Kennung, P.EP, P.Menge)
            If P Is Pos Then
                If strOZ <> "" Then Pos.OZDirekt = strOZ
                Exit For
            End If
        Next
    End Sub
End Class
