' Represents one imported web order (a header row with a customer address, a delivery address and
' positions) and turns it into a customer reservation with supplier orders and stock bookings. An
' order either wraps a stored header row, from which the first constructor also loads its
' addresses and positions, or starts unsaved from the second constructor with only a source ID.
' Until SaveToDB creates the row, header values live in private fields. SaveToDB writes the
' header, then the addresses, then the positions. ErstelleKundenreservierung reads the customer,
' flags and positions, writes reservation, article, purchasing and supplier-order rows, and stamps
' the header as processed.
Option Compare Text
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsWebBestVorgang
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Backing header row. Nothing means the order is not yet stored, so QuelleID, Bemerkung,
    ''' Quell_BestellungNr and Bestelldatum use private fields and WeiterverarbeitetAm is ignored.
    ''' SaveToDB and the loading constructor set it, and DeleteFromDB clears it.
    ''' </summary>
    Private objRow As tblWebBest_Kopf.WebBest_KopfRow
    ''' <summary>
    ''' Unsaved orders report 0 because no row exists yet.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            If objRow IsNot Nothing Then
                Return objRow.ID
            Else
                Return 0
            End If
        End Get
    End Property

    Public Property Quelle As clsWebBestQuelle

    Private intQuelleID As Integer
    ''' <summary>
    ''' Counts the orders in the source's list of new orders whose customer SuchName equals this
    ''' one. Option Compare Text makes the comparison case-insensitive. This order counts itself
    ''' when it is in that list, so three orders for the same name each return 3. Quelle and every
    ''' listed Kunde must be set.
    ''' </summary>
    Public ReadOnly Property AnzahlGleicheAdressen As Integer
        Get
            Dim x As Integer = 0
            For Each B As clsWebBestVorgang In Quelle.NeueBestellvorgaenge
                If B.Kunde.SuchName = Kunde.SuchName Then
                    x += 1
                End If
            Next
            Return x
        End Get
    End Property

    ''' <summary>
    ''' Before SaveToDB the value is kept in intQuelleID, and SaveToDB copies it into the new row.
    ''' </summary>
    Public Property QuelleID As Integer
        Set(value As Integer)
            If objRow Is Nothing Then
                intQuelleID = value
            Else
                objRow.Quelle = value
            End If
        End Set
        Get
            If objRow Is Nothing Then
                Return intQuelleID
            Else
                Return objRow.Quelle
            End If

        End Get
    End Property

    Public Property WeiterverarbeitetAm As Nullable(Of Date)
        Set(value As Date?)
            ' Without a row the value is discarded and no change is signalled.
            If objRow IsNot Nothing Then
                If value.HasValue Then
                    objRow.WeiterverarbeitetAm = value.Value
                Else
                    ' Null is stored as 1899-12-31, so the getter then returns that date rather
                    ' than Nothing.
                    objRow.WeiterverarbeitetAm = DateSerial(1899, 12, 31)
                End If
                PropertyChanged("WeiterverarbeitetAm")
            End If
        End Set
        Get
            If objRow IsNot Nothing Then
                Return objRow.WeiterverarbeitetAm
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Marks the row deleted and lets the adapter send the delete, so a stored row is required.
    ''' Afterwards the order counts as unsaved and its properties read the private fields again.
    ''' Addresses and positions are not touched here.
    ''' </summary>
    Public Sub DeleteFromDB()
        objRow.Delete()
        Dim TA As New tblWebBest_KopfTableAdapters.WebBest_KopfTableAdapter
        TA.Update(CType(objRow.Table, tblWebBest_Kopf.WebBest_KopfDataTable))
        TA = Nothing
        objRow = Nothing
    End Sub

    Public Sub SaveToDB()
        ' A new header row is built in a fresh table from the field-backed values, with
        ' ImportiertAm set to now. objRow is assigned before the update so later property access
        ' goes to the row.
        If objRow Is Nothing Then
            Dim DT As New tblWebBest_Kopf.WebBest_KopfDataTable
            Dim R As tblWebBest_Kopf.WebBest_KopfRow = DT.NewWebBest_KopfRow

            R.Quelle = QuelleID
            R.Quell_BestellungNr = Quell_BestellungNr
            R.ImportiertAm = Date.Now
            R.Bestelldatum = Bestelldatum
            R.Bemerkung = Bemerkung
            DT.AddWebBest_KopfRow(R)
            objRow = R
            Dim TA As New tblWebBest_KopfTableAdapters.WebBest_KopfTableAdapter
            TA.Update(DT)
            TA = Nothing
        Else
            ' An existing row is written back with whatever was changed through the properties.
            Dim TA As New tblWebBest_KopfTableAdapters.WebBest_KopfTableAdapter
            TA.Update(objRow)
            TA = Nothing
        End If
        If Kunde IsNot Nothing Then
            Kunde.SaveToDB()
        End If
        If Lieferadresse IsNot Nothing Then
            Lieferadresse.SaveToDB()
        End If

        ' Every position is handed the same details table, and one adapter update afterwards
        ' writes it.
        Dim DTP As New tblWebBest_Details.WebBest_DetailsDataTable
        For Each P As clsWebBestPosition In Positionen
            P.SaveToDB(DTP)
        Next
        Dim TAP As New tblWebBest_DetailsTableAdapters.WebBest_DetailsTableAdapter
        TAP.Update(DTP)
        TAP = Nothing
    End Sub
    Public Property Kunde As clsWebBestAdresse
    Public Property Lieferadresse As clsWebBestAdresse
    Public ReadOnly Property Positionen As New ObservableCollection(Of clsWebBestPosition)

    Private strBemerkung As String = ""
    Public Property Bemerkung() As String
        Set(value As String)
            If objRow Is Nothing Then
                strBemerkung = value
            Else
                objRow.Bemerkung = value
            End If
        End Set
        Get
            If objRow Is Nothing Then
                Return strBemerkung
            Else
                Return objRow.Bemerkung
            End If
        End Get
    End Property
    Private strQuell_BestellungNr As String
    Public Property Quell_BestellungNr() As String
        Set(value As String)
            If objRow Is Nothing Then
                strQuell_BestellungNr = value
            Else
                objRow.Quell_BestellungNr = value
            End If
        End Set
        Get
            If objRow Is Nothing Then
                Return strQuell_BestellungNr
            Else
                Return objRow.Quell_BestellungNr
            End If
        End Get
    End Property
    Private datBestelldatum As DateTime

    Public Property Bestelldatum() As DateTime
        Set(value As DateTime)
            If objRow Is Nothing Then
                datBestelldatum = value
            Else
                objRow.Bestelldatum = value
            End If
        End Set
        Get
            If objRow Is Nothing Then
                Return datBestelldatum
            Else
                Return objRow.Bestelldatum
            End If
        End Get
    End Property
    Public Property RechnungErstellen As Boolean
    Private blneMailBeiWareneingang As Boolean
    ''' <summary>
    ''' Setting either eMail or SMS notification on arrival to True clears the other, so at most one
    ''' is True. The cleared property's setter receives False and does not recurse further. Example:
    ''' SMS True, then eMail True, leaves SMS False.
    ''' </summary>
    Public Property eMailBeiWareneingang() As Boolean

        Set(value As Boolean)
            blneMailBeiWareneingang = value
            If value Then
                SMSBeiWareneingang = False
            End If
            PropertyChanged("eMailBeiWareneingang")
        End Set
        Get
            Return blneMailBeiWareneingang
        End Get
    End Property
    Public Property eMailBeiFehlmeldung As Boolean
    Private blnSMSBeiWareneingang As Boolean
    ''' <summary>
    ''' Mirrors eMailBeiWareneingang, and each setter raises PropertyChanged for its own name,
    ''' including when it was cleared by the other.
    ''' </summary>
    Public Property SMSBeiWareneingang() As Boolean

        Set(value As Boolean)
            blnSMSBeiWareneingang = value
            If value Then
                eMailBeiWareneingang = False
            End If


            PropertyChanged("SMSBeiWareneingang")
        End Set
        Get
            Return blnSMSBeiWareneingang
        End Get
    End Property

    Public Property SMSBeiFehlmeldung As Boolean

    Public Property Anrufen As Boolean

    Private blnVerarbeiten As Boolean
    ''' <summary>
    ''' Also raises EingabeVerarbeiten so bindings on the input property refresh.
    ''' </summary>
    Public Property Verarbeiten() As Boolean
        Set(value As Boolean)
            blnVerarbeiten = value
            PropertyChanged("Verarbeiten")
            PropertyChanged("EingabeVerarbeiten")
        End Set
        Get
            Return blnVerarbeiten
        End Get
    End Property

    ''' <summary>
    ''' Input property: a value is accepted only when the customer has an assigned address whose
    ''' Nummer is above 0, otherwise the set is silently ignored. Kunde must not be Nothing.
    ''' </summary>
    Public Property EingabeVerarbeiten() As Boolean
        Set(value As Boolean)

            If Kunde.ZugeordneteAdresse IsNot Nothing Then
                If Kunde.ZugeordneteAdresse.Nummer > 0 Then
                    Verarbeiten = value
                End If
            End If
        End Set
        Get
            Return Verarbeiten
        End Get
    End Property

    ''' <summary>
    ''' Without a Quelle object, a temporary source is built from QuelleID (1 or 2) to answer; any
    ''' other ID yields False.
    ''' </summary>
    Public Function QuelleVersendetImmer() As Boolean
        If Quelle Is Nothing Then
            Select Case QuelleID
                Case 1
                    Dim L As New clsBratavanWebBestQuelle(False)
                    Return L.QuelleVersendetImmer


                Case 2
                    Dim K As New clsKNVWebBestQuelle(False)
                    Return K.QuelleVersendetImmer
            End Select
        Else
            Return Quelle.QuelleVersendetImmer
        End If
        Return False
    End Function
    ''' <summary>
    ''' Same lookup as QuelleVersendetImmer, for the direct-to-customer flag.
    ''' </summary>
    Public Function QuelleVersendetDirektAnKunde() As Boolean
        If Quelle Is Nothing Then
            Select Case QuelleID
                Case 1
                    Dim L As New clsBratavanWebBestQuelle(False)
                    Return L.QuelleVersendetDirektAnKunde

                Case 2
                    Dim K As New clsKNVWebBestQuelle(False)

                    Return K.QuelleVersendetDirektAnKunde
            End Select
        Else
            Return Quelle.QuelleVersendetDirektAnKunde
        End If
        Return False
    End Function


    ''' <summary>
    ''' Builds a customer reservation for this order and returns its new reservation number. A
    ''' nonzero VorgabeBestVorgangNr selects an existing supplier order process; 0 lets source 2
    ''' look one up. On return it holds the process number of the last position, or 0 if that
    ''' position got no supplier order line. Exceptions propagate after the logger is disposed.
    ''' </summary>
    Public Function ErstelleKundenreservierung(ByRef VorgabeBestVorgangNr As Integer, MAKuerzel As String) As String
        Dim KR As New Artikel_Kundenreservierungen
        Dim RR As Artikel_Kundenreservierungen.Artikel_KundenReservierungRow

        Dim Taa As tblArtikelTableAdapters.ArtikelTableAdapter = Nothing
        Dim DTa As New tblArtikel.ArtikelDataTable
        Dim BVR As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow = Nothing
        Dim BDR As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow
        Dim TAoBVDe As New tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter

        Dim ARR As tblArtikel.ArtikelRow
        Dim EKDT As tblArtikel_Einkauf.Artikel_EinkaufDataTable
        Dim VorgangNr As Integer
        Dim LfdNr As Short
        ' The reservation number is fetched up front and serves as both the header key and the
        ' return value.
        Dim R As String = clsArtikel_Kundenreservierung.GetNeueReservierungsNummer
        Dim Positionsnummer As Short = 0
        ' Both shipping modes decide below which supplier order type is used and how quantities
        ' are split.
        Dim QuelleImmer As Boolean = QuelleVersendetImmer()
        Dim QuelleDirekt As Boolean = QuelleVersendetDirektAnKunde()
        Dim WEBVerlagNR As Integer
        Dim E As New Belletra.Basis.Logging(Belletra.Basis.Logging.LibrasModul.WebBestell, "WebBest ErstelleKdRes")

        Try

            ' Without an assigned address number, a new address is created when no candidate is
            ' selected; otherwise the selected candidate's number is used.
            If Kunde.AdrNummerZugeordnet = 0 Then
                If Kunde.MoeglicheAdressenView.CurrentItem Is Nothing Then
                    Kunde.InAdressenAnlegen()

                ElseIf Kunde.MoeglicheAdressenView.CurrentItem IsNot Nothing Then

                    Kunde.AdrNummerZugeordnet = Kunde.MoeglicheAdressenView.CurrentItem.Nummer

                End If



            End If


            If VorgabeBestVorgangNr = 0 Then


                ' Source 1 gets no supplier order process here. The supplier line step below also
                ' skips source 1, so BVR stays unused for it.
                If QuelleID = 1 Then
                ElseIf QuelleID = 2 Then

                    ' For source 2 the order type passed to the lookup follows the shipping mode,
                    ' and direct shipping wins when both flags are set.
                    If QuelleDirekt Then

                        BVR = DBDaten.AppDaten.CheckBestellvorgangBei(Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, "LL", False)

                    ElseIf QuelleImmer Then

                        BVR = DBDaten.AppDaten.CheckBestellvorgangBei(Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, "BE", False)

                    Else
                        BVR = DBDaten.AppDaten.CheckBestellvorgangBei(Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, "AO", False)

                    End If
                    ' Only the date part of the order date is kept. The process is saved at once
                    ' so its VorgangNr can be used by the detail lines.
                    BVR.BestellDatum = Bestelldatum.Date
                    BVR.AnlageDatum = Date.Now
                    Dim TAvb As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
                    TAvb.Update(BVR)
                    TAvb = Nothing
                End If
            Else
                Using TAvb As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
                    ' Takes the first row with the given number; if no row matches, indexing
                    ' Rows(0) throws.
                    BVR = CType(TAvb.GetDataByVorgangNr(VorgabeBestVorgangNr).Rows(0), tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
                End Using

            End If


            ' Supplier address for the positions, chosen by source. Other IDs leave it 0.
            If QuelleID = 1 Then
                WEBVerlagNR = Belletra.Basis.Variables.GlobalVar.Bratavan_AdressNr
            ElseIf QuelleID = 2 Then
                WEBVerlagNR = Belletra.Basis.Variables.GlobalVar.KNV_AdressNr
            End If

            ' Notification is on when either email or SMS is wanted, the channel is 2 if any SMS
            ' flag is set and 1 otherwise, and the invoice value is 2 with RechnungErstellen and 0
            ' otherwise. Example: only eMailBeiFehlmeldung gives notification True and channel 1.
            ' MAKuerzel and SuchName are cut to 50 and 30 characters.
            RR = KR.Artikel_KundenReservierung.AddArtikel_KundenReservierungRow(R, Kunde.AdrNummerZugeordnet, Bestelldatum, 0, DateSerial(1899, 12, 31), "",
                                                Left(MAKuerzel, 50), Left(Kunde.SuchName, 30), "Internet Bestellung", Kunde.eMail,
                                                False, eMailBeiWareneingang OrElse SMSBeiWareneingang, eMailBeiFehlmeldung OrElse SMSBeiFehlmeldung,
                                                False, False, False, CShort(IIf(SMSBeiFehlmeldung OrElse SMSBeiWareneingang, 2, 1)), CInt(IIf(RechnungErstellen, 2, 0)), Anrufen, 0)
            Dim TAk As New Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierungTableAdapter
            ' The header is saved before the loop so the detail rows have a stored parent.
            TAk.Update(KR.Artikel_KundenReservierung)
            TAk = Nothing
            For Each BestDetails As clsWebBestPosition In Positionen


                BestDetails.AdrNrLieferant = WEBVerlagNR
                ' A position without an article gets a new article row. BestDetails.Artikel stays
                ' Nothing until ReloadArtikel below, so ARR carries the new identity until then.
                If BestDetails.Artikel Is Nothing Then
                    ' NeuAnlage
                    ARR = DTa.NewArtikelRow
                    ARR.Artikelnummer = clsArtikel.NeueArtikelnummer
                    ' A value with the prefix "Best.-Nr." is kept out of the ISBN fields and the
                    ' ISBN stack, and the check ignores case.
                    If Left(BestDetails.EAN, 9) <> "Best.-Nr." Then
                        ARR.ISBN = BestDetails.EAN
                        ARR.ISBN_Text = BestDetails.EAN

                    End If
                    ARR.VK = BestDetails.VKBrutto
                    ARR.MWST = CStr(BestDetails.MWSTID)
                    ARR.Bezeichnung = BestDetails.Bezeichnung
                    ARR.Matchcode = Left(BestDetails.Bezeichnung, 50)
                    If Belletra.Basis.Variables.GlobalVar.Artikel_DefaultWarGrVerwenden Then
                        ARR.Warengruppe = Belletra.Basis.Variables.GlobalVar.Artikel_DefaultWarenGruppe
                    End If
                    DTa.AddArtikelRow(ARR)
                    If BestDetails.EAN <> "" AndAlso Left(BestDetails.EAN, 9) <> "Best.-Nr." Then
                        Dim TAAI As New LiBraS.Artikel.Datenzugriff.Artikel_ISBN_StapelTableAdapters.Artikel_ISBN_StapelTableAdapter
                        ' Only the first 13 characters go into the ISBN stack.
                        TAAI.Insert(Left(BestDetails.EAN, 13), 0, 0, "", 0, DateSerial(1899, 12, 31), False)
                        TAAI = Nothing
                    End If
                    ' One article adapter is created on first need and reused. DTa collects all
                    ' new articles, and each Update sends only the rows not yet saved.
                    If Taa Is Nothing Then
                        Taa = New tblArtikelTableAdapters.ArtikelTableAdapter
                    End If
                    Taa.Update(DTa)
                    BestDetails.ArtikelGesucht = False


                Else
                    ' An existing article without a sale price takes the web gross price.
                    If BestDetails.Artikel.VK = 0 Then
                        BestDetails.Artikel.VK = BestDetails.VKBrutto
                    End If
                    ARR = BestDetails.Artikel.Row
                End If

                ' A purchasing record is added only when none exists for this article and
                ' supplier. Insert failures are logged and the loop continues.
                If BestDetails.BestellNummer <> "" AndAlso BestDetails.AdrNrLieferant > 0 Then

                    Dim Taai As New LiBraS.Artikel.Datenzugriff.tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter
                    If BestDetails.Artikel IsNot Nothing Then
                        EKDT = Taai.GetDataBy(BestDetails.Artikel.Artikelident, BestDetails.AdrNrLieferant)
                    Else
                        EKDT = Taai.GetDataBy(ARR.Artikelident, BestDetails.AdrNrLieferant)

                    End If


                    If EKDT.Count = 0 Then
                        Try
                            If BestDetails.Artikel IsNot Nothing Then
                                Taai.Insert(BestDetails.Artikel.Artikelident, "3", Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, BestDetails.BestellNummer, 0, 0, 0, 0, 0, 0, 0, 0, BestDetails.BestellNummer, "", Date.Today, 0, Nothing, 0, False, 0, False, Nothing, Nothing, Nothing, 0)
                            Else
                                Taai.Insert(ARR.Artikelident, "3", Belletra.Basis.Variables.GlobalVar.KNV_AdressNr, BestDetails.BestellNummer, 0, 0, 0, 0, 0, 0, 0, 0, BestDetails.BestellNummer, "", Date.Today, 0, Nothing, 0, False, 0, False, Nothing, Nothing, Nothing, 0)
                            End If

                        Catch ex As Exception
                            E.Create(ex)
                        End Try
                    End If
                    Taai = Nothing

                End If
                ' Refreshes the position's article so the steps below, which read
                ' BestDetails.Artikel, also work for a newly created article.
                BestDetails.ReloadArtikel()
                ' Reservation positions are numbered 1, 2, 3 in loop order.
                Positionsnummer += 1S
                If BestDetails.BestellmengeBeiVerlag > 0 Then


                End If

                ' A supplier order line is written for sources other than 1 when a supplier
                ' quantity is set or the source ships always or directly.
                If QuelleID <> 1 AndAlso ((BestDetails.BestellmengeBeiLieferant > 0) OrElse QuelleImmer OrElse QuelleDirekt) Then

                    BDR = DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.NewArtikel_LieferantBestellungen_DetailsRow
                    BDR.VorgangNr = BVR.VorgangNr
                    ' The line number is the highest existing one in the process plus 1, so 4
                    ' becomes 5.
                    BDR.LfdNr = CShort(DBDaten.AppDaten.BestellPositionenMaxLfdNummer(BVR.VorgangNr) + 1)
                    BDR.ErfasstDatum = Date.Now
                    BDR.UnserZeichen = Left(MAKuerzel, 20)
                    BDR.ErledigtDatum = DateSerial(1899, 12, 31)
                    BDR.RemittierbarBis = DateSerial(1899, 12, 31)
                    If Left(BestDetails.EAN, 9) <> "Best.-Nr." Then
                        BDR.BestellSchlüssel = Left(BestDetails.EAN, 13)
                    End If
                    BDR.Artikelident = BestDetails.Artikel.Artikelident
                    BDR.Einzelpreis = BestDetails.VKBrutto
                    BDR.Rabatt = BestDetails.Rabatt
                    ' If the source always ships, the full quantity goes to the supplier and
                    ' nothing is assigned from stock. Otherwise the supplier gets its share, stock
                    ' covers the rest, and the customer name is kept only when stock falls short.
                    ' Example: 3 ordered with 1 from stock stores the name.
                    If QuelleImmer Then
                        BDR.Menge = BestDetails.Bestellmenge
                        BDR.MengeZugewiesen = 0
                        BDR.Abholername = Left(Kunde.SuchName, 25)
                    Else
                        BDR.Menge = BestDetails.BestellmengeBeiLieferant
                        If BestDetails.LagerBuchungsmenge < BestDetails.Bestellmenge Then
                            BDR.Abholername = Left(Kunde.SuchName, 25)
                        Else
                            BDR.Abholername = ""
                        End If
                        BDR.MengeZugewiesen = BestDetails.LagerBuchungsmenge

                    End If

                    DBDaten.AppDaten.Artikel_LieferantBestellungen_Details.AddArtikel_LieferantBestellungen_DetailsRow(BDR)
                    ' The shared table is saved for each position, before the next position's line
                    ' number is computed.
                    TAoBVDe.Update(DBDaten.AppDaten.Artikel_LieferantBestellungen_Details)
                    VorgangNr = BDR.VorgangNr
                    LfdNr = BDR.LfdNr
                Else
                    ' Without a supplier line the reservation detail carries 0 for both the
                    ' process and the line.
                    VorgangNr = 0
                    LfdNr = 0
                End If
                Dim VK As Double = BestDetails.VKBrutto
                ' The reservation uses the web gross price unless the source disables that, in
                ' which case the article's stored price is used. Quelle must be set here.
                If Quelle.WebVKAufReservierung = False Then
                    VK = BestDetails.Artikel.VK
                End If
                ' Three detail layouts. Direct shipping puts 0 in both quantity slots, and
                ' always-shipping puts the full quantity in the first. Otherwise the quantity is
                ' split into a supplier part and a stock part, with today's date when stock is
                ' used. Example: 3 ordered with 1 from stock gives 2 and 1.
                If QuelleDirekt Then

                    KR.Artikel_KundenReservierung_Details.AddArtikel_KundenReservierung_DetailsRow(RR, Positionsnummer, BestDetails.Artikel.Artikelident,
                                                                                0, 0, VorgangNr, 0, LfdNr, VK,
                                                                                False, False, "", 0, DateSerial(1899, 12, 31), "", BestDetails.Bestellmenge, DateSerial(1899, 12, 31))
                ElseIf QuelleImmer Then

                    KR.Artikel_KundenReservierung_Details.AddArtikel_KundenReservierung_DetailsRow(RR, Positionsnummer, BestDetails.Artikel.Artikelident,
                                                                                BestDetails.Bestellmenge, 0, VorgangNr, 0, LfdNr, VK,
                                                                                False, False, "", 0, DateSerial(1899, 12, 31), "", BestDetails.Bestellmenge, DateSerial(1899, 12, 31))
                Else
                    KR.Artikel_KundenReservierung_Details.AddArtikel_KundenReservierung_DetailsRow(RR, Positionsnummer, BestDetails.Artikel.Artikelident,
                                                                                BestDetails.Bestellmenge - BestDetails.LagerBuchungsmenge, BestDetails.LagerBuchungsmenge, VorgangNr, 0, LfdNr,
                                                                                VK, False, False, "", BestDetails.LagerBuchungsmenge, CDate(IIf(BestDetails.LagerBuchungsmenge > 0, Date.Today, DateSerial(1899, 12, 31))), "", BestDetails.Bestellmenge, DateSerial(1899, 12, 31))
                End If
                ' Stock is booked out only for sources other than 1.
                If QuelleID <> 1 AndAlso BestDetails.LagerBuchungsmenge > 0 Then
                    BelleTra.Artikel.Allgemein.Buchung.LagerBuchen(BestDetails.Artikel.Artikelident, 0, BestDetails.LagerBuchungsmenge, 0, 0, "", 0, True, True, Nothing, Nothing, True, "WebBest;Reservierung", 0, "")
                End If

            Next
            Dim TAk1 As New Artikel_KundenreservierungenTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
            ' All reservation details are written by one update of the dataset.
            TAk1.Update(KR)
            TAk1 = Nothing
            ' Marks the order as processed directly on the row, so no PropertyChanged is raised,
            ' and the row is not saved here.
            objRow.WeiterverarbeitetAm = Date.Now
            ' Only the last position's process number is passed back.
            VorgabeBestVorgangNr = VorgangNr

        Finally
            E.Dispose()
        End Try

        Return R
    End Function

    ''' <summary>
    ''' Private event that backs the interface member. It is raised through PropertyChanged(Name).
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Loads a stored order. Addresses of type 1 become the customer and type 2 the delivery
    ''' address, other types are ignored, and a later row of the same type replaces an earlier one.
    ''' Quelle is set before the shipping check so positions get the source's answer. R must not be
    ''' Nothing.
    ''' </summary>
    Public Sub New(AQuelle As clsWebBestQuelle, R As tblWebBest_Kopf.WebBest_KopfRow)
        objRow = R
        Quelle = AQuelle
        Dim QuelleImmer As Boolean = QuelleVersendetImmer()
        Dim TAW As New tblWebBest_DetailsTableAdapters.WebBest_DetailsTableAdapter
        Dim DT As tblWebBest_Details.WebBest_DetailsDataTable = TAW.GetDataByKopfID(objRow.ID)
        TAW = Nothing
        Dim TAA As New tblWebBest_AdresseTableAdapters.WebBest_AdresseTableAdapter
        Dim DTA As tblWebBest_Adresse.WebBest_AdresseDataTable = TAA.GetDataByKopfID(objRow.ID)
        TAA = Nothing

        For Each AD As tblWebBest_Adresse.WebBest_AdresseRow In DTA.Rows
            Select Case AD.Art
                Case 1 : Kunde = New clsWebBestAdresse(AD, Me)
                Case 2 : Lieferadresse = New clsWebBestAdresse(AD, Me)
            End Select

        Next

        For Each BW As tblWebBest_Details.WebBest_DetailsRow In DT.Rows
            Positionen.Add(New clsWebBestPosition(Me, BW, QuelleImmer))
        Next


    End Sub

    ''' <summary>
    ''' Starts an unsaved order. With no row yet, QuelleID lands in the private field until
    ''' SaveToDB.
    ''' </summary>
    Public Sub New(AQuelle As clsWebBestQuelle, QuellID As Integer)
        QuelleID = QuellID
        Quelle = AQuelle
    End Sub
End Class
