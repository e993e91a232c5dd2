''' <summary>
''' On load, fills read-only totals of open invoices, credit notes, account balances and cash
''' balances from one KontoüConnect.GetLiquidität call, then derives a liquidity figure from them.
''' </summary>
Public Class KontoüberwLiquidität

    Private Sub KontoüberwLiquidität_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LoadSummen()
    End Sub

    Private Sub LoadSummen()
        Dim liq As KontoüConnect.Liquidität = KontoüConnect.GetLiquidität()

        txtDebiRech.EvrovanText = liq.Summe_DebitorenRechnungenOffen
        txtDebiGs.EvrovanText = liq.Summe_DebitorenGutschriftOffen
        txtKrediRech.EvrovanText = liq.Summe_KreditorenRechnungenOffen
        txtKrediGs.EvrovanText = liq.Summe_KreditorenGutschrfitOffen

        txtKontobestände.EvrovanText = liq.Summe_Kontobestände
        txtKassenbestande.EvrovanText = liq.Summe_Kassenbestände

        ' Debtor invoices and creditor credit notes add, while creditor invoices and debtor credit
        ' notes subtract. For example, 100 − 10 − 50 + 5 + 200 + 20 = 265.
        txtLiquidität.EvrovanText = liq.Summe_DebitorenRechnungenOffen - liq.Summe_DebitorenGutschriftOffen - liq.Summe_KreditorenRechnungenOffen + liq.Summe_KreditorenGutschrfitOffen + liq.Summe_Kontobestände + liq.Summe_Kassenbestände

    End Sub

End Class
