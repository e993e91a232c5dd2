''' <summary>
''' Wraps an existing bundle position with a discount by copying its fields and exposing a
''' discounted selling price derived from VK.
''' </summary>
Public Class BundleRabattInfo
    Inherits ArtikelBundleDaten

    Public ReadOnly Property VK_Rabattiert As Double
        Get
            ' Rabatt is a fraction: VK 20 with Rabatt 0.15 gives 20 - 3 = 17.00, rounded to two
            ' decimals.
            Return Math.Round(VK - (VK * CDbl(_Rabatt.Rabatt)), 2)
        End Get

    End Property
    Private _Rabatt As RabattInfo
    Sub New(
        bundleDaten As ArtikelBundleDaten,
        Rabatt As RabattInfo
    )
        ' Fields are copied one by one, so a property added to ArtikelBundleDaten must also be
        ' copied here.
        Anzahl = bundleDaten.Anzahl
        Bezeichnung = bundleDaten.Bezeichnung
        EAN = bundleDaten.EAN
        InternalIdent = bundleDaten.InternalIdent
        IsHauptPos = bundleDaten.IsHauptPos
        KopfArtikelident = bundleDaten.KopfArtikelident
        Leistungsart = bundleDaten.Leistungsart
        MWST = bundleDaten.MWST
        VK = bundleDaten.VK
        Zollwarennummer = bundleDaten.Zollwarennummer
        _Rabatt = Rabatt
    End Sub
End Class
