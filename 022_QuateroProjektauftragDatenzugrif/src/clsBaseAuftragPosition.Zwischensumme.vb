Partial Public MustInherit Class clsBaseAuftragPosition

    ''' <summary>
    ''' Subtotal and surcharge lines: inside a package the package's own calculation stands
    ''' (ZuschlagInPaketBerechnen). Outside, the line's calculation details become the sum of the
    ''' priced lines of its range (VonPosition to BisPosition, from the first line up to the line
    ''' itself when none is set), each line's details times its quantity; alternative, eventual,
    ''' ignored and uncharged lines are left out. A percentage surcharge (Z_Zuschlag) takes its
    ''' quantity as percent of that sum.
    ''' </summary>
    Private Shared Sub ZwischensummeBerechnen(ByVal Pos As clsBaseAuftragPosition)
        Dim ZPos As clsAuftragPosition = TryCast(Pos, clsAuftragPosition)
        If ZPos Is Nothing OrElse ZPos.ParentPositionCollection Is Nothing Then Exit Sub
        If ZPos.IsPaketPos AndAlso Not ZPos.IsPaketAnfang AndAlso ZPos.PaketAnfang IsNot Nothing Then
            ZuschlagInPaketBerechnen(ZPos, CType(ZPos.PaketAnfang, clsAuftragPosition))
            Exit Sub
        End If
        Dim Summe As New clsKalkulationDetails(ZPos.MWSTID, ZPos)
        Dim P As clsBaseAuftragPosition = If(CType(ZPos.VonPosition, clsBaseAuftragPosition), CType(ZPos.ParentPositionCollection, clsBaseAuftragPositionCollection)(0))
        While P IsNot Nothing AndAlso P IsNot ZPos
            If P.IsPositionMitPreis() AndAlso Not (P.Alternativ OrElse P.Eventual OrElse P.Ignorieren OrElse P.OhneBerechnung) Then
                clsKalkulationDetails.WerteUebertragen(Summe, CType(P.KalkDetails, clsKalkulationDetails) * P.AktAnzeigeMenge, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
            End If
            If P Is ZPos.BisPosition Then Exit While
            P = CType(P.NextPosition, clsBaseAuftragPosition)
        End While
        Dim Faktor As Double = If(ZPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag, ZPos.AktAnzeigeMenge / 100, 1)
        clsKalkulationDetails.WerteUebertragen(CType(ZPos.KalkDetails, clsKalkulationDetails), Summe * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.GleichSetzen)
    End Sub
End Class
