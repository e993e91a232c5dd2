' Turns a found article into one cash-register line: it searches articles, loads the chosen one
' and copies its data, price and customer discount into the inherited line fields. SucheStarten,
' WeiterSuchen and ZurückSuchen store the search result in BelleTraArtikelResult, and
' ArtikelSucheFüllen mirrors it into Rows. SuchFensterÖffnen, SucheEinenArtikel and Nachlesen
' instead resolve a single article and pass the loaded ArtikelBase to PropertiesBesetzen. Set
' KundenRabatt and AdrNummer before loading, because the price lookup and the discount read them
' at that moment. Errors are shown in a message box, and the functions then return False.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.MVVM
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis
Imports Belletra.Basis.CodeEngine
Imports Belletra.Basis.MVVM
Imports LiBraSBiblio.modArtikel
Imports LiBraSBiblio.modString
Imports System.Data

Public Class clsArtikelHandling_DORDEREL
    Inherits ArtikelSatz_DORDEREL

    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Customer discount in percent: 10 means ten percent off. Zero or less leaves Vk1 equal to
    ''' Vk2.
    ''' </summary>
    Property KundenRabatt () As Double = 0
    ''' <summary>
    ''' Customer address number, passed to every getPriceInfo call so that the price can depend on
    ''' the customer.
    ''' </summary>
    Property AdrNummer () As Int32 = 0
    Shadows Property Suchbegriff As String
    ''' <summary>
    ''' Passed to SucheStarten and SucheEinenArtikel as the full-text flag; defaults to True.
    ''' </summary>
    Property VollTextSuche () As Boolean = True

    ''' <summary>
    ''' Backing list for Rows. It is only cleared and refilled, never replaced, so a view bound to
    ''' Rows keeps receiving its change notifications.
    ''' </summary>
    Dim objColGefundeneArtikel As New ObservableCollection(Of clsDaten_Artikel_Suche_Row_Anzeige)

    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_Artikel_Suche_Row_Anzeige)
        Get
            Return objColGefundeneArtikel
        End Get
    End Property

    ''' <summary>
    ''' Returns the price for a quantity through the ByRef VK and NettoVK, and sets the inherited EK
    ''' to the net purchase price. An empty quantity is treated as 1. With no ArtikelID nothing is
    ''' assigned, so the caller's VK and NettoVK stay unchanged. Missing price fields become 0.
    ''' </summary>
    Sub Get_ArtikelPreis(ByVal Menge As Double, ByRef VK As Double, ByRef NettoVK As Double, ByVal MwstSatz As Double, ByVal MwstKz As Vorgabewerte.eMwsSatz)
        Try
            If UtilDouble.NumLeer(Menge) Then Menge = 1
            If Not UtilInt.NumLeer(ArtikelID) Then
                Dim objArtikel = New ArtikelBase
                objArtikel.ArtikelIdent = ArtikelID
                Dim objPriceInfo = objArtikel.getPriceInfo(Menge, AdrNummer)
                VK = UtilDouble.NZ(objPriceInfo.VK, 0)
                NettoVK = UtilDouble.NZ(objPriceInfo.VK_Netto, 0)
                MwstSatz = UtilDouble.NZ(objPriceInfo.MwstSatz, 0)
                MwstKz = CType(UtilInt.NZ(objPriceInfo.Mwst, 0), Vorgabewerte.eMwsSatz)
                EK = UtilDouble.NZ(objPriceInfo.EK_Netto, 0)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
    Private Sub PropertiesBesetzen(objArtikel As ArtikelCollection, Optional ByVal Zeile As Integer = 0)
        Try
            ' Every field is read from row Zeile of the collection, which defaults to the first
            ' row.
            ArtikelID = UtilInt.NZ(objArtikel.Item(Zeile).ArtikelIdent, 0)

            ArtikelNummer = UtilString.NZ(objArtikel.Item(Zeile).Artikelnummer)
            ISBN = UtilString.NZ(objArtikel.Item(Zeile).ISBN)
            MwstKz = UtilString.NZ(objArtikel.Item(Zeile).Mwst)
            ' The price is looked up with the Menge still held from before. Menge is only reset to
            ' 1 further down, so this order decides which quantity price is used.
            Vk2 = Vorgabewerte.VK2FeldSetzen(UtilDouble.NZ(objArtikel.Item(Zeile).getPriceInfo(Me.Menge, AdrNummer).VK, 0), CType(UtilInt.NZ(MwstKz), Vorgabewerte.eMwsSatz))
            Vk1 = Vk2
            If KundenRabatt > 0 Then
                If DiverseFunktionen.IstRabattierbar(ArtikelID) Then
                    ' Discounted price limited to two decimals. Example: Vk2 20.00 with
                    ' KundenRabatt 10 gives 20 × 0.9 = 18.00. Articles that IstRabattierbar
                    ' rejects keep the full price.
                    Vk1 = UtilDouble.SetNachkomma(UtilDouble.NZ(Vk1 * (1 - (KundenRabatt / 100)), 0), 2)
                End If
            End If
            Matchcode = UtilString.NZ(objArtikel.Item(Zeile).Matchcode, "")
            Bezeichnung = UtilString.NZ(objArtikel.Item(Zeile).Bezeichnung, "")
            ' Every freshly loaded article starts as a one-piece line, whatever quantity was used
            ' for the price above.
            Menge = 1
            ' The line discount records the customer percentage even when the article was not
            ' discountable and Vk1 stayed at full price.
            Rabatt = UtilDouble.NZ(KundenRabatt, 0)
            EK = UtilDouble.NZ(objArtikel.Item(Zeile).EK, 0)
            LetztEkDatum = UtilDate.NZ(objArtikel.Item(Zeile).LetztEKDatum)
            BewegungsDatum = UtilDate.NZ(objArtikel.Item(Zeile).LetztVKDatum)
            LagerBestand = UtilDouble.NZ(objArtikel.Item(Zeile).Bestand, 0)
            Rabattierbar = UtilBool.NZ(objArtikel.Item(Zeile).Rabattierbar, False)
            BestellteMenge = UtilDouble.NZ(objArtikel.Item(Zeile).GetAnzahlBestellungen, 0)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Same copying as the collection overload, plus bundle data, the reservation check and the
    ''' third-party voucher case. Nachlesen and SuchFensterÖffnen both end here.
    ''' </summary>
    Private Sub PropertiesBesetzen(objArtikel As ArtikelBase)
        Try
            ArtikelID = UtilInt.NZ(objArtikel.ArtikelIdent, 0)
            ArtikelNummer = UtilString.NZ(objArtikel.Artikelnummer)
            ISBN = UtilString.NZ(objArtikel.ISBN)
            MwstKz = objArtikel.Mwst
            Vk2 = Vorgabewerte.VK2FeldSetzen(UtilDouble.NZ(objArtikel.getPriceInfo(Me.Menge, AdrNummer).VK, 0), CType(UtilInt.NZ(MwstKz), Vorgabewerte.eMwsSatz))
            Vk1 = Vk2
            If KundenRabatt > 0 Then
                If DiverseFunktionen.IstRabattierbar(objArtikel.ArtikelIdent) Then
                    Vk1 = UtilDouble.SetNachkomma(UtilDouble.NZ(Vk1 * (1 - (KundenRabatt / 100)), 0), 2)
                End If
            End If
            Matchcode = objArtikel.Matchcode
            Bezeichnung = objArtikel.Bezeichnung
            Menge = 1
            Rabatt = KundenRabatt
            LetztEkDatum = objArtikel.LetztEKDatum
            BewegungsDatum = objArtikel.LetztVKDatum
            LagerBestand = objArtikel.Bestand
            EK = UtilDouble.NZ(objArtikel.EK, 0)

            ' With no bundle data the count is 0, so callers can test AnzahlBundleArtikel without
            ' a null check.
            If objArtikel.BundleDaten IsNot Nothing Then
                AnzahlBundleArtikel = objArtikel.BundleDaten.Count
            Else
                AnzahlBundleArtikel = 0
            End If
            BundleDaten = objArtikel.BundleDaten

            Rabattierbar = objArtikel.Rabattierbar
            BestellteMenge = objArtikel.GetAnzahlBestellungen
            ' Runs only when the global setting ArbeitenOhneAbholschein is on. It needs ArtikelID
            ' and LagerBestand set above.
            If VorgabenVerwalten.globalVorgaben.ArbeitenOhneAbholschein Then ReservierungenCheck()
            ' A third-party voucher article turns the line into a voucher transaction, and the
            ' ISBN field is overwritten with a marker text.
            If clsDaten_Gutscheine.IS_FremdGutschutscheinArtikel(ArtikelID) Then
                VorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Gutschein
                ISBN = "Fremd Gutschein"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Choices offered for where the sold piece comes from. ReservierungenCheck rebuilds it for the
    ''' current article.
    ''' </summary>
    Property objColGefundeneReservierungen As New ObservableCollection(Of clsArtikelSatzBeiReservierung)


    Private Sub ReservierungenCheck()
        Try
            objColGefundeneReservierungen.Clear()

            ' Reads reservations for this article that still have an assigned quantity, joined to
            ' address group 1 to supply the customer search name.
            Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData("Select Artikel_KundenReservierung_Details.VorgangNr,Lfdnr,Matchcode,Suchname From Artikel_KundenReservierung_Details 
                                                                            Inner Join Artikel_KundenReservierung ON (Artikel_KundenReservierung.VorgangNr=Artikel_KundenReservierung_Details.VorgangNr)
                                                                            Inner Join Artikel ON (Artikel_KundenReservierung_Details.ArtikelIdent = Artikel.Artikelident)
                                                                            INNER Join Adressen ON (Adressen.Nummer=Artikel_KundenReservierung.KundenNr AND Adressen.Gruppe=1)
                                                                            Where MengeZugewiesen<>0 AND Artikel_KundenReservierung_Details.ArtikelIdent=" & ArtikelID)

            ' Classification by stock and reservations. Stock > 0 with no rows: stock only. Stock
            ' > 0 with rows: stock and reservation. No stock with one row: that reservation only.
            ' No stock with several rows: the same mixed value as stock and reservation. No stock
            ' and no rows leaves ArtikelKommtVonOrt unchanged.
            If (UtilDouble.NZ(LagerBestand, 0) > 0) And dt.Rows.Count = 0 Then
                ArtikelKommtVonOrt = eArtikelKommtVonOrt.NurLagerArtikel
            ElseIf (UtilDouble.NZ(LagerBestand, 0) > 0) And dt.Rows.Count > 0 Then
                ArtikelKommtVonOrt = eArtikelKommtVonOrt.LagerUndReserVierungsArtikel
            ElseIf (UtilDouble.NZ(LagerBestand, 0) <= 0) And dt.Rows.Count = 1 Then
                ArtikelKommtVonOrt = eArtikelKommtVonOrt.NurEinReservierungsArtikel
            ElseIf (UtilDouble.NZ(LagerBestand, 0) <= 0) And dt.Rows.Count > 1 Then
                ArtikelKommtVonOrt = eArtikelKommtVonOrt.LagerUndReserVierungsArtikel
            End If

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' In the mixed case an extra first entry with an empty reservation number stands
                ' for booking from stock.
                If ArtikelKommtVonOrt = eArtikelKommtVonOrt.LagerUndReserVierungsArtikel Then
                    Dim newReservierung = New clsArtikelSatzBeiReservierung
                    newReservierung.Bezeichnung = "Von Lager buchen"
                    newReservierung.ReservierungsNummer = ""
                    newReservierung.ArtikelIdent = ArtikelID
                    objColGefundeneReservierungen.Add(newReservierung)
                End If

                For Each rw As DataRow In dt.Rows
                    Dim newReservierung = New clsArtikelSatzBeiReservierung
                    newReservierung.Bezeichnung = UtilString.NZ(rw.Item("SuchName"), "")
                    ' Reservation number = transaction number followed by the sequence number
                    ' padded to three digits. Example: VorgangNr 1234, LfdNr 7 gives "1234007".
                    newReservierung.ReservierungsNummer = rw.Item("VorgangNr") & Format(rw.Item("LfdNr"), "000")
                    newReservierung.ArtikelIdent = ArtikelID
                    objColGefundeneReservierungen.Add(newReservierung)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Opens the article search dialog with an empty term. It returns True only when an ident was
    ''' chosen and the article was loaded into the line.
    ''' </summary>
    Public Function SuchFensterÖffnen() As Boolean
        Try
            Dim ArtikelIdent As Integer

            ArtikelIdent = ArtikelBase.SuchenIdent("", EingrenzungSuche.Keine, True, False, True)
            If Not UtilInt.NumLeer(ArtikelIdent) Then
                Dim objArtikel As ArtikelBase = New ArtikelBase
                objArtikel = ArtikelBase.getArtikelObject(ArtikelIdent)
                PropertiesBesetzen(objArtikel)
                Return True
            End If
            ' Artikel nicht gefunden
            Return False
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reloads the article for the current ArtikelID. It returns False when no article or an empty
    ''' ident comes back, leaving the line fields unchanged.
    ''' </summary>
    Public Function Nachlesen() As Boolean
        Try
            Dim objArtikel As ArtikelBase
            objArtikel = New ArtikelBase
            objArtikel = ArtikelBase.getArtikelObject(ArtikelID)
            If objArtikel IsNot Nothing AndAlso Not UtilInt.NumLeer(objArtikel.ArtikelIdent) Then
                ' Only a Suchbegriff that WhichKey classifies as ISSN leads to a price override;
                ' every other key type keeps the stored price.
                Dim keyTyp As LiBraSBiblio.WhichKeyType = LiBraSBiblio.modArtikel.WhichKey(Suchbegriff, False)
                If keyTyp <> LiBraSBiblio.WhichKeyType.eIsISSN Then
                Else
                    Dim dblIssn_VK As Double = getISSN_VK(Suchbegriff)
                    ' A looked-up ISSN price of zero or less is ignored. A positive one is set on
                    ' the loaded object before its values are copied.
                    If dblIssn_VK > 0 Then
                        objArtikel.VK = dblIssn_VK
                    End If
                End If
                PropertiesBesetzen(objArtikel)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            Return False
        End Try
    End Function

    Public Property BelleTraArtikelResult As ArtikelSuchenKasseResult

    ''' <summary>
    ''' Loads the next result page. Rows is refilled only when that page has articles; otherwise the
    ''' previous rows stay visible and False is returned.
    ''' </summary>
    Public Function WeiterSuchen() As Boolean
        Try
            BelleTraArtikelResult = ArtikelSucheKasse.Weiter()
            If BelleTraArtikelResult.ArtikelCount > 0 Then ArtikelSucheFüllen()
            Return BelleTraArtikelResult.ArtikelCount > 0
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    Public Function ZurückSuchen() As Boolean
        Try
            ' Loads the previous result page, with the same rule as WeiterSuchen: an empty page
            ' leaves Rows untouched.
            BelleTraArtikelResult = ArtikelSucheKasse.zurück
            If BelleTraArtikelResult.ArtikelCount > 0 Then ArtikelSucheFüllen()
            Return BelleTraArtikelResult.ArtikelCount > 0
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    Public Function SucheStarten() As Boolean
        Try
            ' New search with Suchbegriff and the full-text flag. On no hits Rows keeps its old
            ' content; SuchErgebnisLöschen clears it explicitly.
            BelleTraArtikelResult = ArtikelSucheKasse.Suchen(Suchbegriff, 50, EingrenzungSuche.Keine, VollTextSuche)
            If BelleTraArtikelResult.ArtikelCount > 0 Then
                ArtikelSucheFüllen()
                Return True
            End If
            Return False
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    Public Sub SuchErgebnisLöschen()
        objColGefundeneArtikel.Clear()
    End Sub
    ''' <summary>
    ''' Rebuilds Rows from BelleTraArtikelResult, wrapping each ArtikelBase in a display row in
    ''' result order.
    ''' </summary>
    Private Sub ArtikelSucheFüllen()
        Try
            objColGefundeneArtikel.Clear()
            If BelleTraArtikelResult IsNot Nothing AndAlso BelleTraArtikelResult.ArtikelCount > 0 Then
                For Each art As ArtikelBase In BelleTraArtikelResult.Artikel
                    objColGefundeneArtikel.Add(New clsDaten_Artikel_Suche_Row_Anzeige(art))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Private event that serves as the INotifyPropertyChanged event, so notifications can only be
    ''' raised through the PropertyChanged sub below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the change notification for the given property name. It hides any base member of the
    ''' same name.
    ''' </summary>
    Public Shadows Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

    End Sub
    Function SucheEinenArtikel() As Boolean
        Try
            ' Resolves one ident from Suchbegriff without the search window, then loads it through
            ' Nachlesen. An empty ident makes Nachlesen return False.
            ArtikelID = ArtikelBase.SuchenIdent(Suchbegriff, EingrenzungSuche.Keine, False, VollTextSuche, True)
            Return Nachlesen()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Prepares a search: stores the term for SucheStarten or SucheEinenArtikel.
    ''' </summary>
    Public Sub New(ByVal SuchBegriff As String)
        Me.New()
        Me.Suchbegriff = SuchBegriff
    End Sub

    ''' <summary>
    ''' Prepares loading a known article: stores the ident for Nachlesen or Get_ArtikelPreis.
    ''' </summary>
    Public Sub New(ByVal ArtikelIdent As Int32)
        Me.New()
        Me.ArtikelID = ArtikelIdent
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub

End Class
