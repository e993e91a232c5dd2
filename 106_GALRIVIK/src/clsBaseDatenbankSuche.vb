''' <summary>
''' Merges article search results into one list without duplicates. Each incoming article is matched
''' to a stored one by barcode or by one of four supplier order numbers, then either appended or
''' folded into the stored article. Two SortedList indexes map a barcode or a prefixed order number
''' to the article's 1-based position in a Visual Basic Collection. Every add updates these indexes
''' so later calls can find the entry.
''' </summary>
Public Class clsBaseDatenbankSuche
    Public Event NeuerArtikelGespeichert(ByVal NeuerArtikel As clsBaseArtikel)
    ''' <summary>
    ''' Maps barcode text to a 1-based position in objArtikelCol.
    ''' </summary>
    Private objIndexEAN As New SortedList
    ''' <summary>
    ''' Keys carry a two-letter supplier prefix ("LI", "UM", "KN", "KÖ"), so equal numbers from
    ''' different suppliers stay apart. Values are positions in objArtikelCol.
    ''' </summary>
    Private objIndexBestellNr As New SortedList
    ''' <summary>
    ''' A Visual Basic Collection, so positions start at 1 and match the values stored in both
    ''' indexes.
    ''' </summary>
    Private objArtikelCol As New Collection
    Private objParentGridView As clsBibResultDataGridView
    Private objAktiveSucheAPIs As clsSuchAPIs

    Public Property DataGridView() As clsBibResultDataGridView
        Get
            Return objParentGridView
        End Get
        Set(ByVal value As clsBibResultDataGridView)
            objParentGridView = value
        End Set
    End Property

    ''' <summary>
    ''' Lookup order is: any barcode, then the Bratavan, Umbreit, KNV and KÖ order numbers. An article
    ''' with no barcode at all is neither stored nor indexed.
    ''' </summary>
    Public Sub AddGefundenenArtikel(ByVal Artikel As clsBaseArtikel)
        Dim intTemp As Integer
        If Artikel.EANCollection.Count > 0 Then
            Dim Found As Boolean = False
            ' The first barcode found in the index wins, and the remaining barcodes are not
            ' checked.
            For i As Integer = 1 To Artikel.EANCollection.Count
                If objIndexEAN.ContainsKey(Artikel.EANCollection(i).GetEAN) Then
                    intTemp = CInt(objIndexEAN(Artikel.EANCollection(i).GetEAN))
                    Found = True
                    Exit For
                End If
            Next
            If Found = False Then
                If Artikel.BratavanNummer <> "" AndAlso objIndexBestellNr.ContainsKey("LI" & Artikel.BratavanNummer) Then
                    intTemp = CInt(objIndexBestellNr("LI" & Artikel.BratavanNummer))
                    Found = True
                End If
            End If
            If Found = False Then
                If Artikel.UmbreitNummer <> "" AndAlso objIndexBestellNr.ContainsKey("UM" & Artikel.UmbreitNummer) Then
                    intTemp = CInt(objIndexBestellNr("UM" & Artikel.UmbreitNummer))
                    Found = True
                End If
            End If
            If Found = False Then
                If Artikel.KNVNummer <> "" AndAlso objIndexBestellNr.ContainsKey("KN" & Artikel.KNVNummer) Then
                    intTemp = CInt(objIndexBestellNr("KN" & Artikel.KNVNummer))
                    Found = True
                End If
            End If
            If Found = False Then
                If Artikel.KOENummer <> "" AndAlso objIndexBestellNr.ContainsKey("KÖ" & Artikel.KOENummer) Then
                    intTemp = CInt(objIndexBestellNr("KÖ" & Artikel.KOENummer))
                    Found = True
                End If
            End If
            Dim objArtikel As clsBaseArtikel
            ' A new article goes to the end, and its position is the new Count. For example, the
            ' third stored article gets 3, which every index entry then records.
            If Not Found Then
                objArtikelCol.Add(Artikel)
                intTemp = objArtikelCol.Count
                For i As Integer = 1 To Artikel.EANCollection.Count
                    objIndexEAN.Add(Artikel.EANCollection(i).GetEAN, objArtikelCol.Count)
                Next
                objArtikel = Artikel
            Else
                ' On a match, the stored article is updated and the incoming object is not kept.
                objArtikel = DirectCast(objArtikelCol.Item(intTemp), clsBaseArtikel)
            End If
            ' Each non-empty order number is copied onto the stored article, and its index entry
            ' is re-pointed at intTemp. The remove-then-add is needed because SortedList.Add
            ' throws on an existing key. Example: article 1 has barcode A and LI123. A later
            ' article with barcode B, LI123 and UM9 matches through LI123, so article 1 gains
            ' UmbreitNummer 9 and "UM9" maps to 1.
            If Artikel.BratavanNummer <> "" Then
                objArtikel.BratavanNummer = Artikel.BratavanNummer
                If objIndexBestellNr.ContainsKey("LI" & Artikel.BratavanNummer) Then
                    objIndexBestellNr.Remove("LI" & Artikel.BratavanNummer)
                End If
                objIndexBestellNr.Add("LI" & Artikel.BratavanNummer, intTemp)
            End If
            If Artikel.UmbreitNummer <> "" Then
                objArtikel.UmbreitNummer = Artikel.UmbreitNummer
                If objIndexBestellNr.ContainsKey("UM" & Artikel.UmbreitNummer) Then
                    objIndexBestellNr.Remove("UM" & Artikel.UmbreitNummer)
                End If
                objIndexBestellNr.Add("UM" & Artikel.UmbreitNummer, intTemp)
            End If
            If Artikel.KNVNummer <> "" Then
                objArtikel.KNVNummer = Artikel.KNVNummer
                If objIndexBestellNr.ContainsKey("KN" & Artikel.KNVNummer) Then
                    objIndexBestellNr.Remove("KN" & Artikel.KNVNummer)
                End If
                objIndexBestellNr.Add("KN" & Artikel.KNVNummer, intTemp)
            End If
            If Artikel.KOENummer <> "" Then
                objArtikel.KOENummer = Artikel.KOENummer
                If objIndexBestellNr.ContainsKey("KÖ" & Artikel.KOENummer) Then
                    objIndexBestellNr.Remove("KÖ" & Artikel.KOENummer)
                End If
                objIndexBestellNr.Add("KÖ" & Artikel.KOENummer, intTemp)
            End If
        End If
    End Sub

    Public Sub New()
    End Sub

End Class
