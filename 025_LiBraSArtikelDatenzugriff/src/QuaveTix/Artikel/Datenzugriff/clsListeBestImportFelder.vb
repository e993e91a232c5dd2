' Builds a fixed list of import target fields, each pairing a
' clsExcelImport.TypSchnellwareneingangZielfeld value with a text label, and stores them in this
' collection ordered by label. The constructor first fills a temporary collection in declaration
' order. It then copies the entries into itself through a query sorted on Bezeichnung, so index
' positions follow the labels rather than the enum values. The list is complete once New returns.
Imports LiBraS.Artikel.Datenzugriff
Imports System.Collections.ObjectModel

Namespace Global.LiBraS.Artikel.Datenzugriff
''' <summary>
''' As a Collection(Of clsFeldname), the list can still be changed afterwards, and Add appends at
''' the end without re-sorting.
''' </summary>
Public Class clsListeBestImportFelder
    Inherits Collection(Of clsFeldname)

    ''' <summary>
    ''' One list entry: the target field value plus the label the list is sorted by.
    ''' </summary>
    Public Class clsFeldname
        Public Property FeldNr As clsExcelImport.TypSchnellwareneingangZielfeld
        Public Property Bezeichnung As String
        ''' <summary>
        ''' Both values are stored as given; an empty or repeated label is accepted.
        ''' </summary>
        Public Sub New(ByVal _FeldNr As clsExcelImport.TypSchnellwareneingangZielfeld, ByVal _Bez As String)
            FeldNr = _FeldNr
            Bezeichnung = _Bez
        End Sub
    End Class

    Public Sub New()
        ' Temporary holder for the 32 entries in declaration order; they reach Me only after
        ' sorting.
        Dim colFelder As New Collection(Of clsFeldname)
        ' The empty label sorts ahead of every non-empty label, so OhneZuordnung ends up at index
        ' 0 of the finished list.
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.OhneZuordnung, ""))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.BestellNr, "BestellNr"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.BratavanNr, "BratavanNr"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.KNVNummer, "KNVNummer"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.VerkehrsNr_Absender, "VerkehrsNr_Absender"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Verlag, "Verlag"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.EigeneArtikelNummer, "EigeneArtikelNummer"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Referenznummer, "Referenznummer"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Matchcode_blockieren, "Matchcode_blockieren"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Warengruppe_blockieren, "Warengruppe_blockieren"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.VK_blockieren, "VK_blockieren"))
        ' Some labels differ from their enum names, for example LSNr_PosNr is "Lieferschein PosNr"
        ' and Menge is "Menge bestellt"; such entries are placed by this label text, not by the
        ' enum name.
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.LSNr_PosNr, "Lieferschein PosNr"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.LSNr, "LieferscheinNr"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Meldenummer, "Meldenummer"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.RRMenge, "RRMenge"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.RRDatum, "RRDatum"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Partie, "Partie"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.WarGrIndex, "WarGrIndex"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Warengruppe, "Warengruppe"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.MinBestand, "MinBestand"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.MaxBestand, "MaxBestand"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.LieferantNr, "LieferantNr"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.MWST, "MWST"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.VK, "VK"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.BruttoEK, "BruttoEK"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.NettoEK, "NettoEK"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Rabatt, "Rabatt"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Titel, "Titel"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Matchcode, "Matchcode"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.Menge, "Menge bestellt"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.MengeGeliefert, "Menge geliefert"))
        colFelder.Add(New clsFeldname(clsExcelImport.TypSchnellwareneingangZielfeld.EAN, "EAN"))

        'Sortierung nach Benennung
        For Each sItem In From s In colFelder Select s Order By s.Bezeichnung
            ' Entries are appended in sorted order, so Me(0) through Me(31) run from the first
            ' label to the last.
            Me.Add(sItem)
        Next sItem

    End Sub

End Class
End Namespace
