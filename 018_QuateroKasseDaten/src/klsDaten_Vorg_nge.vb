' Holds the positions of one cash-register receipt, identified by KassenNr and BelegNr. It loads
' them from the KassenVorgänge table into an observable list, inserts new positions of each kind
' at the top of that list, and writes inserts and removals back to the database through a
' collection-changed handler. BelegBuchen walks a receipt's rows and, depending on each row's
' kind, books stock, reservations, invoices, deposits and teaching-material vouchers, then
' vouchers and loyalty points. Storno and Kopieren write negated or copied rows under a new
' receipt number, and the GoBD methods write and check a key per row. Get_Vorgänge, which the
' numbered constructors call, must run before most NeuerVorgang methods can build rows. Several
' methods overwrite the instance's KassenNr, BelegNr and LfdNummer, and later queries read those
' properties.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Belletra.POS.KassenVorgängeTableAdapters
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Belletra.Basis.Variables
Imports Vorgabewerte
Imports Vorgabewerte.Vorgaben

Public Class clsDaten_Vorgänge
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Legacy VB Collection filled only by ColPositionenFüllen. It is separate from the observable
    ''' Rows list, so adding to or clearing it writes nothing to the database.
    ''' </summary>
    Public colKasse_Positionen As New Collection

    Public Enum eVorgangsArt
        Undefiniert = 0
        Artikel = 1
        Auszahlung = 7
        Gutschein = 9
        GutscheiEinlösen = 4
        Rechnung = 2
        Lieferschein = 3
        Anzahlung = 6
        Einzahlung = 8
        LehrmittelGutschein = 10
        Abschluss = 99
    End Enum

    Public Property KassenNr As Integer
    Public Property BelegNr As Integer
    Public Property AdrNummer As Integer
    Public Property LfdNummer As Integer
    Public Property VorgangsArt As eVorgangsArt

    Private Property MerkeKassenNr As Integer = 0
    Private Property MerkeBelegnr As Integer = 0
    Private Property MerkeLfdNr As Integer = 0

    ''' <summary>
    ''' The list exposed through Rows. Once Get_Vorgänge has attached ItemsCollectionChanged, every
    ''' single-item Insert saves the new row and every single-item Remove deletes it in the
    ''' database.
    ''' </summary>
    Dim objColVorgänge As New ObservableCollection(Of clsDaten_Vorgänge_Row)

    ''' <summary>
    ''' Typed table of the current receipt, loaded by Get_Vorgänge. The NeuerVorgang methods call
    ''' NewRow on it, so it must be loaded before they run. Only NeuerVorgang_AbschlussBuchung loads
    ''' it on demand.
    ''' </summary>
    Dim dtPositionen As KassenVorgänge.KassenVorgängeDataTable
    Dim BeimSpeichern As Boolean
    Public Property LagerNummer As Integer = 0

    ''' <summary>
    ''' Created lazily by TableAdapterSetzen_Vorgänge and handed to every row wrapper. BelegBuchen,
    ''' Storno, Kopieren and the GoBD methods declare a local adapter of the same name and do not
    ''' touch this field.
    ''' </summary>
    Public objVorgängeTableAdapter As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter

    Public Event CollectionChanged As NotifyCollectionChangedEventHandler


    Private Property VorgängeHandlerGesetzt As Boolean

    ''' <summary>
    ''' Returns the live list rather than a copy, so callers that insert or remove through it
    ''' trigger the same database writes as this class's own methods.
    ''' </summary>
    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_Vorgänge_Row)
        Get
            Return objColVorgänge
        End Get
    End Property


    ''' <summary>
    ''' True only when the adapter's count query returns more than one; a null count counts as 0, so
    ''' the result is then False.
    ''' </summary>
    Public Function MehrereGSInVorgang() As Boolean
        TableAdapterSetzen_Vorgänge()
        Return UtilInt.NZ(objVorgängeTableAdapter.GetAnzahlGS(KassenNr, BelegNr), 0) > 1
    End Function

    ''' <summary>
    ''' Returns the adapter's value for the current KassenNr and BelegNr, or 0 when the query yields
    ''' null.
    ''' </summary>
    Public Function GetMaxGSInVorgang() As Double
        TableAdapterSetzen_Vorgänge()
        Return UtilDouble.NZ(objVorgängeTableAdapter.GetGSMitMaxWert(KassenNr, BelegNr), 0)
    End Function


    ''' <summary>
    ''' Reads all rows of the current receipt into colKasse_Positionen, discarding its old content
    ''' first. Each wrapper gets the shared adapter but no list reference.
    ''' </summary>
    Public Sub ColPositionenFüllen()
        Dim dt As DataTable = Nothing


        TableAdapterSetzen_Vorgänge()
        dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
        dt.DefaultView.Sort = "LfdNummer"

        colKasse_Positionen.Clear()


        Dim Position As KassenVorgänge.KassenVorgängeRow
        For Each Position In dt.Rows
            colKasse_Positionen.Add(New clsDaten_Vorgänge_Row(Position, objVorgängeTableAdapter))
        Next

    End Sub

    Private Function GleicherSatzCheck(objcolRow As clsDaten_Vorgänge_Row)
        Return MerkeKassenNr = objcolRow.KassenNr AndAlso
            MerkeBelegnr = objcolRow.BelegNr AndAlso
            MerkeLfdNr = objcolRow.LfdNummer
    End Function

    ''' <summary>
    ''' Persists edits made to the Rows list. Insert raises Add with one new item, and Remove raises
    ''' Remove with one old item. Clear raises Reset, which carries neither list, so Get_Vorgänge
    ''' can rebuild the list without touching the database. Calls that change several items at once
    ''' are ignored.
    ''' </summary>
    Private Sub ItemsCollectionChanged(
                          ByVal sender As Object, e As NotifyCollectionChangedEventArgs)

        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then

            Dim colRow As clsDaten_Vorgänge_Row = TryCast(e.NewItems(0), clsDaten_Vorgänge_Row)

            If Not colRow Is Nothing Then
                ' These three assignments overwrite the instance's key properties, because
                ' VorgangVorhanden reads them rather than taking parameters. After an insert the
                ' instance points at the inserted row's LfdNummer.
                KassenNr = colRow.KassenNr
                BelegNr = colRow.BelegNr
                LfdNummer = colRow.LfdNummer

                ' A row that already exists under the same KassenNr, BelegNr and LfdNummer is not
                ' added again. This keeps a re-inserted wrapper from producing a duplicate row.
                If VorgangVorhanden() Then

                Else
                    ' The DataRow must be attached to dtPositionen before Speichern, which
                    ' presumably writes it through the adapter.
                    dtPositionen.AddKassenVorgängeRow(colRow.Row)
                    colRow.Speichern()
                End If

            End If

        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then

            Dim colRow As clsDaten_Vorgänge_Row = TryCast(e.OldItems(0), clsDaten_Vorgänge_Row)

            If Not colRow Is Nothing Then
                If Not colRow.Row Is Nothing Then
                    ' A row already marked Deleted is skipped, so a wrapper removed a second time
                    ' is not deleted twice.
                    If Not colRow.Row.RowState = DataRowState.Deleted Then
                        colRow.Löschen()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lazy creation: every method that uses the shared adapter calls this first, so the
    ''' parameterless constructor can be used without loading data.
    ''' </summary>
    Private Sub TableAdapterSetzen_Vorgänge()
        If objVorgängeTableAdapter Is Nothing Then
            objVorgängeTableAdapter = New KassenVorgängeTableAdapter
        End If
    End Sub

    ''' <summary>
    ''' Books stock for one position and returns the stock call's result. It returns False when the
    ''' ArtikelIdent column is DBNull or an exception occurs. When the ident is empty or LagerBuchen
    ''' is False, the function reaches its end without a Return and so yields the Boolean default,
    ''' False. GebuchtInPositionSchreiben is not read here.
    ''' </summary>
    Public Function ArtikelBuchen(r As KassenVorgänge.KassenVorgängeRow,
                                  Optional LagerBuchen As Boolean = True,
                                  Optional GebuchtInPositionSchreiben As Boolean = True, Optional ZahlungsArt As Vorgabewerte.eZahlungsArten = eZahlungsArten.Bar) As Boolean

        Dim objLager As BelleTra.Artikel.Allgemein.ArtikelBase

        Try

            Try
                ' Reading r.ArtikelIdent on a typed row throws StrongTypingException when the
                ' column holds DBNull. This empty probe turns that case into a plain False before
                ' any stock is touched.
                If Not UtilInt.NumLeer(r.ArtikelIdent) Then
                End If
            Catch ex As Data.StrongTypingException
                Return False
            End Try

            If Not UtilInt.NumLeer(r.ArtikelIdent) Then


                If LagerBuchen Then


                    objLager = New BelleTra.Artikel.Allgemein.ArtikelBase(r.ArtikelIdent, BelleTra.Artikel.Allgemein.EingrenzungSuche.Keine)
                    ' A positive quantity goes into the second argument of LagerBuchenV2. A zero
                    ' or negative quantity is negated into the first argument, so a row with Menge
                    ' -2 books 2 there. The Lieferschein payment type changes only the booking
                    ' text.
                    If r.Menge > 0 Then

                        If ZahlungsArt = eZahlungsArten.Lieferschein Then

                            Return objLager.LagerBuchenV2(0, r.Menge, 0, False, True, Nothing, Nothing, True, "Kasse in Lierferschein wandeln", 0, "")

                        Else
                            Return objLager.LagerBuchenV2(0, r.Menge, 0, False, True, Nothing, Nothing, True, "Kasse", 0, "")

                        End If
                    Else
                        'Stornos, sollen das Lager für Nichtlager eh nicht hochbuchen

                        Return objLager.LagerBuchenV2(r.Menge * -1, 0, 0, False, True, Nothing, Nothing, True, "Kasse", 0, "")

                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

            Return False
        End Try


    End Function

    Private Sub InterZuordnung()

    End Sub

    ''' <summary>
    ''' Writes a processing-log entry for the reservation and then books it off with the given
    ''' quantity. A failed log write is shown but does not stop the booking. The texts use the
    ''' instance's KassenNr and BelegNr, not the row's.
    ''' </summary>
    Private Function ReservierungBuchen(ReservierungsNummer As String, Menge As Double, ArtikelIdent As Int32) As Boolean
        Dim LfdNr As Int32
        ' The last three characters give the detail number. For "A12345678901", Right gives "901"
        ' and Val gives 901, while Substring(1, 8) gives "12345678". A number shorter than nine
        ' characters makes Substring throw, and that exception is not caught here.
        LfdNr = Val(Right(ReservierungsNummer, 3))

        Try
            LiBraS.Artikel.Datenzugriff.DBDaten.AddReservierungDetailVerarbeitungLog(ReservierungsNummer.Substring(1, 8), LfdNr, "", "Kasse: " & KassenNr.ToString & ", Beleg: " & BelegNr.ToString)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return BelleTra.Artikel.Allgemein.Buchung.ReservierungAbbuchen(ReservierungsNummer, Menge, True, ArtikelIdent, False, "Kasse " & KassenNr.ToString & " BelegNr=" & BelegNr.ToString)

    End Function


    ''' <summary>
    ''' Adds a line to NichtLagerUmsatzStatistik for a reservation-backed sale. It exits early when
    ''' there is no reservation number, when the quantity left after stock postings is 0, or when a
    ''' line for the same article and date already exists. A second sale of that article on the same
    ''' day therefore adds nothing.
    ''' </summary>
    Sub NichtLagerStatistikSchreiben(ReservierungsNummer As String, Artikelident As Int64, Menge As Double, Mwst As Double, VK As Double, Datum As Date, Vorgang As String, KassenNr As Int64)
        Dim Sql As String

        Try

            If UtilString.IsStringLeer(ReservierungsNummer) Then Exit Sub


            Dim VorgangsNr As String
            Dim LfNr As Int32

            ' Mid is 1-based, so Mid(x, 2, 8) takes the same eight characters as the zero-based
            ' Substring(1, 8) used elsewhere in this class.
            VorgangsNr = Mid(ReservierungsNummer, 2, 8)
            LfNr = Val(Right(ReservierungsNummer, 3))

            Dim MengeAusLagerGebucht As Double
            MengeAusLagerGebucht = UtilDouble.NZ(SqlConnector.DLookUp("MengeAusLagerGebucht", "Artikel_Kundenreservierung_Details", "VorgangNr='" & Replace(VorgangsNr, "'", "''") & "' And LfdNr=" & LfNr), 0)
            ' Only the part not already booked out of stock is recorded. With Menge 5 and
            ' MengeAusLagerGebucht 3, the line records 2.
            Menge = Menge - MengeAusLagerGebucht
            If Menge = 0 Then Exit Sub


            ' Single quotes in string values are doubled before being placed into the SQL text,
            ' and numbers go through ReplaceKomma, as everywhere else this class builds SQL.
            If SqlConnector.DCount("Vorgang", "NichtLagerUmsatzStatistik", "Artikelident=" & Artikelident & " AND Datum='" & UtilDate.DateToSQLFormat(Datum) & "'") = 0 Then
                Sql = "Insert Into NichtLagerUmsatzStatistik (Datum,ArtikelIdent,Menge,MWST,VK,Vorgang,KassenNr) " &
                      "Values ('" & UtilDate.DateToSQLFormat(Datum) & "'," & UtilInt.NZ(Artikelident, 0) & "," & UtilString.ReplaceKomma(UtilDouble.NZ(Menge, 0)) & "," & UtilString.ReplaceKomma(UtilDouble.NZ(Mwst, 0)) & "," & UtilString.ReplaceKomma(UtilDouble.NZ(VK, 0)) & ",'" & UtilString.NZ(Vorgang) & "'," & UtilInt.NZ(KassenNr, 1) & ")"
                SqlConnector.RunSql(Sql)
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the invoice whose number is in ArtikelNummer as taken over by this receipt. It passes
    ''' the invoice total and the row's amount rounded to two places, and rows with an empty
    ''' ArtikelNummer are skipped.
    ''' </summary>
    Private Sub RechnungenBuchen(r As KassenVorgänge.KassenVorgängeRow)

        If UtilString.IsStringLeer(r.ArtikelNummer) Then Exit Sub


        Dim objRechnungsKopf As New clsDaten_Rechnungen(r.ArtikelNummer)

        Dim SumPositionen As Double
        Dim Differenz As Double
        Dim RechnungIstBezahlt As Boolean

        SumPositionen = UtilDouble.NZ(objRechnungsKopf.GetRechnungsBetrag, 0)

        ' The last argument below, SumPositionen - Differenz, works out to the rounded row total.
        ' With an invoice of 100 and Gesamt 60, Differenz is 40 and the call receives 100 and 60.
        Differenz = UtilDouble.NZ(objRechnungsKopf.GetRechnungsBetrag, 0) - UtilDouble.SetNachkomma(UtilDouble.NZ(r.Gesamt, 0), 2)

        ' The flag is False when the difference is under 0.02 in either direction and True
        ' otherwise.
        If Math.Abs(Differenz) < 0.02 Then
            RechnungIstBezahlt = False
        Else
            RechnungIstBezahlt = True
        End If

        DiverseFunktionen.RechnungAufÜbernommenSetzen(r.ArtikelNummer, r.KassenNr, r.BelegNr,
                                                      RechnungIstBezahlt, SumPositionen, SumPositionen - Differenz)


    End Sub

    ''' <summary>
    ''' Sums, through the adapter query, the current receipt's positions that belong to the given
    ''' main reservation number. A null result becomes 0 through NZ.
    ''' </summary>
    Public Function SummeReservierungErmitteln(HauptReservierungsnummer As String) As Double
        TableAdapterSetzen_Vorgänge()

        Return UtilDouble.NZ(objVorgängeTableAdapter.GetGesamtSummeFromReservierung(KassenNr, BelegNr, HauptReservierungsnummer))
    End Function

    ''' <summary>
    ''' One entry per deposit that still has an open amount after AnzahlungBuchen, collected in
    ''' AnzahlungenMitRest.
    ''' </summary>
    Public Class OffenReservierungen
        Public Property ReservierungsNummer As String = ""
        Public Property Betrag As Double = 0
        Public Property AnzahlTitel As Int32

    End Class

    Private m_AnzahlungenMitRest As Collection(Of OffenReservierungen)

    ''' <summary>
    ''' Created on first read, so setting it to Nothing, as BelegBuchen does, starts an empty list
    ''' for the next posting run.
    ''' </summary>
    Public Property AnzahlungenMitRest As Collection(Of OffenReservierungen)
        Get
            If m_AnzahlungenMitRest Is Nothing Then m_AnzahlungenMitRest = New Collection(Of OffenReservierungen)
            Return m_AnzahlungenMitRest
        End Get
        Set(value As Collection(Of OffenReservierungen))
            m_AnzahlungenMitRest = value
        End Set
    End Property

    ''' <summary>
    ''' Settles one deposit row. PositionBuchen calls this only for Anzahlung rows with a negative
    ''' Gesamt. If the deposit still has an open amount afterwards, it is recorded in
    ''' AnzahlungenMitRest together with the number of reserved titles.
    ''' </summary>
    Private Sub AnzahlungBuchen(r As KassenVorgänge.KassenVorgängeRow)
        Dim objAnzahlung As clsDaten_Anzahlungen

        Dim CheckWertelistenOK As Boolean = False



        ' ArtikelNummer must have at least twelve characters. Substring(1, 11) skips the first
        ' one, and a shorter value throws and aborts the caller's whole loop.
        objAnzahlung = New clsDaten_Anzahlungen(r.ArtikelNummer.Substring(1, 11))

        ' The instance keys are set to the row's receipt before SummeReservierungErmitteln,
        ' because that query uses the instance properties.
        KassenNr = r.KassenNr
        BelegNr = r.BelegNr

        objAnzahlung.KassenNr = r.KassenNr
        objAnzahlung.BelegNr = r.BelegNr
        ' The main reservation number here is the first nine characters including the leading one,
        ' while the deposit itself is addressed without it.
        objAnzahlung.SummeDerReservierungen = SummeReservierungErmitteln(UtilString.Left(r.ArtikelNummer, 9))
        objAnzahlung.AnzahlungBuchen(0)
        If Not UtilDouble.NumLeer(objAnzahlung.OffenerBetragDerAnzahlung) Then


            Dim OffeneReservierung As New OffenReservierungen
            OffeneReservierung.Betrag = objAnzahlung.OffenerBetragDerAnzahlung
            OffeneReservierung.ReservierungsNummer = r.ArtikelNummer.Substring(1, 11)
            ' Counts the detail lines of the reservation with a positive MengeZugewiesen. The
            ' eight characters after the first one address the reservation.
            OffeneReservierung.AnzahlTitel = SqlConnector.DCount("VorgangNr", "Artikel_KundenReservierung_Details", "MengeZugewiesen>0 And VorgangNr='" & Replace(r.ArtikelNummer.Substring(1, 8), "'", "''") & "'")
            AnzahlungenMitRest.Add(OffeneReservierung)
        End If

    End Sub


    ''' <summary>
    ''' Shorter posting variant. It books stock once unless the row is already marked as booked,
    ''' always with payment type Bar, and then handles invoice and deposit rows like
    ''' PositionBuchenBelleTra. The payment type and VAT parameters are not read.
    ''' </summary>
    Public Sub PositionBuchenEvrovan(r As KassenVorgänge.KassenVorgängeRow,
                                  ZahlungsArt As Vorgabewerte.eZahlungsArten,
                                  dblBetragMWSTvoll As Double,
                                  dblBetragMWSTHalb As Double, Optional LagerBuchen As Boolean = True)


        If Not UtilInt.NumLeer(r.ArtikelIdent) Then
            If Not r.LagerBereitsGebucht Then

                ArtikelBuchen(r, LagerBuchen, True, Vorgabewerte.eZahlungsArten.Bar)


            End If


        End If


        If r.VorgangsArt = eVorgangsArt.Rechnung Then

            RechnungenBuchen(r)

        ElseIf r.VorgangsArt = eVorgangsArt.Anzahlung And r.Gesamt < 0 Then

            AnzahlungBuchen(r)
        ElseIf UtilString.NZLeft(((r.MatchCode)), 19) = "Lehrmittelgutschein" Then


        End If

    End Sub

    ''' <summary>
    ''' Posts one receipt row. Rows with an article ident either book their reservation and
    ''' non-stock statistics or book stock, and their Gesamt is added to the running VAT totals by
    ''' MWSt code 1 or 2. Rows without an ident count toward those totals only when marked
    ''' NichtImLager. Invoice, deposit and teaching-material-voucher rows are then settled whether
    ''' or not they have an ident. The two totals are ByRef and accumulate across the caller's loop.
    ''' </summary>
    Public Sub PositionBuchenBelleTra(r As KassenVorgänge.KassenVorgängeRow, ZahlungsArt As Vorgabewerte.eZahlungsArten, ByRef dblBetragMWSTvoll As Double, ByRef dblBetragMWSTHalb As Double, ZahlungsBetrag As Double, RückgabeBetrag As Double, Optional LagerBuchen As Boolean = True, Optional ReservierungenBuchen As Boolean = True)

        Dim BuchBetrag As Double = 0

        BuchBetrag = 0

        Dim BuchRuckgabe As Boolean = False

        If Not UtilInt.NumLeer(r.ArtikelIdent) Then

            ' WhichKey classifies the reservation number; rows it returns 10 for are left entirely
            ' to other code, including the VAT totals below.
            If Not IsDBNull(r("ReservierungsNummer")) AndAlso BelleTraSpezial.WhichKey(r("ReservierungsNummer"), False) = 10 Then

                'Kunden-Reservierungsvorgänge werden sonst verarbeitet

            Else
                'Anzahlungen


                If UtilBool.NZ(r.VorgangsArtikel, 0) AndAlso Not UtilString.IsStringLeer(r.ReservierungsNummer) Then
                    If Not r.LagerBereitsGebucht Then

                        If ReservierungenBuchen Then ReservierungBuchen(r.ReservierungsNummer, UtilDouble.NZ(r.Menge, 0), UtilInt.NZ(r.ArtikelIdent, 0))
                    End If

                    If (Val(UtilString.NZ(ZahlungsArt)) <> 4) And (Val(UtilString.NZ(ZahlungsArt)) <> 7) Then 'Wird sonst doppelt gezählt
                        ' The operation text is "K", the register as two digits and the instance's
                        ' BelegNr as eight digits. KassenNr 3 with BelegNr 1234 gives
                        ' "K0300001234". The VAT argument is the factor looked up for the row's
                        ' MWSt code.
                        NichtLagerStatistikSchreiben(r.ReservierungsNummer, r.ArtikelIdent, r.Menge, VorgabenVerwalten.globalVorgaben().GetMwstFaktor(r.MWSt, False, False), r.VK, r.Datum, "K" & Format(r.KassenNr, "00") & Format(BelegNr, "00000000"), r.KassenNr)

                    End If

                Else

                    If Not r.LagerBereitsGebucht Then


                        ArtikelBuchen(r, LagerBuchen, True, Vorgabewerte.eZahlungsArten.Bar)
                    End If

                End If

                ' Codes other than 1 and 2 add to neither total.
                If r.MWSt = 1 Then
                    dblBetragMWSTvoll = dblBetragMWSTvoll + UtilDouble.NZ(r.Gesamt, 0)
                ElseIf r.MWSt = 2 Then
                    dblBetragMWSTHalb = dblBetragMWSTHalb + UtilDouble.NZ(r.Gesamt, 0)

                End If


            End If
        Else
            If UtilBool.NZ(r.NichtImLager) Then
                If r.MWSt = 1 Then
                    dblBetragMWSTvoll = dblBetragMWSTvoll + UtilDouble.NZ(r.Gesamt, 0)
                ElseIf r.MWSt = 2 Then
                    dblBetragMWSTHalb = dblBetragMWSTHalb + UtilDouble.NZ(r.Gesamt, 0)
                End If

            End If

        End If

        ' This dispatch runs for every row regardless of the branches above. A deposit row is
        ' settled only when its Gesamt is negative.
        If r.VorgangsArt = eVorgangsArt.Rechnung Then

            RechnungenBuchen(r)

        ElseIf r.VorgangsArt = eVorgangsArt.Anzahlung And r.Gesamt < 0 Then

            AnzahlungBuchen(r)
        ElseIf r.VorgangsArt = eVorgangsArt.LehrmittelGutschein Then
            LehrmittelGutscheinBuchen(r)

        End If
    End Sub

    ''' <summary>
    ''' Settles a teaching-material voucher whose number the row carries in ISBN. Nothing happens
    ''' when no amount or 0 is stored for it. When the row's total equals the stored amount, the
    ''' entry is marked Erledigt; otherwise its Betrag is rewritten instead.
    ''' </summary>
    Private Sub LehrmittelGutscheinBuchen(r As KassenVorgänge.KassenVorgängeRow)
        Dim SchulbuchNummer As String = r.ISBN
        Dim VorhandenerBetrag As Double

        VorhandenerBetrag = UtilDouble.NZ(SqlConnector.DLookUp("Betrag", "Schulbuch_Lehrmittel", "SchulbuchNummer='" & Replace(SchulbuchNummer, "'", "''") & "'"), 0)
        If VorhandenerBetrag = 0 Then Exit Sub

        If r.Gesamt = VorhandenerBetrag Then
            SqlConnector.RunSql("Update Schulbuch_Lehrmittel SET Erledigt=1 WHERE Schulbuchnummer='" & Replace(SchulbuchNummer, "'", "''") & "'")
        Else
            SqlConnector.RunSql("Update Schulbuch_Lehrmittel SET Betrag=Betrag-" & UtilString.ReplaceKomma(VorhandenerBetrag) & " WHERE Schulbuchnummer='" & Replace(SchulbuchNummer, "'", "''") & "'")
        End If

    End Sub

    ''' <summary>
    ''' Posts a whole receipt and returns False when it has no rows or anything throws. The KassenNr
    ''' and BelegNr parameters select the rows, but the called helpers read the instance properties
    ''' of the same names, so callers keep both in step. Vouchers are booked only when
    ''' ReservierungUndGsBuchen is True, and loyalty points only when the global switch is on.
    ''' </summary>
    Public Function BelegBuchen(KassenNr As Integer, BelegNr As Integer, ZahlungsArt As Vorgabewerte.eZahlungsArten, ZahlungsBetrag As Double, RückgabeBetrag As Double, Optional LagerBuchen As Boolean = True, Optional GutscheinNummer As Int32 = Nothing, Optional ReservierungUndGsBuchen As Boolean = True) As Boolean
        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim objVorgänge As New KassenVorgänge.KassenVorgängeDataTable
        Dim dt As DataTable
        Dim dblBetragMWSTHalb As Double
        Dim dblBetragMWSTvoll As Double
        Dim dblBetragMWSTHalbUebert As Double
        Dim dblBetragMWSTvollUebert As Double


        Try

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
            ' Clears the open-deposit list, so after the call it holds only deposits settled by
            ' this receipt.
            AnzahlungenMitRest = Nothing
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow

                For Each Position In dt.Rows
                    Dim Gebucht As Boolean = False

                    PositionBuchenBelleTra(Position, ZahlungsArt, dblBetragMWSTvoll, dblBetragMWSTHalb, ZahlungsBetrag, RückgabeBetrag, LagerBuchen, ReservierungUndGsBuchen)

                    ' A second pair of totals, taken over every row with code 1 or 2 regardless of
                    ' kind. Unlike the totals PositionBuchenBelleTra keeps, they include rows that
                    ' routine skips, and only these feed the loyalty points.
                    Select Case Position.MWSt
                        Case "1"
                            dblBetragMWSTvollUebert = dblBetragMWSTvollUebert + Position.Gesamt
                        Case "2"
                            dblBetragMWSTHalbUebert = dblBetragMWSTHalbUebert + Position.Gesamt
                    End Select

                Next

            Else
                Return False
            End If 'Keine Vorgänge

            If (ReservierungUndGsBuchen) Then
                Dim objGutscheine As New clsDaten_Gutscheine
                Dim Ergebnis As Int32

                Ergebnis = objGutscheine.GutscheinBuchen(KassenNr, BelegNr, ZahlungsBetrag, GutscheinNummer)
                ' An empty result from GutscheinBuchen means nothing to report. A positive result
                ' is shown as the number of the voucher that received the open amount, and
                ' negative results are not shown.
                If UtilInt.NumLeer(Ergebnis) Then
                    'alles gut
                Else
                    If Ergebnis > 0 Then
                        EvrovanMsgBox.Show("Der offene Betrag wurde auf den Gutschein:    " & Ergebnis.ToString & " gutgeschrieben.")
                    End If

                End If

            End If


            Dim UebernehmeText As Boolean = True

            Dim KundenkartenPunkte As Double = 0

            ' Kundenkarten Punkte eintragen   - nach Mwst 28.7.2016

            If GlobalVar.KundenkartenPunkte_Aktiv Then
                Dim KundenKartenNummer As String
                ' Points are entered only when a customer-card number is found for this receipt.
                ' KundenkartenPunkte stays 0 here and is passed alongside the two VAT totals.
                KundenKartenNummer = Belletra.Basis.KundenKartenPunkte.getKundenKartenNummerFromKassenBeleg(BelegNr, KassenNr)

                If Not UtilString.IsStringLeer(KundenKartenNummer) Then
                    Belletra.Basis.KundenKartenPunkte.PunkteEintragen(KundenKartenNummer, KundenkartenPunkte, dblBetragMWSTvollUebert, dblBetragMWSTHalbUebert, "BelegNr.:" & BelegNr & " KassenNr.: " & KassenNr)
                End If
            End If


            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Runs the side effects of an immediate cancellation without writing any rows. It releases
    ''' delivery notes or single delivery-note lines and invoices that the receipt had taken over,
    ''' and returns False only on an exception.
    ''' </summary>
    Public Function ToDoBeiSofortStorno(KassenNr As Int32, BelegNr As Integer) As Boolean

        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim objVorgänge As New KassenVorgänge.KassenVorgängeDataTable
        Dim dt As DataTable


        Try

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow

                For Each Position In dt.Rows

                    If Not VorgabenVerwalten.globalVorgaben.Lieferschein_MitPositionswahl Then

                        ' UtilString.NZ returns text, so comparing it with 3 relies on Visual
                        ' Basic's late-bound conversion; a non-numeric value throws and is caught
                        ' below.
                        If UtilString.NZ(Position("VorgangsArt"), "") = 3 AndAlso Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then

                            DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(Position("ArtikelNummer"), 0)
                        End If
                    Else
                        If Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then
                            If UtilString.Left(Position("ArtikelNummer"), 3).ToUpper = "LS_" Then
                                Dim VorgangsArt As Int32 = 0
                                Dim VorgangsNr As String = ""
                                Dim LfdNr As Int32 = 0

                                DiverseFunktionen.ParseLieferscheinDaten(Position("ArtikelNummer"), VorgangsArt, VorgangsNr, LfdNr)

                                DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(VorgangsNr, LfdNr)
                            End If
                        End If

                    End If
                    ' Kind 2 is Rechnung. The invoice named in ArtikelNummer is set back to not
                    ' taken over.
                    If UtilString.NZ(Position("VorgangsArt"), "") = 2 AndAlso Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then

                        DiverseFunktionen.RechnungAufNichtÜbernommenSetzen(Position("ArtikelNummer"))
                    End If
                Next

            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Copies every row of one receipt to AufKasse and NeueBelegNr and returns True even when the
    ''' source has no rows. Exceptions end in False, but rows already written stay.
    ''' </summary>
    Public Function Kopieren(KassenNr As Int32, BelegNr As Integer, AufKasse As Integer, NeueBelegNr As Integer) As Boolean
        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim objVorgänge As New KassenVorgänge.KassenVorgängeDataTable
        Dim dt As DataTable
        Dim dblBetragBar As Double = 0
        Dim dblBetragEC As Double = 0


        Try

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow
                Dim PositionNeu As KassenVorgänge.KassenVorgängeRow

                For Each Position In dt.Rows
                    PositionNeu = objVorgänge.NewRow

                    ' Zeitmarke is never copied. Columns whose string form is empty, whether null
                    ' or empty text, keep the new row's default value.
                    For Each objColumn As DataColumn In dt.Columns
                        If objColumn.ColumnName <> "Zeitmarke" Then
                            If UtilString.NZ(Position(objColumn.ColumnName)) <> "" Then
                                PositionNeu(objColumn.ColumnName) = Position(objColumn.ColumnName)
                            End If
                        End If
                    Next

                    PositionNeu.KassenNr = AufKasse
                    PositionNeu.BelegNr = NeueBelegNr

                    objVorgänge.AddKassenVorgängeRow(PositionNeu)
                    ' Update runs once per row. Each call sends only rows not yet accepted, so
                    ' earlier copies are not sent again.
                    objVorgängeTableAdapter.Update(objVorgänge)

                Next


            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Re-checks every row of the current receipt against the key stored in its DSGVO_Daten column.
    ''' It returns the sum of Gesamt over all rows, 0 when there are none, or 0 after an exception.
    ''' Each finding is shown, logged as critical and appended to Output_Prüfprotokoll without a
    ''' separator.
    ''' </summary>
    Public Function GoBD_Daten_Prüfen(ByRef Output_Prüfprotokoll As String) As Double
        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim dt As DataTable
        Dim MsgText As String

        Dim ProtokollOK As Boolean = True
        Dim objGoBDTools As Quatero.Basis.Datenbank.GoBD_Tools
        Dim GoBDObj As Quatero.Basis.Datenbank.GoBD_Tools.GoBD_Strukt
        Dim Belegsumme As Double = 0

        Try

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow
                objGoBDTools = New Quatero.Basis.Datenbank.GoBD_Tools

                GoBDObj = New Quatero.Basis.Datenbank.GoBD_Tools.GoBD_Strukt

                For Each Position In dt.Rows
                    Belegsumme = Belegsumme + UtilDouble.NZ(Position.Gesamt)
                    CryptStruSetzen(GoBDObj, Position)
                    ' The structure is filled from the row's current values, and CheckData
                    ' compares it with the key unpacked from DSGVO_Daten; any non-empty text
                    ' counts as a finding.
                    MsgText = UtilString.NZ(objGoBDTools.CheckData(GoBDObj, objGoBDTools.Get_UncryptKey(Position.DSGVO_Daten)))
                    If Not UtilString.IsStringLeer(MsgText) Then
                        MsgText = "Kasse_VOrgang:" & Position.KassenNr.ToString & ";BelegNr:" & Position.BelegNr.ToString & ";LfdNr:" & Position.LfdNummer.ToString & " Mögliche Manipulation gefunden: " & MsgText

                        EvrovanWpfMsgBox.Show(Nothing, Nothing, MsgText, "Mögliche Belegmanipulation gefunden", "OK", Nothing)

                        Quatero.Basis.ProgLog.Anlegen(Quatero.Basis.ProgLog.EvrovanModul.Kasse, MsgText, Quatero.Basis.ProgLog.Wichtigkeit.kritisch)
                        ProtokollOK = False
                        Output_Prüfprotokoll = Output_Prüfprotokoll & MsgText
                    End If
                Next

            End If
            Return Belegsumme
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try


    End Function


    ''' <summary>
    ''' Fills the key structure from one row. It is shared by GoBD_Daten_Schreiben and
    ''' GoBD_Daten_Prüfen, so both work on the same seven fields; a field added here changes what
    ''' both sides use. Every field is overwritten, so one structure can be reused row after row.
    ''' </summary>
    Private Sub CryptStruSetzen(ByRef objCryptDaten As Quatero.Basis.Datenbank.GoBD_Tools.GoBD_Strukt, ByVal r As KassenVorgänge.KassenVorgängeRow)

        objCryptDaten.BelegID = UtilInt.NZ(r.BelegNr)
        objCryptDaten.Menge = UtilDouble.NZ(r.Menge)
        objCryptDaten.Preis = UtilDouble.NZ(r.VK)
        objCryptDaten.MWSTKZ = UtilDouble.NZ(r.MWSt)
        objCryptDaten.Gesamt = UtilDouble.NZ(r.Gesamt)
        objCryptDaten.Rabatt = UtilDouble.NZ(r.Rabatt)
        objCryptDaten.Skonto = UtilDouble.NZ(r.Skonto)

    End Sub

    ''' <summary>
    ''' Computes a key from each row of the current receipt and stores it in that row's DSGVO_Daten
    ''' field through DSGVO_FeldInTabelle_Schreiben. GoBD_Daten_Prüfen later reads this field back.
    ''' The function has no declared type and returns True, or False after an exception.
    ''' </summary>
    Public Function GoBD_Daten_Schreiben()
        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim dt As DataTable


        Try

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow
                Dim objGoBDTools As New Quatero.Basis.Datenbank.GoBD_Tools
                Dim GoBDObj As New Quatero.Basis.Datenbank.GoBD_Tools.GoBD_Strukt

                For Each Position In dt.Rows
                    CryptStruSetzen(GoBDObj, Position)

                    DiverseFunktionen.DSGVO_FeldInTabelle_Schreiben("KassenVorgänge", Position.KassenNr, Position.BelegNr, Position.LfdNummer, objGoBDTools.GetCryptKey(GoBDObj))
                Next


            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Writes a cancelling or return copy of receipt StornoBelegNr under NeueBelegNr, with
    ''' quantities and totals negated. It then reverses the side effects of each position and adds
    ''' negative loyalty points. Unless the receipt is being converted, it also cancels the old
    ''' receipt's vouchers and deposits.
    ''' </summary>
    Public Function Storno(KassenNr As Int32, StornoBelegNr As Integer, NeueBelegNr As Integer, LagerBuchen As Boolean, Optional BelegWirdGewandelt As Boolean = False, Optional NurRückgabe As Boolean = False) As Boolean
        Dim objVorgängeTableAdapter As New KassenVorgängeTableAdapter
        Dim objVorgänge As New KassenVorgänge.KassenVorgängeDataTable
        Dim dt As DataTable
        Dim dblBetragMWSTHalb As Double = 0
        Dim dblBetragMWSTvoll As Double = 0


        Try
            ' LagerBuchen may be switched off for a single row below, and this copy restores it at
            ' the end of every pass.
            Dim LagerBuchenMerker As Boolean = LagerBuchen

            dt = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, StornoBelegNr)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim Position As KassenVorgänge.KassenVorgängeRow
                Dim PositionNeu As KassenVorgänge.KassenVorgängeRow

                For Each Position In dt.Rows
                    PositionNeu = objVorgänge.NewRow


                    For Each objColumn As DataColumn In dt.Columns
                        If objColumn.ColumnName <> "Zeitmarke" Then
                            If UtilString.NZ(Position(objColumn.ColumnName)) <> "" Then
                                PositionNeu(objColumn.ColumnName) = Position(objColumn.ColumnName)
                            End If
                        End If
                    Next


                    ' Negating the copy means the stock booking below sees a negative quantity.
                    ' Original Menge 2 becomes -2, and ArtikelBuchen then books 2 into the first
                    ' LagerBuchenV2 argument.
                    PositionNeu.Menge = PositionNeu.Menge * -1
                    PositionNeu.Gesamt = PositionNeu.Gesamt * -1

                    Select Case PositionNeu.MWSt
                        Case "1"
                            dblBetragMWSTvoll = dblBetragMWSTvoll + PositionNeu.Gesamt
                        Case "2"
                            dblBetragMWSTHalb = dblBetragMWSTHalb + PositionNeu.Gesamt
                    End Select

                    ' The prefix and the original MatchCode are cut to 50 characters. Only a
                    ' return also gets the current time as its date.
                    If Not NurRückgabe Then
                        PositionNeu.MatchCode = UtilString.Left("Storno: " & Position("MatchCode"), 50)
                    Else
                        PositionNeu.MatchCode = UtilString.Left("Rückgabe: " & Position("MatchCode"), 50)
                        PositionNeu.Datum = Now()
                    End If
                    PositionNeu.BelegNr = NeueBelegNr
                    PositionNeu.KassenNr = KassenNr

                    objVorgänge.AddKassenVorgängeRow(PositionNeu)
                    objVorgängeTableAdapter.Update(objVorgänge)

                    Dim LfdNr As Int32 = 0
                    Dim NoVar As String = ""
                    Dim NoInt As Int32 = 0
                    If Not VorgabenVerwalten.globalVorgaben.Lieferschein_MitPositionswahl Then


                        If UtilString.NZ(Position("VorgangsArt"), "") = 3 AndAlso Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then

                            DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(Position("ArtikelNummer"), 0)
                        End If

                    Else
                        If Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then
                            If UtilString.Left(Position("ArtikelNummer"), 3).ToUpper = "LS_" Then

                                DiverseFunktionen.ParseLieferscheinDaten(Position("ArtikelNummer"), LfdNr, NoVar, NoInt)
                                DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(NoVar, NoInt)
                            End If
                        End If

                    End If
                    If UtilString.NZ(Position("VorgangsArt"), "") = 2 AndAlso Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then

                        DiverseFunktionen.RechnungAufNichtÜbernommenSetzen(Position("ArtikelNummer"))
                    End If

                    ' An article row (kind 1) taken from a delivery note and already booked in
                    ' stock gets no second stock booking during the cancellation.
                    If UtilString.NZ(Position("VorgangsArt"), "") = 1 AndAlso Not UtilString.IsStringLeer(Position("ArtikelNummer")) Then
                        If UtilString.Left(Position("ArtikelNummer"), 3) = "LS_" Then
                            If Position("LagerBereitsGebucht") = True Then
                                LagerBuchen = False
                            End If
                        End If

                    End If

                    ' Reservation rows are booked back to the reservation with the original
                    ' positive quantity, and the user is told. All other rows book the negated
                    ' copy through ArtikelBuchen.
                    If LagerBuchen Then

                        If UtilBool.NZ(Position("VorgangsArtikel"), 0) AndAlso Not UtilString.IsStringLeer(Position("ReservierungsNummer")) Then
                            BelleTra.Artikel.Allgemein.Buchung.ReservierungZubuchen(Position("ReservierungsNummer"), UtilDouble.NZ(Position("Menge")), UtilInt.NZ(Position("ArtikelIdent")), "Kasse " & KassenNr & " Storno BelegNr " & StornoBelegNr, 0, 0)
                            EvrovanWpfMsgBox.Show("Kasse", "ReservierungStorno", "Die Reservierung: " & Position("ReservierungsNummer") & " wurde wieder hergestellt", "Reservierung wieder im Abholfach", "OK")

                        Else
                            ArtikelBuchen(PositionNeu, LagerBuchen, True, Vorgabewerte.eZahlungsArten.Bar)

                        End If

                    End If
                    LagerBuchen = LagerBuchenMerker

                Next

                Dim UebernehmeText As Boolean = True
                Dim KundenkartenPunkte As Double = 0

                ' Kundenkarten Punkte eintragen   - nach Mwst 28.7.2016

                If GlobalVar.KundenkartenPunkte_Aktiv Then
                    Dim KundenKartenNummer As String
                    KundenKartenNummer = Belletra.Basis.KundenKartenPunkte.getKundenKartenNummerFromKassenBeleg(NeueBelegNr, KassenNr)

                    If Not UtilString.IsStringLeer(KundenKartenNummer) Then
                        Belletra.Basis.KundenKartenPunkte.PunkteEintragen(KundenKartenNummer, KundenkartenPunkte, dblBetragMWSTvoll, dblBetragMWSTHalb, "Storno-BelegNr.:" & StornoBelegNr & " KassenNr.: " & KassenNr)
                    End If
                End If

                ' A receipt being converted keeps its vouchers and deposits, because the new
                ' receipt takes them over.
                If Not BelegWirdGewandelt Then
                    Dim objGutscheine As New clsDaten_Gutscheine(KassenNr, StornoBelegNr)
                    objGutscheine.GutscheinStornoNachBelegNr(False)


                    Dim objAnzahlungen As New clsDaten_Anzahlungen(KassenNr, StornoBelegNr)

                    objAnzahlungen.AnzahlungAufErledigtNachBelegNr(False)

                End If


            End If


            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Looks up the wrapper's index and delegates. A wrapper that is not in Rows gives index -1,
    ''' and the Item call in the other overload then throws.
    ''' </summary>
    Public Sub PositionLöschen(SelektierteZeile As clsDaten_Vorgänge_Row, Optional MitFragen As Boolean = False)

        Dim Zeile As Int32
        Zeile = objColVorgänge.IndexOf(SelektierteZeile)

        PositionLöschen(Zeile, MitFragen)

    End Sub

    ''' <summary>
    ''' Removes position Zeile from Rows after undoing its side effects: stock already booked, a
    ''' voucher sold on this receipt, a deposit, and a delivery-note line. All rows of a bundle go
    ''' together. The removals delete the rows through ItemsCollectionChanged, and the remaining
    ''' rows are renumbered. MitFragen is not read.
    ''' </summary>
    Public Sub PositionLöschen(Zeile As Int32, Optional MitFragen As Boolean = False)


        Dim objLager As BelleTra.Artikel.Allgemein.ArtikelBase


        'Bestand wieder umbuchen falls schon gebucht
        If objColVorgänge.Item(Zeile).LagerBereitsGebucht Then

            If Not UtilInt.NumLeer(objColVorgänge.Item(Zeile).ArtikelIdent) Then

                objLager = New BelleTra.Artikel.Allgemein.ArtikelBase(objColVorgänge.Item(Zeile).ArtikelIdent, BelleTra.Artikel.Allgemein.EingrenzungSuche.Keine)


                ' A booked non-negative quantity goes back through the first LagerBuchenV2
                ' argument, and a negative one through the second, in the opposite direction to
                ' ArtikelBuchen.
                If UtilDouble.NZ(objColVorgänge.Item(Zeile).Menge, 0) >= 0 Then
                    objLager.LagerBuchenV2(objColVorgänge.Item(Zeile).Menge, 0, 0, False, True, Nothing, Nothing, True, "Kasse", 0, "")
                Else
                    objLager.LagerBuchenV2(0, objColVorgänge.Item(Zeile).Menge, 0, False, True, Nothing, Nothing, True, "Kasse", 0, "")
                End If
            End If
        End If

        ' Vouchers marked "Fremd Gutschein" in ISBN are skipped; any other voucher row is deleted
        ' through its number and branch.
        If objColVorgänge.Item(Zeile).VorgangsArt = eVorgangsArt.Gutschein _
       AndAlso objColVorgänge.Item(Zeile).ISBN <> "Fremd Gutschein" Then


            Dim objGutschein As New clsDaten_Gutscheine(objColVorgänge.Item(Zeile).KassenNr, objColVorgänge.Item(Zeile).BelegNr)
            objGutschein.GutscheinLöschen(UtilString.NZ(objColVorgänge.Item(Zeile).ArtikelNummer, ""), UtilInt.NZ(objColVorgänge.Item(Zeile).GutscheinVonFilialNr))
        End If

        If objColVorgänge.Item(Zeile).VorgangsArt = eVorgangsArt.Anzahlung Then

            ' Only deposit rows with a reservation number and a positive VK delete the deposit.
            If UtilString.NZ(objColVorgänge.Item(Zeile).ArtikelNummer, "") <> "" And UtilDouble.NZ(objColVorgänge.Item(Zeile).VK, 0) > 0 Then

                Dim objAnzahlung As New clsDaten_Anzahlungen(objColVorgänge.Item(Zeile).ArtikelNummer)
                objAnzahlung.AnzahlungLöschenNachReservierungsnummer()

            End If

        End If

        ' These side effects read Item(Zeile), so they must run before the removal below shifts
        ' the indexes.
        If Not UtilString.IsStringLeer(objColVorgänge.Item(Zeile).ArtikelNummer) Then
            If UtilString.Left(objColVorgänge.Item(Zeile).ArtikelNummer, 3).ToUpper = "LS_" Then
                Dim VorgangsArt As Int32 = 0
                Dim VorgangsNr As String = ""
                Dim LfdNr As Int32 = 0

                DiverseFunktionen.ParseLieferscheinDaten(objColVorgänge.Item(Zeile).ArtikelNummer, VorgangsArt, VorgangsNr, LfdNr)

                DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(VorgangsNr, LfdNr)
            End If

        End If

        If Not UtilString.IsStringLeer(objColVorgänge.Item(Zeile).BundleArtikel) Then
            'es handelt sich um ein Bundle, es sollen alle Positionen gelöscht werden  ansonsten nur die eine angeklickte line

            Dim ColPositionen As New Collection(Of clsDaten_Vorgänge_Row)
            ' Candidates are collected first, because removing from an ObservableCollection while
            ' a For Each runs over it throws InvalidOperationException.
            For Each objZeilenDaten In objColVorgänge
                If objZeilenDaten.BundleArtikel = objColVorgänge.Item(Zeile).BundleArtikel Then
                    ColPositionen.Add(objZeilenDaten)
                End If
            Next


            For Each objZeilenDaten In ColPositionen
                ' Each Remove raises its own single-item event, so every bundle row is deleted in
                ' the database separately.
                objColVorgänge.Remove(objColVorgänge.Item(objColVorgänge.IndexOf(objZeilenDaten)))
            Next
        Else
            objColVorgänge.Remove(objColVorgänge.Item(Zeile))

        End If

        ' Runs after the removals so the remaining rows get consecutive numbers again.
        CollectionNeuPositionieren()

    End Sub
    ''' <summary>
    ''' Renumbers Rows so the top row gets the highest LfdNummer and the bottom row 1. Rows 5, 2 and
    ''' 1 become 1005, 1002 and 1001 first and then 3, 2 and 1. During the second pass no row is
    ''' assigned a number another row still holds.
    ''' </summary>
    Private Sub CollectionNeuPositionieren()


        Dim intLfdNr As Int32
        If Not objColVorgänge Is Nothing AndAlso objColVorgänge.Count > 0 Then
            intLfdNr = objColVorgänge.Count


            For Each objZeilenDaten In objColVorgänge
                objZeilenDaten.LfdNummer = objZeilenDaten.LfdNummer + 1000
            Next

            For Each objZeilenDaten In objColVorgänge
                objZeilenDaten.LfdNummer = intLfdNr
                intLfdNr = intLfdNr - 1
            Next

        End If

    End Sub


    ''' <summary>
    ''' Uses the instance's KassenNr, BelegNr and LfdNummer, which ItemsCollectionChanged sets just
    ''' before calling. The function has no declared type and returns a Boolean.
    ''' </summary>
    Public Function VorgangVorhanden()
        TableAdapterSetzen_Vorgänge()
        Return UtilInt.NZ(objVorgängeTableAdapter.IsPositionVorhanden(KassenNr, BelegNr, LfdNummer), 0) > 0
    End Function

    ''' <summary>
    ''' Copies the instance's receipt keys into both the new row and the helper object, before
    ''' KeyFelderSetzen fills the remaining key fields.
    ''' </summary>
    Private Sub DatenFürNeuenVOrgang_Basis(ByRef objPositionen As Vorgänge, ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow)

        objVorgängeRow.KassenNr = KassenNr
        objVorgängeRow.BelegNr = BelegNr

        objPositionen.KassenNr = KassenNr
        objPositionen.BelegNr = BelegNr
    End Sub

    ''' <summary>
    ''' Overload for the DORDEREL article record. It also sets AdrNummer and skips the article data
    ''' when the record is Nothing, leaving only the keys.
    ''' </summary>
    Private Sub DatenFürNeuenVOrgang(ArtikelDaten As ArtikelSatz_DORDEREL, ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow)
        Dim objVorgänge As New Vorgänge

        DatenFürNeuenVOrgang_Basis(objVorgänge, objVorgängeRow)

        objVorgänge.KeyFelderSetzen(objVorgängeRow)

        objVorgänge.AdrNummer = AdrNummer

        If Not ArtikelDaten Is Nothing Then
            objVorgänge.ArtikelDatenInPosition(objVorgängeRow, ArtikelDaten)
        End If
    End Sub

    ''' <summary>
    ''' Overload for the other article record type. It passes PreisIstBrutto on and does not set
    ''' AdrNummer.
    ''' </summary>
    Private Sub DatenFürNeuenVOrgang(ArtikelDaten As ArtikelSatz_Evrovan, ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow, Optional PreisIstBrutto As Boolean = False)
        Dim objVorgänge As New Vorgänge

        DatenFürNeuenVOrgang_Basis(objVorgänge, objVorgängeRow)

        objVorgänge.KeyFelderSetzen(objVorgängeRow)

        If Not ArtikelDaten Is Nothing Then
            objVorgänge.ArtikelDatenInPosition(objVorgängeRow, ArtikelDaten, PreisIstBrutto)
        End If

    End Sub

    ''' <summary>
    ''' Key fields only, used for rows without article data such as the closing booking.
    ''' </summary>
    Private Sub DatenFürNeuenVOrgang(ByRef objVorgängeRow As KassenVorgänge.KassenVorgängeRow)
        Dim objVorgänge As New Vorgänge

        DatenFürNeuenVOrgang_Basis(objVorgänge, objVorgängeRow)

        objVorgänge.KeyFelderSetzen(objVorgängeRow)

    End Sub


    ''' <summary>
    ''' Returns the receipt number of a closing booking in the date range, but only if KassenBelege
    ''' shows it as neither Storniert nor Storno; otherwise, or when none is found, it returns 0.
    ''' The local BelegNr hides the property of that name.
    ''' </summary>
    Public Function IsAbschlussBuchungVorhanden_GetBelegNr(VonDatum As Date, BisDatum As Date) As Integer
        Dim BelegNr As Integer

        TableAdapterSetzen_Vorgänge()
        BelegNr = UtilInt.NZ(objVorgängeTableAdapter.IsAbschlussBuchungVorhanden(KassenNr, VonDatum, BisDatum), 0)
        If Not UtilInt.NumLeer(BelegNr) Then

            'Nur gültig wenn zur Zeit nicht storniert, also auch wenn schon Rechnung mit Summe 0 gebucht wurde, kann sie gelöscht werden
            Return UtilInt.NZ(SqlConnector.DLookUp("BelegNr", "KassenBelege", "KassenNr=" & KassenNr & " And BelegNr=" & BelegNr & " And Storniert=0 And Storno=0"), 0)

        Else
            Return 0
        End If

    End Function




    ''' <summary>
    ''' Rewrites VK and Gesamt of the closing rows of the current receipt directly in the database;
    ''' wrappers already in Rows keep their old values until Get_Vorgänge reloads.
    ''' </summary>
    Public Sub UpdateVorgang_AbschlussBuchung(Abschöpfung As Double)
        SqlConnector.RunSql("Update KassenVorgänge Set VK=" & UtilString.ReplaceKomma(Abschöpfung) & ", Gesamt = " & UtilString.ReplaceKomma(Abschöpfung) & " WHERE KassenNr=" & KassenNr & " And BelegNr=" & BelegNr & " And VorgangsArt=" & eVorgangsArt.Abschluss)

    End Sub
    ''' <summary>
    ''' Adds the closing position with Menge 1 and the skimmed amount as price and total. The
    ''' default #12:00:00 AM# equals Nothing for Date, so the date is set only when the caller
    ''' passes one.
    ''' </summary>
    Public Sub NeuerVorgang_AbschlussBuchung(Abschöpfung As Double, Optional BelegDatum As Date = #12:00:00 AM#)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        ' The only NeuerVorgang method that loads the receipt table itself, so it also works after
        ' the parameterless constructor once the keys are set.
        If dtPositionen Is Nothing Then Get_Vorgänge()
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Abschluss
        DatenFürNeuenVOrgang(PositionNeu)

        Dim MitNachlaesse As Boolean = False


        PositionNeu.ISBN = "Abschluss"
        PositionNeu.MatchCode = "Abschluss Kasse:   " & KassenNr.ToString
        PositionNeu.Menge = 1
        PositionNeu.VK = Abschöpfung
        PositionNeu.Gesamt = Abschöpfung

        If BelegDatum <> Nothing Then
            PositionNeu.Datum = BelegDatum
        End If

        ' Every new position is inserted at index 0. That raises the Add event, which saves the
        ' row, and puts it at the top of the list.
        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub

    ''' <summary>
    ''' Payout position from the article record; the ledger account is stored as empty text when
    ''' none is given.
    ''' </summary>
    Public Sub NeuerVorgang_Auszahlung(ArtikelDaten As ArtikelSatz_Evrovan, Optional Fibu_Konto As String = "")

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Auszahlung
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)

        PositionNeu.FiBu_Konto = UtilString.NZ(Fibu_Konto, "")
        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub


    ''' <summary>
    ''' Deposit-into-register position built only from the article record.
    ''' </summary>
    Public Sub NeuerVorgang_Einzahlung(ArtikelDaten As ArtikelSatz_Evrovan)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Einzahlung
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub

    ''' <summary>
    ''' Article position tied to a reservation. VorgangsArtikel True makes PositionBuchenBelleTra
    ''' book the reservation instead of stock.
    ''' </summary>
    Public Sub NeuerVorgang_SchulbuchArtikel(ArtikelDaten As ArtikelSatz_DORDEREL, ReservierungsNummer As String)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Artikel
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ReservierungsNummer = ReservierungsNummer
        PositionNeu.VorgangsArtikel = True

        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))



    End Sub


    ''' <summary>
    ''' Deposit settlement from the other record type; ISBN is set to empty text.
    ''' </summary>
    Public Sub NeuerVorgang_AnzahlungVerrechnen(ArtikelDaten As ArtikelSatz_Evrovan)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Anzahlung
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer
        PositionNeu.ISBN = ""

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub

    ''' <summary>
    ''' A twelve-character number starting with "R" or "r" is cut to the eight characters after the
    ''' first. That value is stored in ISBN, where LehrmittelGutscheinBuchen later looks up the
    ''' voucher.
    ''' </summary>
    Public Sub NeuerVorgang_LehrmittelGutscheinVerrechnen(ArtikelDaten As ArtikelSatz_DORDEREL, ReservierungsNummer As String)
        If UtilString.Left(ReservierungsNummer.ToUpper, 1) = "R" And ReservierungsNummer.Length = 12 Then ReservierungsNummer = ReservierungsNummer.Substring(1, 8)
        If ReservierungsNummer.Length = 11 Then ReservierungsNummer = ReservierungsNummer.Substring(0, 11)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.LehrmittelGutschein
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ArtikelNummer = ""
        ' The row carries no article, so posting it does no stock work and reaches the
        ' teaching-material-voucher branch.
        PositionNeu.ArtikelIdent = Nothing
        PositionNeu.ISBN = ReservierungsNummer
        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub


    Private Function AnzahlungsPositionBereitsVorhanden(ReservierungsNummer As String) As Boolean

        Return UtilInt.NZ(SqlConnector.DCount("KassenNr", "KassenVorgänge", "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr & " AND ISBN Like '" & Replace(UtilString.Left(ReservierungsNummer, 8), "'", "''") & "%'"), 0) > 0

    End Function

    ''' <summary>
    ''' Bucht, falls vorhanden, die Nachträgliche Zahlung in die ursprüngliche Position, die bei der 1. Zahlung als Verrehnung gebucht wurde
    ''' In dieser Position sind 
    ''' Datum,
    ''' Betrag,
    ''' KassenNr, 
    ''' BelegNr 
    ''' von der Anzahlung eingetragen
    ''' Sonst eine neue Anzahlung ohne Reservierung hineinbuchen.
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <param name="ReservierungsNummer"></param>
    ''' <remarks></remarks>
    Public Sub NeuerVorgang_AnzahlungVerrechnen(ArtikelDaten As ArtikelSatz_DORDEREL, ReservierungsNummer As String)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        Dim ChiffreNo As String

        ' A twelve-character number starting with "R" or "r" keeps its last eleven characters.
        If UtilString.Left(ReservierungsNummer.ToUpper, 1) = "R" And ReservierungsNummer.Length = 12 Then ReservierungsNummer = ReservierungsNummer.Substring(1, 11)

        ' An existing position on this receipt whose ISBN starts with the same eight characters is
        ' updated in the database instead of adding a new row.
        If AnzahlungsPositionBereitsVorhanden(ReservierungsNummer) Then
            ChiffreNo = ReservierungsNummer.Substring(0, 8) & "%" 'Der Verweis steht in der Position der Anzahlung, die schon aufgeführtwar, da steht 
            'neben ArtikelNummer "R" auch die tatsächl Reservierungsnummer in der ISBN.Spalte

            ArtikelDaten.Vk1 = ArtikelDaten.Vk1 * -1
            ' Vk1 is negated before use, so a payment of 20 is stored as -20. The LIKE pattern is
            ' the first eight characters followed by "%".
            objVorgängeTableAdapter.AnzahlungUpdate(ArtikelDaten.Vk1, KassenNr, BelegNr, ChiffreNo)

            ' The update bypasses the wrappers, so the list is rebuilt. Its Clear raises Reset,
            ' and the reload saves nothing.
            Get_Vorgänge()

        Else
            PositionNeu = dtPositionen.NewRow
            PositionNeu.VorgangsArt = eVorgangsArt.Anzahlung
            ArtikelDaten.Vk1 = ArtikelDaten.Vk1 * -1
            DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


            PositionNeu.ArtikelIdent = Nothing
            PositionNeu.ISBN = ReservierungsNummer

            objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

        End If


    End Sub

    ''' <summary>
    ''' Deposit position from the other record type. ISBN takes the configured receipt text, or
    ''' empty text when none is set.
    ''' </summary>
    Public Sub NeuerVorgang_Anzahlung(ArtikelDaten As ArtikelSatz_Evrovan)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Anzahlung
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer
        PositionNeu.ISBN = UtilString.NZ(VorgabenVerwalten.globalVorgaben().AnzahlungBonText, "")

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub


    ''' <summary>
    ''' Deposit position for a reservation. Bezeichnung receives the reservation's article list for
    ''' the slip printed with the deposit.
    ''' </summary>
    Public Sub NeuerVorgang_Anzahlung(ArtikelDaten As ArtikelSatz_DORDEREL)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.Anzahlung
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer

        'Ermittlung der Artikel in der Reservierung, für den Anzeigebon, der der Anzahlung beiliegt.
        Dim objKundenReservierungen As New clsDaten_KundenReservierungen(ArtikelDaten.ArtikelNummer)
        PositionNeu.Bezeichnung = objKundenReservierungen.Get_ArtikelListe()


        PositionNeu.ISBN = UtilString.NZ(VorgabenVerwalten.globalVorgaben().AnzahlungBonText, "")

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter))

    End Sub

    ''' <summary>
    ''' Redeemed-voucher position. ISBN receives the record's BestellNr, and GutscheinVonKasse
    ''' records the issuing register.
    ''' </summary>
    Public Sub NeuerVorgang_Gutschrift(ArtikelDaten As ArtikelSatz_Evrovan, GutscheinVonKasse As Int32)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow


        PositionNeu.VorgangsArt = eVorgangsArt.GutscheiEinlösen

        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ISBN = ArtikelDaten.BestellNr
        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer
        PositionNeu.GutscheinVonKasse = GutscheinVonKasse

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub

    ''' <summary>
    ''' Setzt eine Rechnung aus SykProgramm oder Lieferschein, der in Rechndung umgewandelt wird
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <param name="Vorgangsart"></param>
    ''' <remarks></remarks>
    Private Sub Vorgang_RechnungSProgramm(ArtikelDaten As ArtikelSatz_DORDEREL, Vorgangsart As eVorgangsArt)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow

        ' Shared by NeuerVorgang_Lieferschein and NeuerVorgang_Rechnung. Bezeichnung first holds
        ' the document number from ArtikelNummer.
        PositionNeu.VorgangsArt = Vorgangsart
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)

        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer

        Dim Art As Boolean = True

        PositionNeu.Bezeichnung = ArtikelDaten.ArtikelNummer ' Die Bezeichnung wird später ermittelt

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))


    End Sub
    Public Sub NeuerVorgang_Lieferschein(ArtikelDaten As ArtikelSatz_DORDEREL)
        Vorgang_RechnungSProgramm(ArtikelDaten, eVorgangsArt.Lieferschein)
    End Sub

    Public Sub NeuerVorgang_Rechnung(ArtikelDaten As ArtikelSatz_DORDEREL)
        Vorgang_RechnungSProgramm(ArtikelDaten, eVorgangsArt.Rechnung)
    End Sub

    ''' <summary>
    ''' Same as the DORDEREL version, but MatchCode is wrapped as "Rechnung … bezahlt" or
    ''' "Lieferschein …" and cut to 70 characters.
    ''' </summary>
    Private Sub Vorgang_RechnungSProgramm(ArtikelDaten As ArtikelSatz_Evrovan, Vorgangsart As eVorgangsArt)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow

        PositionNeu.VorgangsArt = Vorgangsart
        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)

        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer

        If Vorgangsart = eVorgangsArt.Rechnung Then
            PositionNeu.MatchCode = UtilString.Left("Rechnung " & (PositionNeu.MatchCode) & " bezahlt", 70)

        Else
            PositionNeu.MatchCode = UtilString.Left("Lieferschein " & (PositionNeu.MatchCode), 70)
        End If

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))


    End Sub

    Public Sub NeuerVorgang_Lieferschein(ArtikelDaten As ArtikelSatz_Evrovan)
        Vorgang_RechnungSProgramm(ArtikelDaten, eVorgangsArt.Lieferschein)
    End Sub

    Public Sub NeuerVorgang_Rechnung(ArtikelDaten As ArtikelSatz_Evrovan)
        Vorgang_RechnungSProgramm(ArtikelDaten, eVorgangsArt.Rechnung)
    End Sub

    ''' <summary>
    ''' Sold voucher from the other record type, issued by this register.
    ''' </summary>
    Public Sub NeuerVorgang_Gutschein(ArtikelDaten As ArtikelSatz_Evrovan)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow

        PositionNeu.VorgangsArt = eVorgangsArt.Gutschein

        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)

        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer
        PositionNeu.GutscheinVonKasse = KassenNr

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub

    ''' <summary>
    ''' Sold voucher that also records the issuing branch, which PositionLöschen passes on when
    ''' deleting the voucher.
    ''' </summary>
    Public Sub NeuerVorgang_Gutschein(ArtikelDaten As ArtikelSatz_DORDEREL)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow

        PositionNeu.VorgangsArt = eVorgangsArt.Gutschein

        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)


        PositionNeu.ArtikelNummer = ArtikelDaten.ArtikelNummer
        PositionNeu.GutscheinVonKasse = KassenNr
        PositionNeu.GutscheinVonFilialNr = ArtikelDaten.GutscheinVonFilialNr


        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge))

    End Sub


    ''' <summary>
    ''' Plain article position with the current AdrNummer handed to the wrapper. PreisIstBrutto is
    ''' passed on to the price setup.
    ''' </summary>
    Public Sub NeuerVorgang(ArtikelDaten As ArtikelSatz_Evrovan, Optional PreisIstBrutto As Boolean = False)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        PositionNeu = dtPositionen.NewRow

        PositionNeu.VorgangsArt = eVorgangsArt.Artikel

        DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu, PreisIstBrutto)

        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge, AdrNummer))

    End Sub

    ''' <summary>
    ''' Builds one bundle row. The first entry is the head article with its own number, ISBN and
    ''' MatchCode, and the others are "Anteil Digital" rows. All share BundleKennung, which
    ''' PositionLöschen uses to remove them together.
    ''' </summary>
    Private Sub NeuerVorgang_BundleArtikel(BundleDaten As BelleTra.Artikel.Allgemein.ArtikelBundleDaten, BundleKennung As String, Menge As Double, ErsterImBundle As Boolean, ISBN As String)

        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        Dim objArtikel As ArtikelSatz_DORDEREL = Nothing
        Dim ArtikelNummer As String = ""
        PositionNeu = dtPositionen.NewRow

        ' objArtikel is typed ArtikelSatz_DORDEREL, so the DORDEREL overload runs. With Nothing it sets
        ' only the key fields and AdrNummer.
        DatenFürNeuenVOrgang(objArtikel, PositionNeu)

        PositionNeu.VorgangsArt = eVorgangsArt.Artikel
        'Bundleartikel soll nicht ArtikelSatz_DORDEREL sein, deswegen der Matchcodeersatz
        PositionNeu.MatchCode = BundleDaten.Bezeichnung

        If ErsterImBundle Then 'Hauptartikel anders behandeln
            PositionNeu.ArtikelIdent = BundleDaten.KopfArtikelident
            PositionNeu.ISBN = ISBN

            'Artikelnummer ist hier noch "Nothing" muß also erst ermittelt werden
            Dim objBundleKopfArtikel As New BelleTra.Artikel.Allgemein.ArtikelBase(BundleDaten.KopfArtikelident, BelleTra.Artikel.Allgemein.EingrenzungSuche.Keine)
            objBundleKopfArtikel.Nachlesen()
            ArtikelNummer = objBundleKopfArtikel.Artikelnummer
            PositionNeu.MatchCode = Left(objBundleKopfArtikel.Matchcode, 70)

        Else
            PositionNeu.ArtikelIdent = BundleDaten.InternalIdent
            PositionNeu.ISBN = BundleDaten.EAN
            PositionNeu.MatchCode = "Anteil Digital"
        End If

        PositionNeu.ArtikelNummer = ArtikelNummer
        PositionNeu.BundleArtikel = BundleKennung

        PositionNeu.MWSt = BundleDaten.MWST
        PositionNeu.MwstSatz = GlobalVar.GetMWSTFaktor(BundleDaten.MWST, False)

        PositionNeu.VK = BundleDaten.VK
        PositionNeu.Vk2 = PositionNeu.VK
        PositionNeu.Menge = Menge
        ' The total is recomputed from the bundle price. Menge 6 at VK 4.5 gives Gesamt 27.
        PositionNeu.Gesamt = PositionNeu.Menge * PositionNeu.VK


        objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, BundleDaten.Anzahl, objColVorgänge, AdrNummer))
    End Sub


    ''' <summary>
    ''' Adds one row for a plain article, or one row per bundle entry when the record has bundle
    ''' parts. Bundle rows are inserted in order at index 0, so the last entry ends on top.
    ''' </summary>
    Public Sub NeuerVorgang(ArtikelDaten As ArtikelSatz_DORDEREL)
        Dim PositionNeu As KassenVorgänge.KassenVorgängeRow
        Dim SteuerKey As String
        Dim Menge As Double
        Dim ErsterImBund As Boolean

        If ArtikelDaten.AnzahlBundleArtikel > 0 Then
            ' The bundle key is the article ID followed by the time, so ID 4711 at 14:05:09 gives
            ' "471114:05:09". Adding the same bundle twice within one second gives both the same
            ' key.
            SteuerKey = UtilInt.NZ(ArtikelDaten.ArtikelID, 0) & Format(Now, "HH:mm:ss")
            Menge = 0
            If ArtikelDaten.AnzahlBundleArtikel > 0 Then
                ErsterImBund = True
                For Each BundleDaten As BelleTra.Artikel.Allgemein.ArtikelBundleDaten In ArtikelDaten.BundleDaten
                    ' A missing quantity or count counts as 1, and a product of 0 becomes 1. Menge
                    ' 2 with Anzahl 3 gives 6.
                    Menge = UtilDouble.NZ(ArtikelDaten.Menge, 1) * UtilDouble.NZ(BundleDaten.Anzahl, 1)
                    If Menge = 0 Then Menge = 1

                    NeuerVorgang_BundleArtikel(BundleDaten, SteuerKey, Menge, ErsterImBund, ArtikelDaten.ISBN)
                    ErsterImBund = False
                Next
            End If
        Else
            PositionNeu = dtPositionen.NewRow
            PositionNeu.VorgangsArt = ArtikelDaten.VorgangsArt
            DatenFürNeuenVOrgang(ArtikelDaten, PositionNeu)

            objColVorgänge.Insert(0, New clsDaten_Vorgänge_Row(PositionNeu, objVorgängeTableAdapter, objColVorgänge, AdrNummer))
        End If

    End Sub

    ''' <summary>
    ''' Zwischengespeicherte Werte Überscgreiben, Vk bei Infoprogramm eingegeben
    ''' </summary>
    ''' <param name="ArtikelDaten"></param>
    ''' <remarks></remarks>

    Public Sub NeuerVorgang_ReservierungsArtikel(ArtikelDaten As ArtikelSatz_DORDEREL, ReservierungsArt As Reservierungen.eTypResVerarbeitung, ReservierungsNummer As String, AndererVk As Double, AndererVk2 As Double, AndererVk2Mwst As String, AndererVk_OhneRabatt As Double, AndererVk2_OhneRabatt As Double)


        ' Adds the article through NeuerVorgang and then rewrites the newly inserted rows, which
        ' start at index 0, with reservation data and, when given, prices from the caller.
        NeuerVorgang(ArtikelDaten)
        ' Visual Basic evaluates the upper bound once, so the assignment to Index at the end of a
        ' pass stops the loop.
        For Index As Int32 = 0 To Rows.Count - 1

            Rows(Index).ReservierungsNummer = ReservierungsNummer
            Rows(Index).ReservierungsArt = ReservierungsArt
            Rows(Index).VorgangsArtikel = True

            ' Only the top row raises BestandNachVK, by its own quantity.
            If Index = 0 Then
                Rows(Index).BestandNachVK = UtilInt.NZ(Rows(Index).BestandNachVK, 0) + Rows(Index).Menge
            End If

            ' Rows with a negative ArtikelIdent take the second price set and all others the
            ' first; a price of 0 keeps the value already on the row.
            If Rows(Index).ArtikelIdent < 0 And Not UtilDouble.NumLeer(AndererVk2) Then

                If Not UtilDouble.NumLeer(AndererVk2) Then
                    Rows(Index).VK = UtilDouble.NZ(AndererVk2)

                    If Not UtilDouble.NumLeer(AndererVk2_OhneRabatt) Then
                        Rows(Index).Vk2 = UtilDouble.NZ(AndererVk2_OhneRabatt)
                    Else
                        Rows(Index).Vk2 = UtilDouble.NZ(AndererVk2) 'Nur für nachfolgende Änderung Betrag, die per Tastatur eingegben wurde merken
                    End If
                End If


            Else
                'VK Aufgrund Verramschung by Inforpgm aus dem Zwischenspeicher zurückschreiben

                If Not UtilDouble.NumLeer(AndererVk) Then
                    Rows(Index).VK = UtilDouble.NZ(AndererVk)

                    If Not UtilDouble.NumLeer(AndererVk_OhneRabatt) Then
                        Rows(Index).Vk2 = UtilDouble.NZ(AndererVk_OhneRabatt)
                    Else
                        Rows(Index).Vk2 = UtilDouble.NZ(AndererVk) 'Nur für nachfolgende Änderung Betrag, die per Tastatur eingegben wurde merken
                    End If

                End If
            End If


            ' Gesamt is recomputed from the possibly replaced VK and saved right away.
            Rows(Index).Gesamt = UtilDouble.NZ(Rows(Index).Menge) * UtilDouble.NZ(Rows(Index).VK)

            Rows(Index).Speichern()

            ' The loop continues only while rows have a negative ident. With three rows where row
            ' 0 has ident 123, Index becomes 3, Next makes it 4 and the loop ends after one row.
            If Not Rows(Index).ArtikelIdent < 0 Then
                Index = Rows.Count 'Nur die ersterstellte Position überschreiben
            End If

        Next

    End Sub

    ''' <summary>
    ''' True when the adapter query finds a voucher on the current receipt, judged by its returned
    ''' value being non-empty.
    ''' </summary>
    Public Function IS_GustcheinInBelegVorhanden() As Boolean
        TableAdapterSetzen_Vorgänge()

        Dim GefundeneBelegNr As Int32
        GefundeneBelegNr = UtilInt.NZ(objVorgängeTableAdapter.IsGutscheinInBelegVorhanden(KassenNr, BelegNr), 0)
        Return Not UtilInt.NumLeer(GefundeneBelegNr)
    End Function

    ''' <summary>
    ''' Counts Anzahlung rows (kind 6) on the current receipt whose first eight ArtikelNummer
    ''' characters match characters two to nine of the given number. The number needs at least nine
    ''' characters, and empty input returns False.
    ''' </summary>
    Public Function IsNochNichtKassierteAnzahlungInBelegVorhanden(ReservierungsNummer As String) As Boolean
        If Not UtilString.IsStringLeer(ReservierungsNummer) Then
            Dim Anzahl As Int32
            Anzahl = UtilInt.NZ(SqlConnector.DCount("BelegNr", "KassenVorgänge", "KassenNr=" & UtilInt.NZ(KassenNr) & " AND BelegNr=" & UtilInt.NZ(BelegNr) & " AND VorgangsArt=6 And Left(ArtikelNummer,8) ='" & Replace(ReservierungsNummer.Substring(1, 8), "'", "''") & "'"))
            Return Not UtilInt.NumLeer(Anzahl)

        Else

            Return False
        End If


    End Function
    ''' <summary>
    ''' True when the adapter query finds the given reservation on the current receipt.
    ''' </summary>
    Public Function IS_ReservierungInBelegVorhanden(ReservierungsNummer As String) As Boolean
        TableAdapterSetzen_Vorgänge()

        Dim GefundeneBelegNr As Int32
        GefundeneBelegNr = UtilInt.NZ(objVorgängeTableAdapter.IsReservierungInBelegeVorhanden(KassenNr, BelegNr, ReservierungsNummer), 0)
        Return Not UtilInt.NumLeer(GefundeneBelegNr)
    End Function
    ''' <summary>
    ''' Number of copies on the current receipt as returned by the adapter, or 0 when the result is
    ''' null.
    ''' </summary>
    Public Function Get_BelegAnzExemplare() As Double
        TableAdapterSetzen_Vorgänge()

        Dim Anzahl As Double
        Anzahl = UtilDouble.NZ(objVorgängeTableAdapter.GET_Kasse_AnzExemplare(KassenNr, BelegNr), 0)

        Return Anzahl

    End Function
    ''' <summary>
    ''' Total of the current receipt as returned by the adapter, or 0 when the result is null.
    ''' </summary>
    Public Function Get_BelegSumme() As Double
        TableAdapterSetzen_Vorgänge()

        Dim Betrag As Double
        Betrag = UtilDouble.NZ(objVorgängeTableAdapter.GET_Kasse_BelegSumme(KassenNr, BelegNr), 0)

        Return Betrag

    End Function


    ''' <summary>
    ''' Lists payout and deposit rows for an exact ArtikelNummer across all registers. Style 4 of
    ''' SQL Server's CONVERT formats the date as dd.mm.yy.
    ''' </summary>
    Public Function Get_VorgängeFromAnzahlung(ByVal ReservierungsNummer As String) As DataTable

        Dim Sql As String = "Select CONVERT(VARCHAR(8), Datum, 4) As [Datum], Vk, KassenNr,BelegNr,LfdNummer " &
                            "FROM KassenVorgänge " &
                            "WHERE (VorgangsArt=" & eVorgangsArt.Auszahlung & " Or VorgangsArt=" & eVorgangsArt.Anzahlung & ") And ArtikelNummer='" & Replace(ReservierungsNummer.ToString, "'", "''") & "'"

        Get_VorgängeFromAnzahlung = SqlConnector.GetData(Sql)


    End Function
    ''' <summary>
    ''' Lists voucher-sale and voucher-redemption rows (kinds 9 and 4) for one voucher number across
    ''' all registers, with the same date format.
    ''' </summary>
    Public Function Get_VorgängeFromGutschein(ByVal GutscheinNr As Int32) As DataTable

        Get_VorgängeFromGutschein = SqlConnector.GetData("SELECT CONVERT(VARCHAR(8), Datum, 4) AS [Datum], Vk, KassenNr,BelegNr,LfdNummer " &
                                      "FROM KassenVorgänge WHERE (VorgangsArt=4 OR VorgangsArt=9) AND ArtikelNummer='" & GutscheinNr.ToString & "'")


    End Function

    ''' <summary>
    ''' Reloads dtPositionen and rebuilds Rows for the current keys. Each wrapper receives the list
    ''' so it can act on it.
    ''' </summary>
    Public Sub Get_Vorgänge()
        TableAdapterSetzen_Vorgänge()

        dtPositionen = Nothing
        dtPositionen = objVorgängeTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)
        dtPositionen.DefaultView.Sort = "LfdNummer desc"

        ' Clear raises Reset and the following Adds run before the handler is attached on the
        ' first load. On later loads the handler sees the Adds, but VorgangVorhanden finds every
        ' row already stored, so nothing is written twice.
        objColVorgänge.Clear()
        For Each Position As KassenVorgänge.KassenVorgängeRow In dtPositionen.Rows
            objColVorgänge.Add(New clsDaten_Vorgänge_Row(Position, objVorgängeTableAdapter, objColVorgänge))
        Next

        ' The flag keeps repeated reloads from attaching the handler more than once, which would
        ' otherwise save or delete each change several times.
        If Not VorgängeHandlerGesetzt Then
            AddHandler objColVorgänge.CollectionChanged, AddressOf ItemsCollectionChanged
            VorgängeHandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Leaves the table and list empty. Apart from the closing booking, the NeuerVorgang methods
    ''' need Get_Vorgänge first.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Sets the keys and customer number and loads the receipt, so the instance is ready for new
    ''' positions.
    ''' </summary>
    Public Sub New(KassenNr As Int32, BelegNr As Integer, AdrNummer As Int32)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
        Me.AdrNummer = AdrNummer
        Get_Vorgänge()

    End Sub
    ''' <summary>
    ''' Same as the three-argument constructor with AdrNummer 0.
    ''' </summary>
    Public Sub New(KassenNr As Int32, BelegNr As Integer)
        Me.New(KassenNr, BelegNr, 0)
    End Sub

    ''' <summary>
    ''' The interface event is private under another name, so outside code raises it only through
    ''' PropertyChanged below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the change notification for the given property name; no property in this class calls
    ''' it by itself.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
