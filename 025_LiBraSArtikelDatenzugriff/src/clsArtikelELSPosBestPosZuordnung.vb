''' <summary>
''' Keeps which order lines the delivered quantities of one goods receipt are booked to, so that
''' further delivery lines of the same article go to the order lines still open.
''' </summary>
Public Class clsArtikelELSPosBestPosZuordnung

    Public Class Zuordnung
        Public Property Artikelident As Integer
        Public Property VorgangNr As Integer
        Public Property LfdNr As Integer
        Public Property Menge As Double
        Public Property Wareneingang As Boolean
    End Class

    Public ReadOnly Property Zuordnungen As New List(Of Zuordnung)

    Public Sub AddZuordnung(Artikelident As Integer, VorgangNr As Integer, LfdNr As Integer, Menge As Double, Wareneingang As Boolean)
        Zuordnungen.Add(New Zuordnung With {.Artikelident = Artikelident, .VorgangNr = VorgangNr, .LfdNr = LfdNr, .Menge = Menge, .Wareneingang = Wareneingang})
    End Sub

    ''' <summary>The quantity already booked to an order line.</summary>
    Public Function MengeZugeordnet(VorgangNr As Integer, LfdNr As Integer) As Double
        Return Zuordnungen.Where(Function(z) z.VorgangNr = VorgangNr AndAlso z.LfdNr = LfdNr).Sum(Function(z) z.Menge)
    End Function

    ''' <summary>
    ''' Books Menge to the open order line of the article named by the delivery line (ELSVorgangNr,
    ''' ELSLfdNr), else to the first one with quantity left, and returns it in VorgangNr and LfdNr.
    ''' False when the article has no order line with quantity left.
    ''' </summary>
    Public Function ErsteMöglicheZuordnung(Artikelident As Integer, Menge As Double, Wareneingang As Boolean,
                                           ByRef VorgangNr As Integer, ByRef LfdNr As Integer,
                                           ELSVorgangNr As Integer, ELSLfdNr As Integer) As Boolean
        Dim Offen As New List(Of tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)
        Using Rs As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
            For Each R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow In Rs.GetDataByBestelltArtikelident(Artikelident)
                If R.Menge - MengeZugeordnet(R.VorgangNr, R.LfdNr) > 0 Then Offen.Add(R)
            Next
        End Using
        If Offen.Count = 0 Then Return False
        Dim Treffer = Offen.FirstOrDefault(Function(r) r.VorgangNr = ELSVorgangNr AndAlso r.LfdNr = ELSLfdNr)
        If Treffer Is Nothing Then Treffer = Offen(0)
        VorgangNr = Treffer.VorgangNr
        LfdNr = Treffer.LfdNr
        AddZuordnung(Artikelident, VorgangNr, LfdNr, Menge, Wareneingang)
        Return True
    End Function
End Class
