' Manages cash-register vouchers in Kasse_Gutschriften. It loads open vouchers, or one voucher by
' number, into a typed DataTable that is mirrored as an ObservableCollection of row wrappers. It
' also creates vouchers with their sales receipt, books them out when a receipt is paid, cancels
' or restores them, pays out remainders and attaches customer addresses. The public properties act
' as the working record: Lesen fills them, and most methods read KassenNr, BelegNr, GutschriftNr,
' Betrag and GutscheinVonFilialNr from them, so callers set these first. Almost every path
' branches on the global Filialmodul_Gutschein_Offline flag: offline touches only local tables,
' while online also calls GutscheinOnline. Errors are mostly caught, shown in a message box and
' returned as False or 0.
Imports System.Collections.ObjectModel
Imports System.Runtime.CompilerServices
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Sycha = Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms

Public Class clsDaten_Gutscheine
    ''' <summary>
    ''' Tabelle: Kasse_Gutschriften
    ''' 
    ''' Gutscheine_TableAdapter :
    ''' * GutscheineTableAdapter, Die in dem Adapter genutzten Sql-Befehl:
    '''     'SELECT * FROM Kasse_Gutschreine'
    ''' 
    ''' Gutscheine_DataTable :
    ''' 
    ''' Gutscheine_Row :
    ''' * KassenNr As Integer 'primary key not null,
    ''' * GutschriftNr As Integer 'primary key not null,
    ''' * BelegNr As Integer 'not null,
    ''' * AdrNummer As Integer 'null,
    ''' * AdrGruppe  As Integer 'null,
    ''' * GutscheinVonFilialNr As long 'filialnummer, und nicht er eigenen Kasse
    ''' * Bemerkung As String 'null,
    ''' * Betrag As Double 'not null, kann in EUR ausgestellt werden, wird dann 
    '''                     'Gutscheine an anderer Kasse verwendet, kann er 
    '''                     'Wert > 0 haben.
    '''                     'im Online bereich wird zu jedem Gutschein einen 
    '''                     'Gutschienzeer ausgestellt, der in der Filiale 
    '''                     'verzehrt wird. Es gibt also nur Gutscheine die schon vorher
    '''                     'ausgestellt wurden und die verzehrt werden können.
    ''' * Erledigt As Boolean 'not null,
    ''' * letzterAbgleich As DateTime 'null,
    ''' * Eingelöst_AM As DateTime 'Eingelöst_AM null,
    ''' 
    ''' 
    ''' </summary>
#Region "Klasse Gutscheine"

#Region "Datentabelle"

    ''' <summary>
    ''' Holds the table from the most recent load. Get_Gutscheine_Offen, Get_GutscheinByNr and
    ''' GutscheineDtSetzen replace it, and NeuerGutschein adds its new row here before saving.
    ''' </summary>
    Private dtGutscheine As Kasse_Gutschriften.Kasse_GutschriftenDataTable
    ''' <summary>
    ''' Created lazily by TableAdapterSetzen_Gutscheine and handed to every row wrapper in
    ''' colSetzen, so all wrappers save through this same adapter instance.
    ''' </summary>
    Public objGutscheineTableAdapter As Sycha.Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter
    ''' <summary>
    ''' Every method that uses the adapter calls this first, so the adapter exists on first use and
    ''' is reused afterwards.
    ''' </summary>
    Private Sub TableAdapterSetzen_Gutscheine()
        If objGutscheineTableAdapter Is Nothing Then
            objGutscheineTableAdapter = New Sycha.Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter()
        End If
    End Sub
#End Region

#Region "Die Datenlistenansicht"
    Public Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler

    ' Stellt die Werte von der DataTable als eine Collection von Kundensamt der daraus resultierenden Datagridview
    ' ist somit MVVM sauber.

    Dim objColGutscheine As New ObservableCollection(Of clsDaten_Gutscheine_Row)

    ''' <summary>
    ''' Exposes the live collection instance itself, so a bound view sees each rebuild that
    ''' colSetzen performs.
    ''' </summary>
    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_Gutscheine_Row)
        Get
            Return objColGutscheine
        End Get
    End Property

    ''' <summary>
    ''' Ensures ItemsCollectionChanged is attached only once, however often colSetzen runs.
    ''' </summary>
    Private Property GutscheinHandlerGesetzt As Boolean

    ''' <summary>
    ''' Reacts only to events that carry exactly one item. A single added item is left alone. A
    ''' single removed item that casts to clsDaten_Belege_Row and still has a row that is not in the
    ''' Deleted state gets Löschen called on it. Reset events, such as the one Clear raises in
    ''' colSetzen, carry no item lists, so they fall through without action.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            ' one new item was added to the collection :
            Dim objNewItem As clsDaten_Gutscheine_Row = TryCast(e.NewItems(0), clsDaten_Gutscheine_Row)
            If objNewItem IsNot Nothing Then
                ' neue Items werden schon bei der Erstanschaffung erzeugt.
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            ' one item was removed from the collection :
            Dim objOldItem As clsDaten_Belege_Row = TryCast(e.OldItems(0), clsDaten_Belege_Row)
            If objOldItem IsNot Nothing AndAlso objOldItem.Row IsNot Nothing Then
                If objOldItem.Row.RowState = DataRowState.Deleted = False Then
                    objOldItem.Löschen()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Rows from dtGutscheine, wrapping each typed row together with the shared adapter.
    ''' dtGutscheine must already be loaded, or the loop fails. The handler is attached only after
    ''' the first fill, so the very first Adds never reach it. Later rebuilds raise one Reset event
    ''' and single-item adds, and the handler ignores both.
    ''' </summary>
    Private Sub colSetzen()
        objColGutscheine.Clear()
        ' Iterates whatever the last load returned; an empty result leaves Rows empty.
        For Each dr As Kasse_Gutschriften.Kasse_GutschriftenRow In dtGutscheine.Rows
            objColGutscheine.Add(New clsDaten_Gutscheine_Row(dr, objGutscheineTableAdapter))
        Next
        If GutscheinHandlerGesetzt = False Then
            AddHandler objColGutscheine.CollectionChanged, AddressOf ItemsCollectionChanged
            GutscheinHandlerGesetzt = True
        End If
    End Sub

#End Region

#End Region

#Region "Daten"
    Public Property KassenNr As Integer
    ''' <summary>
    ''' Used as the cashier of the receipt that GutscheinBelegErstellen creates; both constructors
    ''' reset it to 0.
    ''' </summary>
    Public Property Kassierer As Integer = 0
    Public Property GutschriftNr As Integer
    Public Property BelegNr As Integer
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Integer
    ''' <summary>
    ''' The branch office that issued the voucher. Lesen fills it from the Filiale column, and in
    ''' online mode it also narrows the Lesen and duplicate-check queries.
    ''' </summary>
    Public Property GutscheinVonFilialNr As Long = 0 'long statt integer, da Filialnummern größer als 32.000 sind.
    Public Property FilialKundenNr As Long = 0
    Public Property AdrSuchName As String = ""
    Public Property AdrStrasse As String = ""
    Public Property AdrPLZ As String = ""
    Public Property AdrOrt As String = ""
    ''' <summary>
    ''' Carried into new rows by NeuerGutschein and read back by Lesen; Betrag is the current value
    ''' that gets reduced or reset.
    ''' </summary>
    Public Property AusstellungsBetrag As Double = 0 'Urspünglicher Betrag
    Public Property Storniert As Boolean = False
    Public Property ProgID As String = ""
    Public Property Bemerkung As String
    Public Property AnlageZeit As DateTime
    Public Property Betrag As Double
    Public Property Erledigt As Boolean
    Public Property LetzterAbgleich As DateTime
    Public Property Eingelöst_Am As DateTime
    ''' <summary>
    ''' Initialised from the global defaults. NeuerGutschein, however, writes the global value into
    ''' new rows directly, not this property.
    ''' </summary>
    Public Property Mwst As Short = VorgabenVerwalten.globalVorgaben.MwstGutschein

#End Region

#Region "Gutschein-Suche/Einlesen"
    ''' <summary>
    ''' Loads open vouchers and refreshes Rows. In online mode GutscheinOnline.loadGutschriften runs
    ''' first, and the local query is then filtered by the current ProgId; offline the query gets an
    ''' empty filter.
    ''' </summary>
    Public Sub Get_Gutscheine_Offen()
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        ' The same offline/online split as in GutscheineDtSetzen, except that here the online load
        ' passes 0 as its second argument instead of 100 and the collection is rebuilt afterwards.
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine("")
        Else
            Belletra.Basis.GutscheinOnline.loadGutschriften(, 0, "", "", Date.MinValue, Date.MinValue, 0)
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine(GetProgId)
        End If
        colSetzen()
    End Sub
    ''' <summary>
    ''' Loads a single voucher by the GutschriftNr property, which must be set beforehand, and
    ''' rebuilds Rows from the result.
    ''' </summary>
    Public Sub Get_GutscheinByNr()
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
            dtGutscheine = objGutscheineTableAdapter.GetGutscheinByNr(GutschriftNr, "", 0)
        Else
            ' Online, the voucher is first fetched through GutscheinOnline for this branch's
            ' registration number; the local query then filters by ProgId and the same number.
            Belletra.Basis.GutscheinOnline.loadGutschriftNr(GutschriftNr, Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.LiBraS_FilialModulNr, True)
            dtGutscheine = objGutscheineTableAdapter.GetGutscheinByNr(GutschriftNr, GetProgId(), Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.LiBraS_FilialModulNr)
        End If
        colSetzen()
    End Sub
    ''' <summary>
    ''' Returns open vouchers (Erledigt=0) with customer names via a left join, so vouchers without
    ''' an address still appear with null names. An empty search term returns all open vouchers.
    ''' </summary>
    Public Function GetGutschein_DT(Optional ByVal Suchbegriff As String = "") As DataTable
        Dim strsql As String
        strsql = "SELECT GutschriftNr, Betrag, Kasse_Gutschriften.Bemerkung, Adressen.Name1, Adressen.Name2,"
        strsql &= " Kasse_Gutschriften.Mwst, KassenNr FROM Kasse_Gutschriften LEft Join Adressen"
        strsql &= " ON (Kasse_Gutschriften.AdrNummer=Adressen.Nummer And Kasse_Gutschriften.AdrGruppe=Adressen.Gruppe)"
        strsql &= " WHERE Erledigt=0"
        If UtilString.IsStringLeer(Suchbegriff) Then
            GetGutschein_DT = SqlConnector.GetData(strsql)
        Else
            Dim s As String
            ' Doubles single quotes so the term can sit inside the quoted LIKE patterns.
            s = Suchbegriff.Replace("'", "''")
            strsql &= " And ("
            strsql &= " Adressen.Name1 Like '%" & s & "%'"
            strsql &= " OR Adressen.Name2 Like '%" & s & "%'"
            Dim lngNr As Long
            ' A numeric term also matches the voucher number exactly. For example, "123" yields
            ' Name1 or Name2 LIKE '%123%', OR GutschriftNr = 123, OR Bemerkung LIKE '%123%'. A
            ' text term such as "Meier" yields only the three LIKE conditions.
            If Long.TryParse(Suchbegriff.Trim, lngNr) Then
                strsql &= " OR Kasse_Gutschriften.GutschriftNr = " & lngNr
            End If
            strsql &= " OR Kasse_Gutschriften.Bemerkung Like '%" & s & "%'"
            strsql &= ")"
            GetGutschein_DT = SqlConnector.GetData(strsql)
        End If
    End Function

#End Region

#Region "Eine neue Gutschein Nummer vergeben"
    ''' <summary>
    ''' Draws the next voucher number from the Nummernkreise number ranges for the current KassenNr.
    ''' The number is final rather than a proposal, and no message is shown. The generator returns
    ''' the number as a string in NeueBelegNummer, which is converted with CInt.
    ''' </summary>
    Private Function NeueGutschriftNummer() As Integer
        Dim ReturnNummer As Integer = 0
        Dim objNN As New Quatero.Basis.Nummernkreise
        objNN.MeldungAusgeben = False
        objNN.NurVorschlag = False
        objNN.NeueBelegNummer = ""
        objNN.ManuelleNummer = False
        objNN.KassenNummer = KassenNr
        objNN.BelegArt = Quatero.Basis.Nummernkreise.Beleg.Gutschrift
        objNN.NeueNummer()
        ReturnNummer = CInt(objNN.NeueBelegNummer)
        Return ReturnNummer
    End Function
#End Region

#Region "DataTable erzeugen"
    ''' <summary>
    ''' Loads the open vouchers into dtGutscheine without rebuilding Rows. NeuerGutschein calls it
    ''' to get a table to create its new row from.
    ''' </summary>
    Public Sub GutscheineDtSetzen()
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine("")
        Else
            Belletra.Basis.GutscheinOnline.loadGutschriften(, 100, "", "", Date.MinValue, Date.MinValue, 0)
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine(GetProgId)
        End If
    End Sub
#End Region

#Region "Löschen der Daten"
    ''' <summary>
    ''' Cancels one voucher with the note "Storno". Online, the server update must succeed first;
    ''' only then is the local row cancelled, otherwise the method returns False and nothing changes
    ''' locally. Offline only the local cancellation runs. GutschriftNr arrives as a string and is
    ''' converted with CLng for the server call.
    ''' </summary>
    Public Function GutscheinLöschen(ByVal GutschriftNr As String, ByVal FilialNr As Long) As Boolean
        Try
            TableAdapterSetzen_Gutscheine()
            If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
                If Belletra.Basis.GutscheinOnline.Update(FilialNr, CLng(GutschriftNr), 0, True, True, "Storno", False) = True Then
                    objGutscheineTableAdapter.GutschriftStornoSingle(GutschriftNr, KassenNr, "Storno")
                Else
                    Return False
                End If
            Else
                objGutscheineTableAdapter.GutschriftStornoSingle(GutschriftNr, KassenNr, "Storno")
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Undoes the vouchers on the receipt given by the KassenNr and BelegNr properties. Sale lines
    ''' (VK &gt; 0) are cancelled. Redemption lines (VK ≤ 0) are restored as open with the redeemed
    ''' value. Lines marked 'Fremd Gutschein' in ISBN are excluded. When BelegWirdGewandelt is True,
    ''' no line is touched and the method simply returns True.
    ''' </summary>
    Public Function GutscheinStornoNachBelegNr(Optional ByVal BelegWirdGewandelt As Boolean = False) As Boolean
        Dim drBeleg As DataRow
        Dim dt As DataTable
        Try
            TableAdapterSetzen_Gutscheine()
            ' Fetches both voucher sale lines and voucher redemption lines of this receipt;
            ' ArtikelNummer holds the voucher number.
            dt = SqlConnector.GetData("SELECT  ArtikelNummer, VorgangsArt, VK, GutscheinVonFilialNr" &
                                      " From KassenVorgänge WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr &
                                      " AND (VorgangsArt='" & clsDaten_Vorgänge.eVorgangsArt.Gutschein &
                                      "' Or VorgangsArt='" & clsDaten_Vorgänge.eVorgangsArt.GutscheiEinlösen &
                                      "') AND isnull(ISBN,'')<>'Fremd Gutschein'")

            For Each drBeleg In dt.Rows
                If UtilDouble.NZ(drBeleg.Item("VK"), 0) > 0 Then
                    If BelegWirdGewandelt = False Then
                        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
                            objGutscheineTableAdapter.GutschriftStornoSingle(drBeleg.Item("ArtikelNummer"), KassenNr, "Sofortstorno")
                        Else
                            ' Online, the local cancellation only runs after the server accepts
                            ' it. A refusal stops the whole loop with False, so lines already
                            ' processed stay cancelled.
                            If Belletra.Basis.GutscheinOnline.Update(UtilInt.NZ(drBeleg.Item("GutscheinVonFilialNr")), drBeleg.Item("ArtikelNummer"), 0, True, True, "Sofortstorno", False) = True Then
                                objGutscheineTableAdapter.GutschriftStornoSingle(drBeleg.Item("ArtikelNummer"), KassenNr, "Sofortstorno")
                            Else
                                MsgBox("Gutschein konnte nicht aus dem Online-System entfernt werden")
                                Return False
                            End If
                        End If
                        EvrovanWpfMsgBox.Show("Kasse", "GSStorno", "Der Gutschein: " & drBeleg.Item("ArtikelNummer") & " wurde gelöscht", "Gutschein gelöscht", "OK")
                    End If
                Else
                    If BelegWirdGewandelt = False Then
                        ' Restores a redeemed voucher. Its value is the negated line price and
                        ' Erledigt is set to 0. Example: a redemption line with VK -14 writes
                        ' Betrag 14 back as an open voucher.
                        GutscheinAusbuchen(KassenNr, drBeleg.Item("ArtikelNummer"), UtilDouble.NZ(drBeleg.Item("VK"), 0) * (-1), 0, UtilInt.NZ(drBeleg.Item("GutscheinVonFilialNr"), 0))
                        EvrovanWpfMsgBox.Show("Kasse", "GSStorno", "Der Gutschein: " & drBeleg.Item("ArtikelNummer") & " wurde wieder mit dem Betrag: " & UtilString.NZ(UtilDouble.NZ(drBeleg.Item("VK"), 0) * (-1), "") & "€ hergestellt", "Gutschein reaktiviert", "OK")
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Leifert True wenn angegebende Artikel ein GutscheinVerkaufsArtikel ist.
    ''' </summary>
    Public Shared Function IS_FremdGutschutscheinArtikel(ByVal ArtikelIdent As Integer)
        ' A new table adapter is created on each call; the scalar result is turned into a Boolean
        ' by UtilBool.NZ.
        Dim tbl As New Sycha.Kasse_ArtikelFuerAbschlussTableAdapters.Kasse_ArtikelFuerAbschlussTableAdapter
        Return UtilBool.NZ(tbl.Is_FremdGutscheinVerkauf(ArtikelIdent))
    End Function

    ''' <summary>
    ''' Removes the vouchers that belong to the receipt given by the BelegNr and KassenNr
    ''' properties, using a query of the adapter.
    ''' </summary>
    Public Function GutscheinLöschenNachBelegNr() As Boolean
        Try
            TableAdapterSetzen_Gutscheine()
            objGutscheineTableAdapter.GutschriftenLöschenBelegNr(BelegNr, KassenNr)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Writes Betrag, Erledigt and the redemption time to every Kasse_Gutschriften row matching
    ''' GutschriftNr (the KassenNr argument is not part of that filter). Each change is logged as
    ''' very critical. Online, Erledigt 0 sends the completed flag False to the server; any other
    ''' value, including the -1 used for paid-out or replaced vouchers, sends True.
    ''' </summary>
    Private Sub GutscheinAusbuchen(
            ByVal KassenNr As Integer,
            ByVal GutschriftNr As Integer,
            Optional ByVal Betrag As Double = 0,
            Optional ByVal Erledigt As Integer = 1,
            Optional ByVal Filiale As Long = 0)
        Dim objUpdate As New SqlShortUpdate("Kasse_Gutschriften",
                                            "GutschriftNr = " & GutschriftNr)
        objUpdate.AddFeldWithValue("Betrag", Betrag)
        objUpdate.AddFeldWithValue("Erledigt", Erledigt)
        objUpdate.AddFeldWithValue("Eingelöst_AM", Now)
        objUpdate.Execute()
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein " & GutschriftNr & " geändert. Betrag=" & Betrag.ToString & ", Erledigt=" & Erledigt.ToString, ProgLog.Wichtigkeit.sehr_kritisch)
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
            If Erledigt = 0 Then
                Belletra.Basis.GutscheinOnline.Update(Filiale, GutschriftNr, Betrag, False, False, "", False)
            Else
                Belletra.Basis.GutscheinOnline.Update(Filiale, GutschriftNr, Betrag, True, False, "", False)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Pays out the voucher given by GutschriftNr in cash. The voucher is read by number alone. A
    ''' new receipt is built with a negative voucher line and a matching negative payment, and its
    ''' GoBD data is written. The voucher is then cancelled, the receipt printed, the cashier
    ''' prompted, the drawer opened and the action logged. If Lesen finds nothing, nothing happens.
    ''' </summary>
    Public Sub GutscheinEinlösenUndAuszahlen(ByVal BelegFürKasse As Integer, ByVal KassiererDesBelegs As Integer, Optional ByVal Bemerkung As String = "")
        Try
            If Lesen(False, True) = True Then
                Dim bel As New clsDaten_Belege
                bel.KassenNr = BelegFürKasse
                bel.Kassierer = KassiererDesBelegs
                ' A result of 0 from bel.Neu means no receipt was created, so the payout stops
                ' before any booking.
                Dim x = bel.Neu(Date.MinValue, clsDaten_Vorgänge.eVorgangsArt.Artikel, 0)
                If x = 0 Then Return
                Dim v As New clsDaten_Vorgänge(BelegFürKasse, bel.BelegNr)
                Dim a As New ArtikelSatz_Evrovan
                If UtilString.IsStringLeer(Bemerkung) = False Then
                    a.Text1 = Bemerkung & ":  "
                Else
                    a.Text1 = "Gutschein auszahlen: "
                End If
                a.Text1 &= GutschriftNr.ToString()
                a.Menge = 1
                a.ArtikelNummer = GutschriftNr.ToString
                If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
                    a.GutscheinVonFilialNr = 0
                Else
                    a.GutscheinVonFilialNr = GutscheinVonFilialNr
                End If
                a.MwstKz = Mwst
                ' The negated current value makes this a payout line. Example: Betrag 20 becomes a
                ' list price of -20, and the payment below uses -20 as well.
                a.ListenVk = UtilDouble.NZ(Betrag, 0) * (-1)
                v.NeuerVorgang_Gutschrift(a, bel.KassenNr)
                Dim z As New clsDaten_Zahlungen(BelegFürKasse, bel.BelegNr)
                ' NeueZahlung is expected to create the payment row that Rows.Item(0) then fills;
                ' the cash handed over equals the payment, so no change is given.
                z.NeueZahlung(Date.MinValue, False)
                z.Rows.Item(0).ZahlungsBetrag = Betrag * (-1)
                z.Rows.Item(0).ÜbergabeBetrag = Betrag * (-1)
                z.Rows.Item(0).RückgabeBetrag = 0
                z.Rows.Item(0).Speichern(bel, False)
                bel.GOBD_Daten_Schreiben(0, False)
                GutscheinLöschen(GutschriftNr, GutscheinVonFilialNr)
                Dim objBon As New Bon(BelegFürKasse, bel.BelegNr)
                objBon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
                EvrovanWpfMsgBox.Show("Kasse", "GSLöschen", "Bitte zahlen Sie den Betrag von: " & UtilDouble.SetNachkomma(Betrag, 2).ToString & " an den Kunden aus", "Gutschein auszahlen", "Betrag jetzt auszahlen", "")
                KassenSchubladeÖffnen()
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein gelöscht: " & GutschriftNr, ProgLog.Wichtigkeit.kritisch)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sells a new voucher for the current Betrag. NeuerGutschein runs first, so GutschriftNr holds
    ''' the new number before the receipt line, the payment with the chosen payment type, the GoBD
    ''' data and the printout are produced. Bemerkung is stored on the voucher and also prefixes the
    ''' line text.
    ''' </summary>
    Public Sub GutscheinBelegErstellen(Optional ByVal Bemerkung As String = "",
                                       Optional ByVal Zahlart As eZahlungsArten = eZahlungsArten.Bar)
        Try
            Me.Bemerkung = Bemerkung
            NeuerGutschein()

            Dim bel As New clsDaten_Belege
            bel.KassenNr = KassenNr
            bel.Kassierer = Kassierer
            bel.Neu(Date.MinValue, clsDaten_Vorgänge.eVorgangsArt.Artikel, 0)

            Dim v As New clsDaten_Vorgänge(KassenNr, bel.BelegNr)
            Dim a As New ArtikelSatz_Evrovan
            If UtilString.IsStringLeer(Bemerkung) = False Then
                a.Text1 = Bemerkung & ":  "
            Else
                a.Text1 = "Gutschein: "
            End If
            a.Text1 &= GutschriftNr.ToString()
            a.Menge = 1
            a.ArtikelNummer = GutschriftNr.ToString
            ' Online, the voucher line records this branch's own number as issuer so later
            ' redemptions can be matched to it; offline it is 0.
            If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
                a.GutscheinVonFilialNr = Belletra.Basis.Variables.GlobalVar.Filialmodul_EigeneFilialNummer
            Else
                a.GutscheinVonFilialNr = 0
            End If

            a.MwstKz = Mwst
            a.ListenVk = UtilDouble.NZ(Betrag, 0)
            v.NeuerVorgang_Gutschein(a)
            Dim z As New clsDaten_Zahlungen(KassenNr, bel.BelegNr)
            z.NeueZahlung(Date.MinValue, False)
            z.Rows.Item(0).ZahlungsBetrag = Betrag
            z.Rows.Item(0).ÜbergabeBetrag = Betrag
            z.Rows.Item(0).RückgabeBetrag = 0
            z.Rows.Item(0).ZahlungsArt = Zahlart
            z.Rows.Item(0).Speichern(bel, False)
            bel.GOBD_Daten_Schreiben(0, False)
            EvrovanMsgBox.Show("Es wurde ein neuer Gutschein erstellt. " & vbCrLf &
                            "Gutscheinnummer: " & GutschriftNr.ToString)
            Dim objBon As New Bon(KassenNr, bel.BelegNr)
            objBon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Issues the replacement voucher for a remainder as a cash voucher; the caller must first set
    ''' the properties it relies on, such as Betrag.
    ''' </summary>
    Private Sub NeuenGSAusRestErstellen()
        GutscheinBelegErstellen("", eZahlungsArten.Bar)
    End Sub

    ''' <summary>
    ''' Books out every voucher line in dt and then deals with any remainder. A negative GSBetrag
    ''' means the vouchers exceed what is due, and its negation is the leftover value. The leftover
    ''' is paid out, moved to a new voucher, or written back onto the voucher AufGsNummer, depending
    ''' on the answer and the defaults. AufGsNummer is reset to 0 on payout, on replacement and when
    ''' nothing is left, so the caller learns whether that voucher stays alive.
    ''' </summary>
    Private Sub AlleGSAusbuchenUndRestBetragSchreiben(ByRef AufGsNummer As Integer, ByVal GSBetrag As Double, ByVal dt As DataTable,
                                                      ByVal AktKassenNr As Integer, ByVal AktBelegNr As Integer)
        Dim drBeleg As DataRow
        Dim KassenNrVonGutschriftNr As Integer
        Dim FilialNrVonGutschriftNr As Long = 0
        For Each drBeleg In dt.Rows
            ' Remembers register and branch of the chosen voucher so the remainder can be written
            ' back to it later. Every line, chosen or not, is then booked out with value 0.
            If drBeleg.Item("ArtikelNummer") = AufGsNummer Then
                KassenNrVonGutschriftNr = drBeleg.Item("GutscheinVonKasse")
                FilialNrVonGutschriftNr = drBeleg.Item("GutscheinVonFilialNr")
            End If
            GutscheinAusbuchen(0, drBeleg.Item("ArtikelNummer"), 0, 1, drBeleg.Item("GutscheinVonFilialNr"))
        Next
        If GSBetrag < 0 Then
            Dim x As Double = GSBetrag * (-1)
            ' Starts as No, so the payout question is only asked when the leftover is within
            ' GutscheinAuszahlungsGrenze. Example: with a limit of 10 and a leftover of 11 there
            ' is no question, and the voucher is carried forward.
            Dim i As Integer = MsgBoxResult.No

            If VorgabenVerwalten.globalVorgaben.GutscheinAuszahlungsGrenze >= x Then  'auf Variable
                i = EvrovanMsgBox.Show("Der Gutscheinwert beträgt noch: " & FormatCurrency(x) & ".", MsgBoxStyle.YesNo, "Betrag auszahlen",
                                "Gutschein weiterführen", "Gutscheinwert unter Grenze")
            End If


            If i = vbYes Then
                ' On payout the voucher is closed with Erledigt -1 and value 0 before the cashier
                ' is told the amount.
                GutscheinAusbuchen(0, AufGsNummer, 0, -1, FilialNrVonGutschriftNr)
                EvrovanMsgBox.Show("Bitte zahlen Sie dem Kunden jetzt: " & FormatCurrency(x) & " aus",
                                CType(30, EvrovanMsgBoxStyle), "Betrag auszahlen", "",
                                "Kasssieren", "GutAus", "Betrag auszahlen")
                If VorgabenVerwalten.globalVorgaben.BeiZahlungAuf = True Then KassenSchubladeÖffnen()
                AufGsNummer = 0
            Else
                If VorgabenVerwalten.globalVorgaben.NeuerGSBeiRest = True Then
                    'Neue Version: Beim Bezahlen mit einem Gutschein, der nicht 
                    'vollständig entwertet wurde, wird automatisch ein neuer
                    'Gutschein mit dem Restbetrag erzeugt.
                    KassenNr = AktKassenNr
                    GutschriftNr = AufGsNummer
                    GutscheinVonFilialNr = FilialNrVonGutschriftNr
                    ' Lesen refills the properties from the old voucher (such as address and Mwst)
                    ' so the new voucher inherits them. Betrag is overwritten with the leftover
                    ' only afterwards; reversing the order would lose the leftover.
                    Lesen()
                    Betrag = x
                    NeuenGSAusRestErstellen()
                    GutscheinAusbuchen(0, AufGsNummer, 0, -1, FilialNrVonGutschriftNr)
                    AufGsNummer = 0
                Else
                    'Alte Version: Es wird nur der restbetrag kleiner Gutschein geschrieben,
                    'auf dem Banknachweis ist noch der gleiche wie vorher.
                    GutscheinAusbuchen(KassenNrVonGutschriftNr, AufGsNummer, x, 0, FilialNrVonGutschriftNr)
                    Dim b As New clsDaten_Belege(AktKassenNr, AktBelegNr)
                    Dim z As New clsDaten_Zahlungen(AktKassenNr, AktBelegNr)
                    z.ZahlungAufNullSetzen(b)
                End If
            End If
        Else
            AufGsNummer = 0
        End If

    End Sub
    ''' <summary>
    ''' Books out the vouchers used to pay receipt AktKassenNr/AktBelegNr and returns the voucher
    ''' number that remains in use, or 0. ZahlungsBetrag is the amount being paid; an empty value is
    ''' replaced by the receipt total. Voucher lines marked 'Fremd Gutschein' are ignored. Without
    ''' voucher lines, nothing happens and 0 is returned.
    ''' </summary>
    Public Function GutscheinBuchen(ByVal AktKassenNr As Integer,
                                    ByVal AktBelegNr As Integer,
                                    ByVal ZahlungsBetrag As Double,
                                    Optional ByVal GSNummer As Integer = 0) As Integer
        'Ausbuchen des Gutscheins
        'Wenn bis zum Betrag NULL benötigt, wird der ganze Gutschein abgebucht
        'Wenn ein mehrwertiger Gutschein vorhanden ist, der nicht voll benötigt wird, muss ein neuer 
        'erzeugt werden. Der Wert des unverzehrten Gutscheins muss wieder den alten Wert bekommen.
        'z.B.: Gutschein über 25EUR, Anteilige Zahlung beträgt 14EUR. 
        'Neueinstellung nach dem Zerreisen:
        '   * Gutschein Startet mit 14EUR 0 EUR 
        '   * Neuer Gutschein bekommt 11EUR. Optional wird der Betrag gezahlt.
        '   * Der Banknachweis zeigt 14EUR Ausgezahlt  und 11EUR Ausgegeben an.
        Try
            GutscheinBuchen = 0
            Dim bln As Boolean
            Dim dt As DataTable
            If UtilDouble.NumLeer(ZahlungsBetrag) Then
                Dim v As New clsDaten_Vorgänge(AktKassenNr, AktBelegNr)
                ZahlungsBetrag = v.Get_BelegSumme()
            End If
            bln = False

            ' The rows are sorted by VK descending, so row 0 is the line with the highest VK. That
            ' row is picked when no voucher number is given.
            dt = SqlConnector.GetData("SELECT * FROM KassenVorgänge WHERE KassenNr=" & AktKassenNr & " AND BelegNr=" & AktBelegNr &
                                      " AND VorgangsArt=" & clsDaten_Vorgänge.eVorgangsArt.Gutschein &
                                      " AND isnull(ISBN,'')<>'Fremd Gutschein' ORDER BY VK DESC")

            If dt.Rows.Count > 0 Then
                'Prüfen ob innerhalb eines Beleg mehr als ein Gutschein vorhanden ist
                If UtilInt.NumLeer(GSNummer) = False Then
                    'Hier ist der ausgewählt worden; Es sort bei Vorbereitung, daß nur die Gutscheine in der Auflistung kommen, die für den 
                    'verbleibenden Betrag relevant sind.
                    AlleGSAusbuchenUndRestBetragSchreiben(GSNummer, ZahlungsBetrag, dt, AktKassenNr, AktBelegNr)
                    GutscheinBuchen = GSNummer
                Else
#Region "Auswahl treffen"
                    'Es sind mehr als 1 Gutscheine gelegt worden.
                    'Es wird der Gutschein mit dem kleinsten Betrag genutzt
                    'Dessen Nummer steht in: 
                    GSNummer = UtilInt.NZ(dt.Rows.Item(0).Item("ArtikelNummer"), 0)
                    AlleGSAusbuchenUndRestBetragSchreiben(GSNummer, ZahlungsBetrag, dt, AktKassenNr, AktBelegNr)
                    GutscheinBuchen = GSNummer
#End Region
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            GutscheinBuchen = 0
        End Try

    End Function
#End Region

#Region "Zuordnung der Adressdaten"
    ''' <summary>
    ''' Copies search name, street, postcode and town of the given address into the voucher row
    ''' matched by the KassenNr property and the passed number. Single quotes are doubled for the
    ''' SQL literals. Used in offline mode only.
    ''' </summary>
    Private Sub KundeZuordnen(ByVal GutschriftNr, ByVal AdrGruppe, ByVal AdrNummer)
        Dim a As New BelleTra.Adressen.Allgemein.Adresse(AdrNummer, AdrGruppe)
        a.Nachlesen()
        SqlConnector.RunSql("Update Kasse_Gutschriften SET " &
                            "AdrSuchName='" & UtilString.NZ(a.SuchName, "").Replace("'", "''") &
                            "', AdrStrasse='" & UtilString.NZ(a.Strasse, "").Replace("'", "''") &
                            "', AdrPlz='" & UtilString.NZ(a.PLZ, "").Replace("'", "''") &
                            "', AdrOrt='" & UtilString.NZ(a.Ort, "").Replace("'", "''") &
                            "' WHERE KassenNr=" & KassenNr &
                            " AND GutschriftNr=" & GutschriftNr)
    End Sub
    ''' <summary>
    ''' Links a customer address to the current voucher. With PrüfenObSchonAdresseVorhanden, nothing
    ''' is written when GutschriftNr is empty or the voucher already has an AdrNummer. An empty
    ''' group or number also skips the update. True is returned whether or not anything was written,
    ''' and False only on an exception.
    ''' </summary>
    Public Function AdresseZuordnen(ByVal AdrGruppe As Short, ByVal AdrNummer As Integer, Optional PrüfenObSchonAdresseVorhanden As Boolean = False) As Boolean
        Try
            Dim MussZugeordnetWerden As Boolean = True
            If PrüfenObSchonAdresseVorhanden = True Then
                If UtilInt.NumLeer(GutschriftNr) = False Then
                    ' This existence check looks up the voucher by number alone, while the update
                    ' below also filters by KassenNr.
                    If UtilInt.NumLeer(SqlConnector.DLookUp("AdrNummer", "Kasse_Gutschriften", "GutschriftNr=" & GutschriftNr)) = False Then
                        MussZugeordnetWerden = False
                    End If
                Else
                    MussZugeordnetWerden = False
                End If
            End If
            If UtilInt.NumLeer(AdrGruppe) = False AndAlso UtilInt.NumLeer(AdrNummer) = False AndAlso MussZugeordnetWerden = True Then
                SqlConnector.RunSql("Update Kasse_Gutschriften SET AdrGruppe=" & AdrGruppe & ", " &
                                    "AdrNummer=" & AdrNummer &
                                    " WHERE KassenNr=" & KassenNr &
                                    " AND GutschriftNr=" & GutschriftNr)
                Dim blnLokalAnlage As Boolean = True
                ' Offline, the address fields are copied locally; online, GutscheinOnline receives
                ' the assignment.
                If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
                    KundeZuordnen(GutschriftNr, AdrGruppe, AdrNummer)
                Else
                    Belletra.Basis.GutscheinOnline.KundeZuordnen(GutschriftNr, AdrGruppe, AdrNummer)
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

#End Region

#Region "Lesen und Neu"
    ''' <summary>
    ''' Fills the properties from the voucher given by GutschriftNr and returns True if a row was
    ''' found. With PrüfenObInBelegVorhanden, a voucher already booked on the current receipt is not
    ''' loaded and False is returned. LesenNurÜberGutschriftNummer drops the KassenNr filter so
    ''' vouchers from other registers can be found. Online, the queries also filter by Filiale and
    ''' the current ProgId.
    ''' </summary>
    Public Function Lesen(Optional ByVal PrüfenObInBelegVorhanden As Boolean = False, Optional ByVal LesenNurÜberGutschriftNummer As Boolean = False) As Boolean
        Try

            Dim MussLokalGeladenWerden As Boolean = True
            If PrüfenObInBelegVorhanden = True Then
                If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
                    ' Counts lines of the current receipt whose article number is this voucher;
                    ' any hit means the voucher is already on the receipt. Online, the issuing
                    ' branch must match as well.
                    MussLokalGeladenWerden = SqlConnector.DCount("BelegNr", "KassenVorgänge", "KassenNr=" & KassenNr &
                                                                 " AND BelegNr=" & BelegNr &
                                                                 " AND Artikelnummer='" & GutschriftNr & "'") = 0
                Else
                    MussLokalGeladenWerden = SqlConnector.DCount("BelegNr", "KassenVorgänge", "KassenNr=" & KassenNr &
                                                                 " AND BelegNr=" & BelegNr &
                                                                 " AND Artikelnummer='" & GutschriftNr & "'" &
                                                                 " AND GutscheinVonFilialNr=" & GutscheinVonFilialNr) = 0
                End If
            End If
            If MussLokalGeladenWerden = True Then
                Dim dt As DataTable
                If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = True Then
                    If LesenNurÜberGutschriftNummer Then
                        dt = SqlConnector.GetData("Select * FROM " &
                                                  "Kasse_Gutschriften WHERE " &
                                                  "GutschriftNr=" & GutschriftNr)
                    Else
                        dt = SqlConnector.GetData("Select * FROM " &
                                                  "Kasse_Gutschriften WHERE " &
                                                  "KassenNr=" & KassenNr &
                                                  " AND GutschriftNr=" & GutschriftNr)
                    End If

                Else
                    If LesenNurÜberGutschriftNummer Then
                        dt = SqlConnector.GetData("Select * FROM " &
                                                  "Kasse_Gutschriften WHERE " &
                                                  "GutschriftNr=" & GutschriftNr &
                                                  " AND Filiale=" & GutscheinVonFilialNr &
                                                  " AND ProgID='" & GetProgId() & "'")
                    Else
                        dt = SqlConnector.GetData("Select * FROM " &
                                                  "Kasse_Gutschriften WHERE " &
                                                  "KassenNr=" & KassenNr &
                                                  " AND GutschriftNr=" & GutschriftNr &
                                                  " AND Filiale=" & GutscheinVonFilialNr &
                                                  " AND ProgID='" & GetProgId() & "'")
                    End If

                End If
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Only the first row is used if several match, for example when the search
                    ' ignores KassenNr.
                    With dt.Rows(0)
                        KassenNr = UtilInt.NZ(.Item("KassenNr"))
                        BelegNr = UtilInt.NZ(.Item("BelegNr"))
                        AdrNummer = UtilInt.NZ(.Item("AdrNummer"))
                        AdrGruppe = UtilInt.NZ(.Item("AdrGruppe"))
                        Bemerkung = UtilString.NZ(.Item("Bemerkung"))
                        AnlageZeit = UtilDate.NZ(.Item("AnlageZeit"))
                        Betrag = UtilDouble.NZ(.Item("Betrag"), 0)
                        Erledigt = .Item("Erledigt")
                        LetzterAbgleich = UtilDate.NZ(.Item("LetzterAbgleich"))
                        Eingelöst_Am = UtilDate.NZ(.Item("Eingelöst_Am"))
                        Mwst = UtilInt.NZ(.Item("Mwst"))
                        GutscheinVonFilialNr = UtilInt.NZ(.Item("Filiale"))
                        FilialKundenNr = UtilInt.NZ(.Item("FilialKundenNr"))
                        AdrSuchName = UtilString.NZ(.Item("AdrSuchName"))
                        AdrStrasse = UtilString.NZ(.Item("AdrStrasse"))
                        AdrOrt = UtilString.NZ(.Item("AdrOrt"))
                        AdrPLZ = UtilString.NZ(.Item("AdrPLZ"))
                        AusstellungsBetrag = UtilDouble.NZ(.Item("AusstellungsBetrag"))
                        ProgID = UtilString.NZ(.Item("ProgID"), "")
                    End With
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Creates a voucher from the properties and saves it through the adapter. Online, it then
    ''' registers the voucher with the server. GutschriftNr is set to the new number on success and
    ''' to 0 when the server refuses; in that case the local row has already been saved. A generated
    ''' number of -1 aborts before anything is saved.
    ''' </summary>
    Public Function NeuerGutschein() As Boolean
        Try
            ' Reloads dtGutscheine so the new row is created from, and added to, a table that
            ' exists.
            GutscheineDtSetzen()
            Dim objNew As Kasse_Gutschriften.Kasse_GutschriftenRow
            objNew = CType(dtGutscheine.NewRow, Kasse_Gutschriften.Kasse_GutschriftenRow)
            objNew.KassenNr = KassenNr
            objNew.GutschriftNr = NeueGutschriftNummer()
            ' Online, the row is tagged with branch, branch registration and ProgId. These are the
            ' values Lesen filters on, so a voucher saved without them would not be found there.
            If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
                objNew.Filiale = Belletra.Basis.Variables.GlobalVar.Filialmodul_EigeneFilialNummer
                objNew.FilialKundenNr = Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.LiBraS_FilialModulNr
                objNew.ProgID = GetProgId()
            Else
                objNew.Filiale = 0
                objNew.FilialKundenNr = 0
                objNew.ProgID = ""
            End If

            'Erst wenn alles fertig und geprüft, dann der Aufruf beim Server
            If objNew.GutschriftNr = -1 Then
                Return False
            End If
            objNew.BelegNr = BelegNr
            objNew.AdrGruppe = UtilInt.NZ(AdrGruppe, 0)
            objNew.AdrNummer = UtilInt.NZ(AdrNummer, 0)
            objNew.AdrSuchName = UtilString.NZ(AdrSuchName, "")
            objNew.AdrStrasse = UtilString.NZ(AdrStrasse, "")
            objNew.AdrPLZ = UtilString.NZ(AdrPLZ, "")
            objNew.AdrOrt = UtilString.NZ(AdrOrt, "")
            objNew.AusstellungsBetrag = UtilDouble.NZ(AusstellungsBetrag, 0) 'Urspünglicher Betrag
            objNew.AnlageZeit = Now
            objNew.Bemerkung = UtilString.NZ(Bemerkung)
            objNew.Betrag = UtilDouble.NZ(Betrag, 0)
            ' The tax code comes from the global defaults, not from the Mwst property.
            objNew.Mwst = CShort(VorgabenVerwalten.globalVorgaben.MwstGutschein)
            objNew.Erledigt = False
            objNew.EndEdit()
            dtGutscheine.AddKasse_GutschriftenRow(objNew)
            ' Saves just this row. The server call below only happens afterwards, so the local
            ' record exists before the voucher is known online.
            objGutscheineTableAdapter.Update(objNew)
            If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
                If Belletra.Basis.GutscheinOnline.Anlegen(KassenNr, objNew.GutschriftNr, BelegNr, UtilString.NZ(Bemerkung), AdrGruppe, AdrNummer,
                                               AdrSuchName, AdrStrasse, AdrPLZ, AdrOrt,
                                               UtilDouble.NZ(Betrag, 0), VorgabenVerwalten.globalVorgaben.MwstGutschein) = True Then
                    GutschriftNr = objNew.GutschriftNr
                    Return True
                Else
                    GutschriftNr = 0
                    Return False
                End If
            Else
                GutschriftNr = objNew.GutschriftNr
                Return True
            End If
        Catch ex As Exception
            NeuerGutschein = False
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region

#Region "New X 2"
    ''' <param name="KassenNr">
    '''     Integer. Die eigene Kassennummer.
    '''     Es wird zum anlegen eine neue Gutscheinnummer aus dem
    '''     generischen Nummernkreis entnohmen. Die Kassennummer
    '''     Wird für diese Abfrage benötigt.
    ''' </param>
    ''' <param name="BelegNr">
    '''     Integer. Die Belegnummer vom Beleg, in den der Gutschein
    '''     gebucht werden soll.
    ''' </param>
    Public Sub New(ByVal KassenNr As Integer, ByVal BelegNr As Integer)
        ' Sets the register used for numbering and the receipt the voucher belongs to; other
        ' properties keep their defaults until Lesen or the caller fills them.
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
        Kassierer = 0
    End Sub
    Public Sub New()
        Kassierer = 0
    End Sub
#End Region

End Class
