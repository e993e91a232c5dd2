' Manages records of the Kasse_Anzahlungen table and books the receipts that go with them. Every
' constructor runs Init, which loads a result set through Get_Anzahlungen into dtAnzahlungen and
' wraps each row in a clsDaten_Anzahlungen_Row inside the ObservableCollection exposed as Rows.
' Once the CollectionChanged handler is attached, changes to Rows reach the database: adding an
' item saves its row and removing one deletes it. Each booking method builds a receipt in the same
' order: a clsDaten_Belege receipt, one clsDaten_Vorgänge line, one clsDaten_Zahlungen payment
' saved against the receipt, GOBD data, then a printed Bon. KassenNr, BelegNr,
' Reservierungsnummer, AdrNummer and AdrGruppe act as shared filter values and must be set before
' the method that reads them.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kasse.Daten.Kasse_AnzahlungenTableAdapters
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Variables
Imports Quatero.Basis.WPF


Public Class clsDaten_Anzahlungen

#Region "propertys Public"

    ''' <summary>
    ''' Taken from GlobalVorgaben when the object is created, so it defaults to this terminal unless
    ''' a constructor or caller overwrites it.
    ''' </summary>
    Public Property KassenNr As Integer = GlobalVorgaben().TerminalNummer
    Public Property BelegNr As Integer
    ''' <summary>
    ''' Strips one leading "R" on assignment, so "R12345678" is stored as "12345678". The getter
    ''' returns the stored value through UtilString.NZ.
    ''' </summary>
    Public Property Reservierungsnummer As String

        Set(value As String)
            If UtilString.Left(value, 1) = "R" Then
                m_Reservierungsnummer = value.Substring(1)
            Else
                m_Reservierungsnummer = value
            End If
        End Set

        Get
            Return UtilString.NZ(m_Reservierungsnummer)
        End Get

    End Property
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Short
    ''' <summary>
    ''' Used as cashier for the booking and storno receipts. The deposit and payout receipts write a
    ''' fixed 1 instead.
    ''' </summary>
    Public Property Kassierer As Integer = GlobalVorgaben().Kassierer


#End Region

#Region "Propertys Privat"

    ''' <summary>
    ''' Holds the row wrappers that callers see through Rows. It is cleared on every load, including
    ''' loads that fill only the DataTable.
    ''' </summary>
    Private objColAnzahlungen As ObservableCollection(Of clsDaten_Anzahlungen_Row) = New ObservableCollection(Of clsDaten_Anzahlungen_Row)()
    Private dtAnzahlungen As Kasse_Anzahlungen.Kasse_AnzahlungenDataTable
    Private BeimSpeichern As Boolean
    Private Fibu_Konto_Auszahlung_halb As String
    Private Fibu_Konto_Auszahlung_voll As String

    ''' <summary>
    ''' Guards the AddHandler in Get_Anzahlungen, because the collection object is reused across
    ''' loads and a second attach would run every change twice.
    ''' </summary>
    Private Anzahlungen_Handle_Gesetzt As Boolean 'Damit kein zweimal CollectionChangeHandle gesettz werden kann
    Private m_Reservierungsnummer As String = ""

#End Region

#Region "Private / Public Methoden"

    ''' <summary>
    ''' Chooses which table adapter query Get_Anzahlungen runs. Offen and Erledigt call
    ''' Get_Anzahlungen with False and True.
    ''' </summary>
    Private Enum eAnzahlungsArt
        Offen = 1
        Erledigt = 2
        Allle = 3
        First = 4
        MitReservierungsNummerSuchen = 5
        BestimmterKunde = 6

    End Enum

    ''' <summary>
    ''' Only single-item Add and Remove events are handled. Clear raises a Reset that carries
    ''' neither NewItems nor OldItems, so reloading the collection never deletes records.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

        ' Wurde etwas hinzugefügt?
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim Item = TryCast(e.NewItems.Item(0), clsDaten_Anzahlungen_Row)
            ' On reloads the handler is already attached, so each Add from Get_Anzahlungen arrives
            ' here. Those rows already exist in the database, so AnzahlungNochNichtDA returns
            ' False and nothing is saved twice.
            If Item IsNot Nothing AndAlso AnzahlungNochNichtDA(Item.Row.Reservierungsnummer) Then
                dtAnzahlungen.AddKasse_AnzahlungenRow(Item.Row)
                Item.Speichern()
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            ' Oder wurde etwas entfernt?
            Dim OldItem = TryCast(e.OldItems.Item(0), clsDaten_Anzahlungen_Row)
            ' Skips rows whose state is already Deleted, so a wrapper whose record is gone is not
            ' deleted a second time.
            If OldItem IsNot Nothing AndAlso OldItem.Row IsNot Nothing AndAlso OldItem.Row.RowState <> DataRowState.Deleted Then
                OldItem.Löschen()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Creates the adapter lazily, once. The same instance is then handed to every row wrapper.
    ''' </summary>
    Private Sub TableAdapterSetzen_Anzahlungen()
        If (objAnzahlungenTableAdapter Is Nothing) Then
            objAnzahlungenTableAdapter = New Kasse_AnzahlungenTableAdapter()
        End If
    End Sub

    ''' <summary>
    ''' Removes by index. Through ItemsCollectionChanged this also deletes the record behind that
    ''' row. An index outside the collection throws.
    ''' </summary>
    Public Sub AnzahlungeLöschen(Zeile As Integer)
        objColAnzahlungen.Remove(objColAnzahlungen.Item(Zeile))
    End Sub

    Private Sub Init()
        Get_FirstAnzahlung()
    End Sub

    Public Sub AnzahlungSpeichern()

    End Sub

    ''' <summary>
    ''' Counts stored rows with this reservation number, with single quotes doubled for the SQL
    ''' literal. Returns True only when the count is zero, so the same reservation number is never
    ''' stored twice.
    ''' </summary>
    Private Function AnzahlungNochNichtDA(ReservierungsNummer As String) As Boolean
        Return UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("ReservierungsNummer", "Kasse_Anzahlungen",
                                                       "ReservierungsNummer='" & Replace(ReservierungsNummer, "'", "''") & "'")) = 0
    End Function


    ''' <summary>
    ''' Creates a payout receipt. The amount is always made negative, so 150 and -150 both book
    ''' -150. The result starts as True and becomes False only when no receipt number is issued or
    ''' an exception occurs.
    ''' </summary>
    Private Function AuszahlungsBelegErstellen(Betrag As Double) As Boolean
        Try
            AuszahlungsBelegErstellen = True

            'Beleg anlegen
            Dim objA As New clsDaten_Belege
            objA.KassenNr = Me.KassenNr
            objA.Kassierer = 1
            ' Writes the new receipt number into the shared BelegNr property, replacing the value
            ' that was loaded or passed in.
            Me.BelegNr = objA.Neu(Now, clsDaten_Vorgänge.eVorgangsArt.Auszahlung, 0)
            If Me.BelegNr = 0 Then Return False
            objA.Rows.Item(0).Initialien = "Admin"

            'Vorgang anlegern
            Dim EA2 As New ArtikelSatz_Evrovan
            EA2.Text1 = "Auszahlung Mwst Anpassung"
            EA2.Menge = 1
            EA2.MwstKz = 3
            If Betrag > 0 Then Betrag = Betrag * -1
            EA2.ListenVk = UtilDouble.NZ(Betrag, 0)
            EA2.ZuschlagVk = UtilDouble.NZ(Betrag, 0)
            Dim objVorgänge As New clsDaten_Vorgänge(KassenNr, BelegNr)
            ' The booking account for the payout line is read from the Vorgaben table row
            ' FiBu_Auszahlung_Ohne. A missing entry becomes an empty string.
            objVorgänge.NeuerVorgang_Auszahlung(EA2, UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp(
                "Wert", "Vorgaben", "FeldName='FiBu_Auszahlung_Ohne'"), ""))
            'Zahlung anlegen
            Dim objZ As New clsDaten_Zahlungen(KassenNr, BelegNr)
            objZ.NeueZahlung(Nothing, False)
            objZ.Rows(0).ZahlungsBetrag = UtilDouble.NZ(Betrag, 0)
            objZ.Rows(0).RückgabeBetrag = 0
            objZ.Rows(0).ÜbergabeBetrag = UtilDouble.NZ(Betrag, 0)
            objZ.Rows(0).Speichern(objA, False)

            'GOBD-Werte schreiben
            objA.GOBD_Daten_Schreiben(0, False)
            'Bon drucken
            Drucken(Me.BelegNr)

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates a deposit receipt for the amount as passed, with the same receipt, line, payment,
    ''' GOBD and print sequence as the payout. It keeps its receipt number in a local variable, so
    ''' BelegNr stays unchanged.
    ''' </summary>
    Private Function EinzahlungSBelegErstellen(Betrag As Double) As Boolean
        Try
            EinzahlungSBelegErstellen = True
            'Beleg anlegen
            Dim objA As New clsDaten_Belege
            objA.KassenNr = Me.KassenNr
            objA.Kassierer = 1
            Dim lngBelegNR As Integer = objA.Neu(Now, clsDaten_Vorgänge.eVorgangsArt.Einzahlung, 0)
            If lngBelegNR = 0 Then Return False
            objA.Rows.Item(0).Initialien = "Admin"

            'artikel anlegern
            Dim EA2 As New ArtikelSatz_Evrovan
            EA2.Text1 = "Einzahlung Mwst Anpassung "
            EA2.Menge = 1
            EA2.MwstKz = 3
            EA2.ListenVk = UtilDouble.NZ(Betrag, 0)
            Dim objVorgänge = New clsDaten_Vorgänge(KassenNr, lngBelegNR)

            objVorgänge.NeuerVorgang_Einzahlung(EA2)

            'Zahlung anlegen
            Dim objZ As New clsDaten_Zahlungen(KassenNr, lngBelegNR)
            objZ.NeueZahlung(Nothing, False)
            objZ.Rows(0).ZahlungsArt = 0
            objZ.Rows(0).ZahlungsBetrag = Betrag
            objZ.Rows(0).RückgabeBetrag = 0
            objZ.Rows(0).ÜbergabeBetrag = Betrag
            objZ.Rows(0).Speichern(objA, False)

            'GOBD-Werte schreiben
            objA.GOBD_Daten_Schreiben(0, False)

            'Bon drucken
            Drucken(lngBelegNR)


        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Any printing error is swallowed, so a printer failure never turns a successful booking into
    ''' a failure.
    ''' </summary>
    Private Sub Drucken(BelegNr As Integer)
        Try
            Dim objB As Bon = New Bon(KassenNr, BelegNr)
            objB.Drucken(Bon.DruckArt.Drucken, Nothing, "")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' BuchnungsArt 1 books out the open amounts grouped by tax code. Any other value books back
    ''' the amounts saved by the last book-out. Both directions only consider rows created after 1
    ''' January of the year three years before the current one.
    ''' </summary>
    Public Sub Aktive_AnzahlungAusEinbuchen(BuchnungsArt As Short)
        Try
            Dim Betrag_Halbe_Mwst As Double = 0
            Dim Betrag_Volle_Mwst As Double = 0
            Dim Betrag_Voll As Double = 0
            Dim lOK As Boolean

            If BuchnungsArt = 1 Then
                'Erst einmal aussuchen, was da ist
                Betrag_Voll = UtilDouble.SetNachkomma(
                    UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Betrag", "Kasse_Anzahlungen",
                                                                "Mwst=1 AND isnull(Erledigt,0)=0 AND " &
                                                                "AnlageZeit> cast('01.01.' +  cast(year(getdate())-3 as varchar(4) ) as datetime)"), 0),
                    2)
                Betrag_Halbe_Mwst = UtilDouble.SetNachkomma(
                    UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Betrag", "Kasse_Anzahlungen",
                                                                "Mwst=2 AND isnull(Erledigt,0)=0 AND " &
                                                                "AnlageZeit> cast('01.01.' +  cast(year(getdate())-3 as varchar(4) ) as datetime)"), 0),
                    2)

                ' Adds the sums for Mwst codes 1 and 2. For example, 100 and 50 give 150. That
                ' total is paid in on one deposit receipt, then booked out as two lines of -100
                ' and -50.
                Betrag_Volle_Mwst = UtilDouble.SetNachkomma(Betrag_Voll + Betrag_Halbe_Mwst, 2)
                If Not UtilDouble.NumLeer(Betrag_Volle_Mwst) Then

                    lOK = EinzahlungSBelegErstellen(Betrag_Volle_Mwst)
                    ' VB's And does not short-circuit, so both booking receipts are still created
                    ' when an earlier step has already failed. lOK only decides whether the totals
                    ' get saved.
                    lOK = lOK And Aktive_AnzahlungAusEinbuchen("1", Betrag_Voll, BuchnungsArt)
                    lOK = lOK And Aktive_AnzahlungAusEinbuchen("2", Betrag_Halbe_Mwst, BuchnungsArt)
                    If lOK Then 'nur dann in die Vorgaben eintragen - sonst das ganze noch ein machal
                        ' Saving the three totals is what the reverse branch later reads. They are
                        ' written only after every step succeeded, so a failed run can simply be
                        ' repeated.
                        VorgabeDouble.SaveVorgabewert("Kasse_AusZahlungAnzahlung_Gesamt", Betrag_Volle_Mwst, 0)
                        VorgabeDouble.SaveVorgabewert("Kasse_AusZahlungAnzhalung_Voll", Betrag_Voll, 0)
                        VorgabeDouble.SaveVorgabewert("Kasse_AusZahlungAnzhalung_Halb", Betrag_Halbe_Mwst, 0)
                    Else
                        MsgBox("Bitte melden Sie sich bei der Hotline - Fehler beim Ausbuchen der Anzahlungen")
                    End If
                End If

            Else 'Zurück buchen

                Betrag_Voll = UtilDouble.NZ(VorgabeDouble.GetVorgabewert("Kasse_AusZahlungAnzhalung_Voll", 0))
                Betrag_Halbe_Mwst = UtilDouble.NZ(VorgabeDouble.GetVorgabewert("Kasse_AusZahlungAnzhalung_Halb", 0))
                ' Uses the saved per-code amounts. Here the two lines are booked back as positive
                ' amounts before one payout receipt for the total, which AuszahlungsBelegErstellen
                ' makes negative.
                Betrag_Volle_Mwst = Betrag_Voll + Betrag_Halbe_Mwst
                If Not UtilDouble.NumLeer(Betrag_Volle_Mwst) Then
                    lOK = Aktive_AnzahlungAusEinbuchen("1", Betrag_Voll, BuchnungsArt)
                    lOK = lOK And Aktive_AnzahlungAusEinbuchen("2", Betrag_Halbe_Mwst, BuchnungsArt)
                    lOK = lOK And AuszahlungsBelegErstellen(Betrag_Volle_Mwst)
                    If lOK Then
                        ' After a successful book-back only the total is reset. The per-code
                        ' values remain, and the open rows receive the current tax factor for
                        ' their code.
                        VorgabeDouble.SaveVorgabewert("Kasse_AusZahlungAnzahlung_Gesamt", 0)
                        VorgabeStr.SaveVorgabewert("Kasse_Anzahlungen_Mwst_AB", "01.01." & UtilString.NZ(Now.Year - 3))
                        ' ReplaceKomma makes the factor a valid SQL decimal literal. Only rows
                        ' still open and inside the same three-year window are updated.
                        Vorgabewerte.SqlConnector.RunSql("Update Kasse_Anzahlungen Set MWst_Satz=" & UtilString.ReplaceKomma(
                            GlobalVar.GetMWSTFaktor(1, False)) & "  WHERE Mwst=1 And isnull(Erledigt,0)=0 And " &
                                      "AnlageZeit > cast('01.01.' +  cast(year(getdate())-3 as varchar(4) ) as datetime)")

                        Vorgabewerte.SqlConnector.RunSql("Update Kasse_Anzahlungen SET MWst_Satz=" & UtilString.ReplaceKomma(
                            GlobalVar.GetMWSTFaktor(2, False)) & "  WHERE Mwst=2 AND isnull(Erledigt,0)=0 AND " &
                                      "AnlageZeit> cast('01.01.' +  cast(year(getdate())-3 as varchar(4) ) as datetime)")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Books one line for one tax code. The text shows the factor times 100 as a percentage, the
    ''' item number "Alle Anz." groups the lines, and the amount is negated for book-out. The
    ''' payment uses the same signed amount with ZahlungsArt 0.
    ''' </summary>
    Private Function Aktive_AnzahlungAusEinbuchen(ByRef Mwstkz As String, ByRef Betrag As Double, BuchnungsArt As Short) As Boolean
        Try
            Dim oA As New clsDaten_Belege
            oA.KassenNr = KassenNr
            oA.Kassierer = Kassierer
            ' Overwrites the shared BelegNr with the new receipt. Callers that need the loaded
            ' receipt number must read it before this call.
            BelegNr = oA.Neu(Nothing, clsDaten_Vorgänge.eVorgangsArt.Artikel, 0)
            If BelegNr = 0 Then Return False
            'Artikel anlegen
            Dim EA2 As New ArtikelSatz_Evrovan
            Dim objVorgänge = New clsDaten_Vorgänge(KassenNr, BelegNr)
            If BuchnungsArt = 1 Then
                EA2.Text1 = "Anzahlungen mit Mwst (" & (GlobalVorgaben().GetMwstFaktor(Mwstkz, False, False) * 100) &
                            "%) ausbuchen"
            Else
                EA2.Text1 = "Anzahlungen mit Mwst (" & (GlobalVorgaben().GetMwstFaktor(Mwstkz, False, False) * 100) &
                            "%) einbuchen"
            End If
            EA2.Menge = 1
            EA2.MwstKz = Mwstkz
            EA2.MwstSatz = GlobalVorgaben().GetMwstFaktor(Mwstkz, False, False)

            EA2.ArtikelNummer = "Alle Anz."

            EA2.ListenVk = UtilDouble.NZ(Betrag)

            If BuchnungsArt = 1 Then EA2.ListenVk = EA2.ListenVk * -1

            objVorgänge.NeuerVorgang_AnzahlungVerrechnen(EA2)
            'Zahlung anlegen
            Dim objZ As New clsDaten_Zahlungen(KassenNr, BelegNr)
            objZ.NeueZahlung(Nothing, False)
            objZ.Rows(0).ZahlungsBetrag = EA2.ListenVk
            objZ.Rows(0).RückgabeBetrag = 0
            objZ.Rows(0).ÜbergabeBetrag = EA2.ListenVk
            objZ.Rows(0).ZahlungsArt = 0
            objZ.Rows(0).Speichern(oA, False)

            'GOBD-Werte schreiben
            oA.GOBD_Daten_Schreiben(0, False)

            'Bon drucken
            Drucken(BelegNr)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reloads by Reservierungsnummer and stornos only when the first loaded row is not yet
    ''' Erledigt. The storno is booked as a negative line for the stored Betrag, and then every row
    ''' with that reservation number is marked as done.
    ''' </summary>
    Public Function AnzahlungStornieren() As Boolean
        'Anzahlung stornieren
        '1. Beleg nachbuchen
        '2. KassenVorgang schreiben
        '3. Zahlung schreibenfestst
        AnzahlungStornieren = True
        If AnzahlungLesen() Then
            If Not Rows(0).Erledigt Then

                Dim oA As New clsDaten_Belege
                oA.KassenNr = KassenNr
                oA.Kassierer = Kassierer
                BelegNr = oA.Neu(Nothing, clsDaten_Vorgänge.eVorgangsArt.Artikel, 0)
                If BelegNr = 0 Then Return False

                'Artikel anlegen
                Dim EA2 As New ArtikelSatz_Evrovan
                Dim objVorgänge = New clsDaten_Vorgänge(KassenNr, BelegNr)
                EA2.Text1 = "Storno " & GlobalVorgaben().AnzahlungBonText & " :" & Rows(0).ReservierungsNummer
                EA2.Menge = 1
                EA2.MwstKz = CInt(Rows(0).Mwst)
                ' The tax rate is copied from the original receipt's line whose item number equals
                ' the reservation number. If that lookup fails or is empty, the default rate for
                ' code 1 or 2 is used. A row without a receipt number skips this step.
                If Rows(0).BelegNr > 0 Then
                    'Mwst-Satz aus Beleg holen
                    Try
                        EA2.MwstSatz = UtilString.NZ(SqlConnect.DLookUp("MwstSatz", "Kassenvorgänge", "KassenNr=" & Rows(0).KassenNr & " AND BelegNr=" & Rows(0).BelegNr & " AND Artikelnummer='" & Replace(Rows(0).ReservierungsNummer, "'", "''") & "'"), "")
                    Catch ex As Exception
                        EA2.MwstSatz = ""
                    End Try

                    If EA2.MwstSatz Is Nothing Or EA2.MwstSatz = "" Then
                        'sonst standard je nach 
                        If EA2.MwstKz = 1 Then
                            EA2.MwstSatz = GlobalVar.Mwst_Voll
                        ElseIf EA2.MwstKz = 2 Then
                            EA2.MwstSatz = GlobalVar.Mwst_Halb
                        End If
                    End If
                End If
                EA2.ArtikelNummer = Reservierungsnummer
                EA2.ListenVk = UtilDouble.NZ(Rows(0).Betrag, 0) * -1
                objVorgänge.NeuerVorgang_AnzahlungVerrechnen(EA2)
                'Zahlung anlegen
                Dim objZ As New clsDaten_Zahlungen(KassenNr, BelegNr)
                objZ.NeueZahlung(Nothing, False)
                objZ.Rows(0).ZahlungsBetrag = EA2.ListenVk
                objZ.Rows(0).RückgabeBetrag = 0
                objZ.Rows(0).ÜbergabeBetrag = EA2.ListenVk
                Dim objZExist As New clsDaten_Zahlungen(Rows(0).KassenNr, Rows(0).BelegNr)
                ' ZahlungsArt is set to 0 only when the original receipt has payments. Otherwise
                ' the new payment keeps whatever NeueZahlung assigned.
                If Not objZExist.Rows Is Nothing AndAlso objZExist.Rows.Count > 0 Then
                    objZ.Rows(0).ZahlungsArt = 0
                End If
                objZ.Rows(0).Speichern(oA, False)

                'GOBD-Werte schreiben
                oA.GOBD_Daten_Schreiben(0, False)

                'Satz als erledigt buchen:
                AnzahlungAufErledigtNachReservierungsnummer()
                Return True
            Else
                EvrovanMsgBox.Show("Die Anzahlung ist bereits abgeschlossen - Stornierung nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
                Return False
            End If

        End If

    End Function

    ''' <summary>
    ''' Requires dtAnzahlungen to be loaded, because the new row comes from its NewRow. An
    ''' eight-character number gets "001" appended, so "12345678" becomes "12345678001".
    ''' </summary>
    Public Sub NeueAnzahlung()
        TableAdapterSetzen_Anzahlungen()
        Dim zeile As Kasse_Anzahlungen.Kasse_AnzahlungenRow = dtAnzahlungen.NewRow
        zeile.KassenNr = KassenNr
        Dim LeerEW As Boolean = False
        If Reservierungsnummer.Length = 8 Then Reservierungsnummer = Reservierungsnummer & "001"
        zeile.Reservierungsnummer = Reservierungsnummer
        zeile.Erledigt = False
        zeile.AnlageZeit = Now
        zeile.LetzterAbgleich = "01.01.2000"
        zeile.BelegNr = BelegNr
        objColAnzahlungen.Clear()
        ' Inserting into the cleared collection fires ItemsCollectionChanged. That adds the row to
        ' the table and saves it, but only when the handler is attached and the reservation number
        ' is not stored yet.
        objColAnzahlungen.Insert(0, New clsDaten_Anzahlungen_Row(zeile, objAnzahlungenTableAdapter))
    End Sub

    ''' <summary>
    ''' Deletes through the adapter by Reservierungsnummer. Like the methods below, it shows the
    ''' exception text and returns False on failure.
    ''' </summary>
    Public Function AnzahlungLöschenNachReservierungsnummer() As Boolean
        Try
            TableAdapterSetzen_Anzahlungen()
            objAnzahlungenTableAdapter.DeleteOffeneReservierungBy_ReservierungsNummer(Reservierungsnummer)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    Public Function AnzahlungLöschenNachBelegNr() As Boolean
        Try
            TableAdapterSetzen_Anzahlungen()
            objAnzahlungenTableAdapter.DeleteAlleAnzahlungen(KassenNr, BelegNr)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Public Function AnzahlungAufErledigtNachReservierungsnummer() As Boolean
        Try
            TableAdapterSetzen_Anzahlungen()
            objAnzahlungenTableAdapter.AnzahlungAufErledigt_ReservierungsNummer(Reservierungsnummer)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads this receipt's KassenVorgänge lines with VorgangsArt 6. A positive VK is treated as a
    ''' storno: the record is deleted and the cash drawer opened, unless BelegWirdGewandelt is set.
    ''' A VK of zero or less restores the record through AnzahlungBuchen.
    ''' </summary>
    Public Function AnzahlungAufErledigtNachBelegNr(Optional BelegWirdGewandelt As Boolean = False) As Boolean
        Try
            TableAdapterSetzen_Anzahlungen()
            Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData(
                "SELECT  ArtikelNummer, VorgangsArt, VK From KassenVorgänge WHERE KassenNr=" & KassenNr & " AND BelegNr=" &
                BelegNr & " AND (VorgangsArt='" & 6 & "')")

            'Kann es zu mehr Anzahlungen in einem Beleg kommen ?
            For Each rp As DataRow In dt.Rows
                If UtilDouble.NZ(rp("VK"), 0) > 0 Then 'Dann handelt es sich um eine Stornierung der Anzahlung
                    If Not BelegWirdGewandelt Then
                        objAnzahlungenTableAdapter.AnzahlungLoeschen_ReservierungsNummer(rp("ArtikelNummer"))
                        EvrovanWpfMsgBox.Show(
                            "Kasse", "AZStorno", "Die Anzahlung: " & rp("ArtikelNummer") &
                                                 " wurde gelöscht. Bitte den Betrag von: " &
                                                 UtilString.NZ(UtilDouble.NZ(rp("VK"), 0), "") & " € auszahlen",
                            "Anzahlung gelöscht", "OK")
                        DiverseFunktionen.KassenSchubladeÖffnen()
                    End If

                Else  'Storno der Lösung --> Anzahlung wiederherstellen
                    ' Loads the reservation number from the line, with the setter removing a
                    ' leading "R". The line's VK then becomes the amount AnzahlungBuchen
                    ' subtracts. For example, a stored Betrag of 100 and a VK of -30 give a new
                    ' amount of 130.
                    Reservierungsnummer = UtilString.NZ(rp("ArtikelNummer"), "")
                    'wenn Summe immer 0 ist, die die obere routine (in der Zeile drüber) machen. Sollte aber nicht passieren

                    SummeDerReservierungen = UtilDouble.NZ(rp("VK"), 0)
                    AnzahlungBuchen()

                    EvrovanWpfMsgBox.Show(
                        "Kasse", "AZStorno", "Die Anzahlung: " & rp("ArtikelNummer") &
                                             " wurde wieder mit dem Betrag: " &
                                             UtilString.NZ(UtilDouble.NZ(rp("VK"), 0) * -1, "") & " € hergestellt",
                        "Anzahlung reaktiviert", "OK")


                End If
            Next


            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' dtAnzahlungen is set to Nothing first, so a failing query leaves it Nothing and
    ''' AnzahlungLesen returns False. The collection is cleared before the early return, so
    ''' datatable-only loads also empty Rows.
    ''' </summary>
    Private Sub Get_Anzahlungen(ByVal Art As eAnzahlungsArt, Optional NurDatatableBesetzen As Boolean = False)
        Try
            TableAdapterSetzen_Anzahlungen()
            dtAnzahlungen = Nothing
            Select Case Art
                Case eAnzahlungsArt.Offen
                    dtAnzahlungen = objAnzahlungenTableAdapter.Get_Anzahlungen(False)
                Case eAnzahlungsArt.Erledigt
                    dtAnzahlungen = objAnzahlungenTableAdapter.Get_Anzahlungen(True)
                Case eAnzahlungsArt.Allle
                    dtAnzahlungen = objAnzahlungenTableAdapter.GetData

                Case eAnzahlungsArt.First
                    dtAnzahlungen = objAnzahlungenTableAdapter.Kasse_Anzahlungen_First
                Case eAnzahlungsArt.MitReservierungsNummerSuchen
                    dtAnzahlungen = objAnzahlungenTableAdapter.Get_Anzahlung_ByReservierung(Reservierungsnummer)
                Case eAnzahlungsArt.BestimmterKunde
                    dtAnzahlungen = objAnzahlungenTableAdapter.Get_OffeneAnzahlungen_Kunde(AdrNummer, AdrGruppe)
            End Select
            ' The sort applies only to DefaultView. The loop below walks dtAnzahlungen.Rows in
            ' table order, and Rows(0) elsewhere also uses that order.
            dtAnzahlungen.DefaultView.Sort = "AnlageZeit desc"
            objColAnzahlungen.Clear()
            If NurDatatableBesetzen Then Return
            For Each rp As Kasse_Anzahlungen.Kasse_AnzahlungenRow In dtAnzahlungen.Rows
                objColAnzahlungen.Add(New clsDaten_Anzahlungen_Row(rp, objAnzahlungenTableAdapter))
            Next
            ' The handler is attached after the loop, so the first load fills the collection
            ' without saving anything.
            If Not Anzahlungen_Handle_Gesetzt Then AddHandler objColAnzahlungen.CollectionChanged, AddressOf ItemsCollectionChanged
            Anzahlungen_Handle_Gesetzt = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Function AnzahlungLesen() As Boolean
        Get_Anzahlungen(eAnzahlungsArt.MitReservierungsNummerSuchen)
        ' Checks the DataTable rather than the collection. This still works when the load stopped
        ' early.
        Return Not dtAnzahlungen Is Nothing AndAlso dtAnzahlungen.Rows.Count > 0
    End Function


    Public Function Get_Anzahlung_Kunde() As Boolean
        Get_Anzahlungen(eAnzahlungsArt.BestimmterKunde)
        Return Not objColAnzahlungen Is Nothing AndAlso objColAnzahlungen.Count > 0
    End Function
    Public Function Get_dt_Anzahlung_Kunde() As DataTable
        ' Fills only the DataTable, so Rows is left empty after this call.
        Get_Anzahlungen(eAnzahlungsArt.BestimmterKunde, True)
        Return dtAnzahlungen
    End Function

    Public Function Get_dt_Anzahlung_Offen() As DataTable
        Get_Anzahlungen(eAnzahlungsArt.Offen)
        Return dtAnzahlungen
    End Function

    Public Sub Get_Anzahlung_Offen()
        Get_Anzahlungen(eAnzahlungsArt.Offen)
    End Sub

    Public Sub Get_FirstAnzahlung()
        Get_Anzahlungen(eAnzahlungsArt.First)
    End Sub

#End Region

#Region "Offene Anzahlungen des Kunden buchen"

    ''' <summary>
    ''' Amount subtracted from the stored Betrag in AnzahlungBuchen. A non-empty value also allows
    ''' the update there.
    ''' </summary>
    Public Property SummeDerReservierungen As Double


    ''' <summary>
    ''' Reset at the start of each AnzahlungBuchen and set only when a new amount is written, so it
    ''' stays empty when the record was marked as done or left unchanged.
    ''' </summary>
    Public Property OffenerBetragDerAnzahlung As Double


    ''' <summary>
    ''' A Double parameter defaulting to Nothing is 0, so without an argument the new amount is the
    ''' stored Betrag minus SummeDerReservierungen. With an argument, its absolute value is used
    ''' instead.
    ''' </summary>
    Public Sub AnzahlungBuchen(Optional NeuerAnzahlungsBetrag As Double = Nothing)
        OffenerBetragDerAnzahlung = Nothing
        TableAdapterSetzen_Anzahlungen()
        dtAnzahlungen = Nothing
        Get_Anzahlungen(eAnzahlungsArt.MitReservierungsNummerSuchen, True)
        If Not dtAnzahlungen Is Nothing AndAlso dtAnzahlungen.Rows.Count > 0 Then
            Dim NeuerBetrag As Double
            If UtilDouble.NumLeer(NeuerAnzahlungsBetrag) Then
                NeuerBetrag = UtilDouble.NZ((UtilDouble.NZ(dtAnzahlungen.Rows(0)("Betrag"), 0) - SummeDerReservierungen), 0)
            Else
                If NeuerAnzahlungsBetrag < 0 Then NeuerAnzahlungsBetrag = NeuerAnzahlungsBetrag * -1
                NeuerBetrag = NeuerAnzahlungsBetrag
            End If
            ' Amounts below 0.02 close the record. For example, Betrag 200 minus 199.99 leaves
            ' 0.01, so the reservation is marked as done instead of being updated.
            If NeuerBetrag < 0.02 Then 'Anzahlungs-Betrag kleiner 0.02
                objAnzahlungenTableAdapter.AnzahlungAufErledigt_ReservierungsNummer(Reservierungsnummer)
            Else
                ' With neither a reservation sum nor a given amount, the computed value equals the
                ' stored Betrag, so no update is written.
                If Not UtilDouble.NumLeer(SummeDerReservierungen) OrElse Not (UtilDouble.NumLeer(NeuerAnzahlungsBetrag)) Then
                    objAnzahlungenTableAdapter.UpdateBetrag(NeuerBetrag, Reservierungsnummer)
                    OffenerBetragDerAnzahlung = NeuerBetrag
                End If
            End If
        End If
    End Sub


#End Region


#Region "Init"

    Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' The number is set before Init, but Init loads the First set rather than searching by this
    ''' number. AnzahlungLesen must be called to load its record.
    ''' </summary>
    Sub New(ReservierungsNummer As String)
        Me.Reservierungsnummer = ReservierungsNummer
        Init()
    End Sub

    Sub New(ByVal KassenNr As Integer, ByVal BelegNr As Integer)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
        Init()
    End Sub

    Public Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Anzahlungen_Row)
        Get
            Return objColAnzahlungen
        End Get
    End Property

    ''' <summary>
    ''' Shared by this class and every row wrapper. It is created on first use by
    ''' TableAdapterSetzen_Anzahlungen.
    ''' </summary>
    Public objAnzahlungenTableAdapter As Kasse_AnzahlungenTableAdapter

#End Region

End Class
