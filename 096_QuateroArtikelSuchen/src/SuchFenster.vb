' Shows an article search dialog built from the inherited search state and reads its result back,
' and can also match a new search against a WarenkorbID. Both ÖffneSuchFenster overloads end in
' the one that builds Artikel_Suchen, shows it modally, then calls SuchErgebnisLesen.
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Public Class SuchFenster
	Inherits Suche


    Public Sub NeueArtikelSuche_MitWarenkorbAbgleichen(WarenkorbID As Integer)
        Dim ArtUGS As New ArtikelUGS_Verarbeiten
        Dim ArtSWS As New Artikel_Suchen

        ' The grid is set only when filling returns True.
        If ArtUGS.UGS_MitWarenkorb_Fuellen(WarenkorbID) Then
            ArtSWS.grdArtikelWarenkorbSetzen()
        End If
    End Sub
	
	Public Sub ÖffneSuchFenster(SuchIndex As ArtikelSuche.SuchIndexe, Optional ByVal VKZahlenBerechnen As Boolean = True, Optional ByVal NurEinArtikelWählbar As Boolean = False, Optional ByVal SpezielleWhereBedingung As String = "")
        Dim LeererSuchbegriffAdresse As Boolean
		
		' Whether Suchbegriff is empty goes to the dialog as its first argument.
		LeererSuchbegriffAdresse = UtilString.IsStringLeer(Suchbegriff)

        Dim ArtSWS As New Artikel_Suchen(LeererSuchbegriffAdresse, AufrufVonModul, Suchbegriff, SpezielleWhereBedingung, NurEinArtikelWählbar, VKZahlenBerechnen, HKZ, UtilInt.NZ(LagerNummer, 0), SuchIndex)
        ArtSWS.ShowDialog()

        ' ShowDialog blocks, so the result is read only after the dialog closes.
        SuchErgebnisLesen()
    End Sub
	
	Public Sub ÖffneSuchFenster(Optional ByVal VKZahlenBerechnen As Boolean = True, Optional ByVal NurEinArtikelWählbar As Boolean = False, Optional ByVal SpezielleWhereBedingung As String = "")
        ' Nothing gives the enum its zero value.
        Dim SuchIndex As ArtikelSuche.SuchIndexe = Nothing

        Me.ÖffneSuchFenster(SuchIndex, VKZahlenBerechnen, NurEinArtikelWählbar, SpezielleWhereBedingung)
	End Sub
	
	Public Sub New()
        ' Init runs before any method can be called.
        Init()
    End Sub
End Class
