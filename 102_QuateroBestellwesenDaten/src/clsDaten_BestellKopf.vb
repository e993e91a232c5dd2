' Loads, numbers, totals and deletes order heads (BestellKopf) and passes one order to and from
' the Warenkorb tables. The outer class keeps the current order number in Nummer. It fills the
' typed table dt through a lazily created table adapter and mirrors each row as a
' clsDaten_BestellKopf_Row in an observable collection, whose single-item adds and removes are
' written back to the database. New process numbers come either from the last stored number of the
' same kind or from the central number ranges. Deleting, totalling and the Warenkorb exchange use
' direct SQL through Vorgabewerte.SqlConnector, with quotes doubled by SqlText. The nested IDS
' class writes basket head, address and detail rows for one order and later merges the returned
' basket positions back into that order's elements.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows

Public Class clsDaten_BestellKopf

    ''' <summary>
    ''' Key the instance works on. BestellungVorhanden, Nachlesen, NeuerVorgang and
    ''' BestellungenEinesAuftrags read it; the last one passes it as the project or Regie key.
    ''' ItemsCollectionChanged overwrites it with the number of a row added to Rows.
    ''' </summary>
    Public Property Nummer As String
    Private m_objTableAdapter As BestellKopfTableAdapters.BestellKopfTableAdapter
    ''' <summary>
    ''' Created on first read, so every query in the class shares one adapter unless a caller
    ''' assigns another. Each row built by the loaders receives this same adapter.
    ''' </summary>
    Public Property objTableAdapter As BestellKopfTableAdapters.BestellKopfTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New BestellKopfTableAdapters.BestellKopfTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(value As BestellKopfTableAdapters.BestellKopfTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property

    Public Event CollectionChanged As NotifyCollectionChangedEventHandler
    ''' <summary>
    ''' Typed table behind Rows, replaced by each loader. NeuerVorgang and ItemsCollectionChanged
    ''' use it to create and attach rows, so a loader must have run before either.
    ''' </summary>
    Dim dt As BestellKopf.BestellKopfDataTable
    Private m_AktZeile As clsDaten_BestellKopf_Row
    ''' <summary>
    ''' Reading never returns Nothing: when the field is unset or was set to Nothing, the getter
    ''' creates and keeps an empty clsDaten_BestellKopf_Row. The loaders set it to the first loaded
    ''' row.
    ''' </summary>
    Public Property AktZeile As clsDaten_BestellKopf_Row
        Get
            If m_AktZeile Is Nothing Then
                m_AktZeile = New clsDaten_BestellKopf_Row
            End If
            Return (m_AktZeile)
        End Get
        Set(value As clsDaten_BestellKopf_Row)
            m_AktZeile = value
        End Set
    End Property

    Private Property objCol As New ObservableCollection(Of clsDaten_BestellKopf_Row)

    ''' <summary>
    ''' Returns the collection itself rather than a copy. Once the handler is attached, adding to or
    ''' removing from Rows goes through ItemsCollectionChanged.
    ''' </summary>
    Public Overridable ReadOnly Property Rows() As ObservableCollection(Of clsDaten_BestellKopf_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' Makes sure ItemsCollectionChanged is attached only once, by whichever loader runs first, so
    ''' repeated loads do not stack handlers.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean

    Private BeimSpeichern As Boolean

    ''' <summary>
    ''' Turns any value into text through the concatenation with an empty string and doubles each
    ''' single quote, so the value can sit inside a quoted SQL literal. For example, A'B becomes
    ''' A''B.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As Object) As String
        Return (Wert & "").ToString.Replace("'", "''")
    End Function

    Public Function BestellungVorhanden()
        ' True when the adapter's existence query for Nummer, passed through UtilInt.NZ with 0,
        ' yields a value above zero.
        Return UtilInt.NZ(objTableAdapter.IsBestellungVorhanden(Nummer), 0) > 0
    End Function

    Private Sub NummernkreiseSchreiben(ByVal VorgangsNummer As String)
        Dim objNr As New Nummernkreise
        objNr.NummerManuellEintragen(VorgangsNummer, Nummernkreise.Beleg.BestellungVorgang)
    End Sub

    ''' <summary>
    ''' Advances the highest stored Lager number by 1 with Mask_AlphaIncString under a mask of six
    ''' '#' and four '0' positions. When no number is stored yet, the base Lager_0000 is advanced
    ''' instead.
    ''' </summary>
    Public Function Get_NeueVorgangsNummer_Lager() As String
        Dim Nr As String = ""
        Nr = UtilString.NZ(objTableAdapter.LetzteNummer_Lager)
        If IsStringLeer(Nr) Then
            '' Es ist die erste Nmmer
            Nr = Mask_AlphaIncString("Lager_0000", "######0000", 1)
        Else
            Nr = Mask_AlphaIncString(Nr, "######0000", 1)
        End If
        Return Nr
    End Function

    ''' <summary>
    ''' Same scheme as the Lager numbers, but with a mask of five '#' and five '0' positions and the
    ''' base Frei_0000.
    ''' </summary>
    Public Function Get_NeueVorgangsNummer_Frei() As String
        Dim Nr As String = ""
        Nr = UtilString.NZ(objTableAdapter.LetzteNummer_Frei)
        If IsStringLeer(Nr) Then
            '' Es ist die erste Nmmer
            Nr = Mask_AlphaIncString("Frei_0000", "#####00000", 1)
        Else
            Nr = Mask_AlphaIncString(Nr, "#####00000", 1)
        End If
        Return Nr
    End Function

    Public Function Get_NeueVorgangsNummer_Regie(ByVal RegieNummer As String, ByRef KommissionsNr As String) As String
        Dim Nr As String = RegieNummer
        KommissionsNr = ""
        Dim NewMaske As String = ""
        ' The mask gets RegieNummer.Length '#' positions followed by 10 - Length '0' positions. A
        ' 6-character Regie number gives counts 6 and 4, which adds up to the same ten positions
        ' as the fixed masks.
        NewMaske = AddAfter(NewMaske, RegieNummer.Length, "#")
        NewMaske = AddAfter(NewMaske, 10 - RegieNummer.Length, "0")

        Nr = UtilString.NZ(GetLetzteNummer(RegieNummer, eDatenQuelle.Regie))
        ' For the first order of a Regie, the Regie number padded to ten positions is advanced
        ' under NewMaske, and KommissionsNr stays empty.
        If IsStringLeer(Nr) Then
            '' Es ist die erste Nmmer
            Nr = Mask_AlphaIncString(AddAfter(RegieNummer, 10 - RegieNummer.Length, "0"), NewMaske, 1)
        Else
            ' Later numbers are advanced from the last stored one with the fixed six-and-four
            ' mask, whatever the Regie number's length. The commission number already used by that
            ' Regie's orders is handed back through KommissionsNr.
            Nr = Mask_AlphaIncString(Nr, "######0000", 1)
            KommissionsNr = UtilString.NZ(objTableAdapter.Get_KommissionsNummer_FromRegie(RegieNummer))
        End If
        Return Nr
    End Function
    ''' <summary>
    ''' Dispatches to the adapter's last-number query for projects or Regie. Any other source yields
    ''' an empty string.
    ''' </summary>
    Public Function GetLetzteNummer(ByVal Nummer As String, ByVal Art As eDatenQuelle) As String
        If Art = eDatenQuelle.Projekt Then
            Return objTableAdapter.LetzteNummer_Projekt(Nummer)
        ElseIf Art = eDatenQuelle.Regie Then
            Return objTableAdapter.LetzteNummer_Regie(Nummer)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Same scheme as the Regie variant, with one extra case for a project number that already has
    ''' ten characters.
    ''' </summary>
    Public Function Get_NeueVorgangsNummer_Projekt(ByVal ProjektNummer As String, ByRef KommissionsNr As String) As String
        Dim Nr As String = ProjektNummer
        KommissionsNr = ""
        Dim NewMaske As String = ""
        NewMaske = AddAfter(NewMaske, ProjektNummer.Length, "#")
        NewMaske = AddAfter(NewMaske, 10 - ProjektNummer.Length, "0")

        Nr = UtilString.NZ(GetLetzteNummer(ProjektNummer, eDatenQuelle.Projekt))
        If IsStringLeer(Nr) Then
            ' No position is left for a counter here, so the first nine characters plus one '0'
            ' are advanced under a mask whose only counting position is the last one. The tenth
            ' character of ProjektNummer is therefore not kept.
            If ProjektNummer.Length = 10 Then
                '' Erste Bestellung mit 10 Stelliger Kostenstelle
                Nr = Mask_AlphaIncString(AddAfter(ProjektNummer.Substring(0, 9), 1, "0"), "#########0", 1)
            Else
                '' Es ist die erste Nmmer
                Nr = Mask_AlphaIncString(AddAfter(ProjektNummer, 10 - ProjektNummer.Length, "0"), NewMaske, 1)
            End If

        Else
            Nr = Mask_AlphaIncString(Nr, "######0000", 1)
            KommissionsNr = UtilString.NZ(objTableAdapter.Get_KommissionsNummer_FromProjekt(ProjektNummer))

        End If
        Return Nr
    End Function

    ''' <summary>
    ''' Takes the next number from the central number ranges for the order-process document type
    ''' instead of deriving it from stored orders.
    ''' </summary>
    Public Function Get_NeueVorgangsNummer_Nummernkreise() As String
        Dim objNr As New Nummernkreise
        objNr.BelegArt = Nummernkreise.Beleg.BestellungVorgang
        Return objNr.NeueNummer
    End Function

    ''' <summary>
    ''' Writes single-item changes of Rows back to the database. An added row sets Nummer to its own
    ''' number; it is appended to dt and saved only when no order with that number exists yet. A
    ''' removed row is deleted unless its DataRow is already in the Deleted state. Clear raises a
    ''' Reset notification that has neither NewItems nor OldItems, so clearing the collection during
    ''' a load deletes nothing.
    ''' </summary>
    Private Sub ItemsCollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If Not (e.NewItems Is Nothing) AndAlso e.NewItems.Count = 1 Then
            Dim objL As clsDaten_BestellKopf_Row = TryCast(e.NewItems(0), clsDaten_BestellKopf_Row)

            If objL IsNot Nothing Then
                Nummer = objL.Nummer
                If BestellungVorhanden() Then
                Else
                    dt.AddBestellKopfRow(objL.Row)
                    objL.Speichern()
                End If
            End If

        ElseIf Not (e.OldItems Is Nothing) AndAlso e.OldItems.Count = 1 Then
            Dim objL As clsDaten_BestellKopf_Row = TryCast(e.OldItems(0), clsDaten_BestellKopf_Row)

            If objL IsNot Nothing Then
                If objL.Row IsNot Nothing Then
                    ' This check keeps Löschen from running on a row that is already marked for
                    ' deletion.
                    If objL.Row.RowState <> DataRowState.Deleted Then
                        objL.Löschen()
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the most recent order into dt and Rows and makes it the current row. Returns True when
    ''' the query gave at least one row. On the first call the handler is attached only after the
    ''' fill, so the rows loaded then do not pass through ItemsCollectionChanged.
    ''' </summary>
    Public Function GetLast() As Boolean
        GetLast = False
        dt = Nothing
        dt = objTableAdapter.GetLetzteBestellung
        objCol.Clear()
        For Each row As BestellKopf.BestellKopfRow In dt.Rows
            objCol.Add(New clsDaten_BestellKopf_Row(row, objTableAdapter))
            GetLast = True
        Next

        If GetLast Then
            AktZeile = objCol.Item(0)
        Else
            AktZeile = Nothing
        End If
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Function

    ''' <summary>
    ''' Counterpart of GetLast for the earliest order, with the same return value and the same
    ''' handler rules.
    ''' </summary>
    Public Function GetFirst() As Boolean
        GetFirst = False
        dt = Nothing
        dt = objTableAdapter.GetErsteBestellung
        objCol.Clear()
        For Each row As BestellKopf.BestellKopfRow In dt.Rows
            objCol.Add(New clsDaten_BestellKopf_Row(row, objTableAdapter))
            GetFirst = True
        Next

        If GetFirst Then
            AktZeile = objCol.Item(0)
        Else
            AktZeile = Nothing
        End If
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Function

    ''' <summary>
    ''' Starts a new order with the current Nummer at position 0 of Rows. The DataRow is only
    ''' created here; adding it to dt and saving it happens in ItemsCollectionChanged. The insert is
    ''' therefore persisted only after one of the loaders has attached the handler.
    ''' </summary>
    Public Sub NeuerVorgang()
        Dim NeueRow As BestellKopf.BestellKopfRow = dt.NewRow
        NeueRow.Nummer = Nummer
        objCol.Insert(0, New clsDaten_BestellKopf_Row(NeueRow, objTableAdapter))
    End Sub

    ''' <summary>
    ''' Loads all orders belonging to the project or Regie given in Nummer and returns True when
    ''' there was at least one. Datenquelle must be Projekt or Regie, since for other values dt is
    ''' still Nothing when the loop reads dt.Rows. Unlike the other loaders, it leaves AktZeile
    ''' untouched.
    ''' </summary>
    Public Function BestellungenEinesAuftrags(ByVal Datenquelle As eDatenQuelle) As Boolean
        BestellungenEinesAuftrags = False
        dt = Nothing

        If Datenquelle = eDatenQuelle.Projekt Then
            dt = objTableAdapter.GetData_By_BestellINFO_Projekt(Nummer)
        ElseIf Datenquelle = eDatenQuelle.Regie Then
            dt = objTableAdapter.GetData_By_BestellInfo_Regie(Nummer)
        End If

        objCol.Clear()
        For Each row As BestellKopf.BestellKopfRow In dt.Rows
            objCol.Add(New clsDaten_BestellKopf_Row(row, objTableAdapter))
            BestellungenEinesAuftrags = True
        Next
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Function

    ''' <summary>
    ''' Reloads the order numbered Nummer and makes its first row current. When nothing is found, it
    ''' returns False and resets AktZeile, so the next read yields a new empty row.
    ''' </summary>
    Public Function Nachlesen() As Boolean
        Nachlesen = False
        dt = Nothing
        dt = objTableAdapter.GetDataBy_Nummer(Nummer)

        objCol.Clear()
        For Each row As BestellKopf.BestellKopfRow In dt.Rows
            objCol.Add(New clsDaten_BestellKopf_Row(row, objTableAdapter))
            Nachlesen = True
        Next
        If Nachlesen Then
            AktZeile = objCol.Item(0)
        Else
            AktZeile = Nothing
        End If
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Function

    ''' <summary>
    ''' Derives the order status from the current row's Art and saves it. Art 1 gives 3 when
    ''' everything was ordered and 2 otherwise, Art 2 gives 10 and Art 3 gives 20. For any other Art
    ''' the status is left as it is, but the row is still saved.
    ''' </summary>
    Public Sub AufBestelltSetzen(ByVal IstAllesBestelltWorden As Boolean)
        If AktZeile IsNot Nothing Then
            If AktZeile.Art = 1 Then
                ''  Kataloge/Herstellerkatalog
                If IstAllesBestelltWorden Then
                    AktZeile.BestellStatus = 3
                Else
                    AktZeile.BestellStatus = 2
                End If
            ElseIf AktZeile.Art = 2 Then
                AktZeile.BestellStatus = 10
            ElseIf AktZeile.Art = 3 Then
                AktZeile.BestellStatus = 20
            End If
            AktZeile.Speichern()
        End If
    End Sub


    ''' <summary>
    ''' Recomputes the order total of the current row from its elements and stores it. Only elements
    ''' with Bestellen not zero count, each adding quantity times the value DruckEKErmitteln leaves
    ''' in dblPreis. Exceptions are shown in a message box and not passed on.
    ''' </summary>
    Public Sub GesamtBestellBetragInAktZeileSetzen()
        Try
            Dim tblK As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM BestellKopf WHERE Nummer='" & SqlText(AktZeile.Nummer) & "'")
            ' Declared outside the head loop, so elements of several heads with the same number
            ' would add up into one total.
            Dim GesamtBetrag As Double = 0
            For Each RowK As DataRow In tblK.Rows
                Dim tblE As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM BestellElemente WHERE Bestellen <> 0 AND KopfNummer='" & SqlText(RowK.Item("Nummer")) & "' Order BY LaufendeNummer")
                Dim dblPreis As Double
                Dim dblMenge As Double
                For Each RowE As DataRow In tblE.Rows
                    DruckEKErmitteln(RowE, RowK, True, dblPreis, 0, 0, "")

                    ' For Art 3 the quantity is what is still open. Stueck 10 with Stueck_Bestellt
                    ' 4 gives 6, which at a price of 2.5 adds 15 to the total. Other kinds use the
                    ' ordered quantity.
                    If UtilInt.NZ(RowK.Item("Art"), 1) = 3 Then
                        dblMenge = UtilDouble.NZ(RowE.Item("Stueck")) - UtilDouble.NZ(RowE.Item("Stueck_Bestellt"))
                    Else
                        dblMenge = UtilDouble.NZ(RowE.Item("Stueck_Bestellt"))
                    End If
                    Debug.Print(RowE.Item("LAufendeNummer").ToString & ";" & dblPreis.ToString & ";" & dblMenge.ToString)
                    ' Positions whose quantity UtilDouble.NumLeer reports as empty add nothing to
                    ' the total.
                    If Not UtilDouble.NumLeer(dblMenge) Then
                        GesamtBetrag += (dblMenge * dblPreis)
                    End If

                Next


                Debug.Print(GesamtBetrag)
                Debug.Print(UtilDouble.NZ(RowK.Item("BestellBetrag")))
                ' The total is written and saved after each head row, so with one matching head it
                ' is stored once.
                If Not AktZeile Is Nothing Then
                    AktZeile.BestellBetrag = GesamtBetrag
                    AktZeile.Speichern()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every order carrying the given BestellInfo, including the order the caller started
    ''' from. Each deletion is logged. Then the order's elements are removed through
    ''' clsDaten_BestellElemente, followed by its goods-in rows, its head and its link rows, all by
    ''' number.
    ''' </summary>
    Private Sub ZugehörigeBestellungenLöschen(BestellInfo As String)

        Dim tbl As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT Nummer, BestellInfo FROM BestellKopf WHERE BestellInfo ='" & SqlText(BestellInfo) & "'")
        Dim objLöschen As New clsDaten_BestellElemente
        For Each tblRow As DataRow In tbl.Rows
            ProgLog.Anlegen(ProgLog.EvrovanModul.Bestellwesen, "Bestellung löschen:" & tblRow.Item("Nummer"), Basis.ProgLog.Wichtigkeit.unkritisch)
            objLöschen.KopfNummer = tblRow.Item("Nummer")
            objLöschen.Löschen_AlleElemente()
            Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellWarenEin WHERE KopfNummer ='" & SqlText(tblRow.Item("Nummer")) & "'")
            Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellKopf WHERE Nummer ='" & SqlText(tblRow.Item("Nummer")) & "'")
            Vorgabewerte.SqlConnector.RunSql("DELETE FROM Bestellwesen_OÜ_Link WHERE KopfNummer ='" & SqlText(tblRow.Item("Nummer")) & "'")
        Next
    End Sub

    ''' <summary>
    ''' Deletes the orders whose numbers lie between Von and Bis inclusive, compared as strings in
    ''' the database, for example Lager_0001 to Lager_0005. With MitFrage False, orders of the same
    ''' project are always included. With the question shown, only a Yes answer includes them.
    ''' </summary>
    Public Sub Löschen(ByVal Von As String, ByVal Bis As String, Optional MitFrage As Boolean = True)
        Dim ZugehoerigeLoeschen As Boolean = False

        If MitFrage Then
            Dim erg As MessageBoxResult = EvrovanWpfMsgBox.Show(Nothing, Nothing, "Sollen alle Bestellungen, die das gleiche Projekt betreffen, gelöscht werden",
                                  "Bestellung löschen", "Löschen", "Nicht löschen")
            If erg = MessageBoxResult.Yes Then
                ZugehoerigeLoeschen = True
            End If
        Else
            ZugehoerigeLoeschen = True
        End If

        Dim tbl As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT Nummer, BestellInfo FROM BestellKopf WHERE Nummer >='" & SqlText(Von) & "' AND Nummer <='" & SqlText(Bis) & "'")
        Dim objLöschen As New clsDaten_BestellElemente
        For Each tblRow As DataRow In tbl.Rows
            ' Orders whose BestellInfo is empty or FREI in any letter case are deleted alone. When
            ' several orders in the range share one BestellInfo, the first pass deletes them all,
            ' and later passes find no rows left for that BestellInfo.
            If ZugehoerigeLoeschen AndAlso (UtilString.NZ(tblRow.Item("Bestellinfo")).ToUpper <> "FREI" AndAlso UtilString.NZ(tblRow.Item("Bestellinfo")) <> "") Then
                ZugehörigeBestellungenLöschen(tblRow.Item("Bestellinfo"))
            Else
                ' Same deletion order as in ZugehörigeBestellungenLöschen, applied to this one
                ' order.
                ProgLog.Anlegen(ProgLog.EvrovanModul.Bestellwesen, "Bestellung löschen:" & tblRow.Item("Nummer"), Basis.ProgLog.Wichtigkeit.unkritisch)
                objLöschen.KopfNummer = tblRow.Item("Nummer")
                objLöschen.Löschen_AlleElemente()
                Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellWarenEin WHERE KopfNummer ='" & SqlText(tblRow.Item("Nummer")) & "'")
                Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellKopf WHERE Nummer ='" & SqlText(tblRow.Item("Nummer")) & "'")
                Vorgabewerte.SqlConnector.RunSql("DELETE FROM Bestellwesen_OÜ_Link WHERE KopfNummer ='" & SqlText(tblRow.Item("Nummer")) & "'")

            End If

        Next
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets the key used by the loaders and BestellungVorhanden. The parameterless constructor
    ''' leaves Nummer empty until a caller sets it.
    ''' </summary>
    Public Sub New(ByVal Nummer As String)
        Me.Nummer = Nummer
    End Sub

    ''' <summary>
    ''' Exchanges one order with the Warenkorb tables. The export writes a head, a delivery address
    ''' and one outgoing 'S' detail per element. WarenkorbMitBestellungVorgangAbgleichen reads the
    ''' incoming 'E' details of the basket in WarenkorbID back into the order's elements.
    ''' </summary>
    Public Class IDS
        ''' <summary>
        ''' Set by KopfSchreiben to the highest basket ID stored for the order number. The address,
        ''' detail and merge steps read it.
        ''' </summary>
        Public Property WarenkorbID As Integer
        Private KopfNummer As String = ""

        ''' <summary>
        ''' Writes the order head and its elements, ordered by LaufendeNummer, as a basket. Returns
        ''' False when the head is missing, the element query gave Nothing, writing the head failed
        ''' or an exception occurred. The head must be written first, because KopfSchreiben sets
        ''' WarenkorbID, which the address and detail rows reference.
        ''' </summary>
        Public Function Bestellung_EvrovanWarenkorbErzeugen(ByVal Bestellstatus As Integer) As Boolean
            Dim tblK As DataTable
            Dim tblD As DataTable
            Dim Gruppensql As String = ""
            ' This local shadows the WarenkorbID property. It is passed by reference to
            ' DetailsSchreiben and numbers the positions 1, 2, 3 in element order; the basket ID
            ' itself comes from the property.
            Dim WarenkorbID As Long = 0
            ' With the package quantity fixed at 1, each detail's Menge equals its
            ' Stueck_Bestellt.
            Dim Paketmenge As Double = 1
            Dim bemerkung As Boolean = False
            WarenkorbID = 0

            Try
                tblK = Vorgabewerte.SqlConnector.GetData("SELECT * From BestellKopf WHERE Nummer='" & SqlText(KopfNummer) & "'")

                tblD = Vorgabewerte.SqlConnector.GetData("SELECT * From BestellElemente WHERE KopfNummer='" & SqlText(KopfNummer) & "' Order By LaufendeNummer")
                Bestellung_EvrovanWarenkorbErzeugen = True
                If Not tblK Is Nothing AndAlso tblK.Rows.Count > 0 AndAlso Not tblD Is Nothing Then
                    If KopfSchreiben(tblK.Rows(0), Bestellstatus) Then
                        AdresseSchreiben(tblK.Rows(0))
                        For Each tblDRow As DataRow In tblD.Rows
                            DetailsSchreiben(tblDRow, WarenkorbID, Paketmenge)
                        Next

                    Else
                        Bestellung_EvrovanWarenkorbErzeugen = False
                    End If
                Else
                    Bestellung_EvrovanWarenkorbErzeugen = False
                End If
                tblD = Nothing
                tblK = Nothing

            Catch ex As Exception
                Bestellung_EvrovanWarenkorbErzeugen = False
                MsgBox(ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Writes the order's L_ address columns as one 'A' row of type Lieferadresse for the
        ''' current WarenkorbID. Errors are reported by message box and give False.
        ''' </summary>
        Private Function AdresseSchreiben(ByVal BestellKopfRow As DataRow) As Boolean
            Try
                AdresseSchreiben = False
                If Not BestellKopfRow Is Nothing Then
                    AdresseSchreiben = True
                    Dim SqlIns As New SqlShortInsert("Warenkorb_Adressen")
                    SqlIns.AddFeldWithValue("WarenkorbID", UtilInt.NZ(WarenkorbID))
                    SqlIns.AddFeldWithValue("Richtung", "A")
                    SqlIns.AddFeldWithValue("Art", "Lieferadresse")
                    SqlIns.AddFeldWithValue("AdressNr", BestellKopfRow.Item("L_KundenNummer"))
                    SqlIns.AddFeldWithValue("Name1", BestellKopfRow.Item("L_Name1"))
                    SqlIns.AddFeldWithValue("Name2", BestellKopfRow.Item("L_Name2"))
                    SqlIns.AddFeldWithValue("Name3", BestellKopfRow.Item("L_Name3"))
                    SqlIns.AddFeldWithValue("Strasse", BestellKopfRow.Item("L_Strasse"))
                    SqlIns.AddFeldWithValue("PLZ", BestellKopfRow.Item("L_PLZ"))
                    SqlIns.AddFeldWithValue("Ort", BestellKopfRow.Item("L_Ort"))
                    SqlIns.AddFeldWithValue("Land", BestellKopfRow.Item("L_Land"))

                    SqlIns.Execute()
                End If
            Catch ex As Exception
                AdresseSchreiben = False
                MsgBox("Adresse Schreiben:" & ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Writes one element as an outgoing 'S' detail. PosReferenznummer carries the element ID,
        ''' which the merge later uses to find the element again. SortId is LaufendeNummer formatted
        ''' to three digits, so 7 becomes 007. KurzText joins Text1 and Text2 with a slash, and EK
        ''' is sent as both offer and net price.
        ''' </summary>
        Private Function DetailsSchreiben(ByVal BestellElementeRow As DataRow, ByRef LfdNr As Integer, ByVal PaketMenge As Double) As Boolean
            Try
                DetailsSchreiben = False
                If Not BestellElementeRow Is Nothing Then
                    Dim SqlIn As New SqlShortInsert("Warenkorb_Details")
                    SqlIn.AddFeldWithValue("WarenkorbID", UtilInt.NZ(WarenkorbID))
                    SqlIn.AddFeldWithValue("Richtung", "S")
                    ' LfdNr is incremented before use, so a counter starting at 0 gives the first
                    ' position the number 1.
                    LfdNr += 1
                    SqlIn.AddFeldWithValue("LfdNrInWarenkorb", LfdNr)
                    SqlIn.AddFeldWithValue("SortId", Format(BestellElementeRow.Item("LaufendeNummer"), "000"))
                    SqlIn.AddFeldWithValue("PosReferenznummer", BestellElementeRow.Item("ID"))
                    SqlIn.AddFeldWithValue("UnterPosReferenznummer", "")
                    SqlIn.AddFeldWithValue("waehlbar", 1)
                    SqlIn.AddFeldWithValue("gewaehlt", UtilDouble.NZ(BestellElementeRow.Item("Bestellen")))
                    SqlIn.AddFeldWithValue("HKZ", UtilString.NZ(BestellElementeRow.Item("HKZ"), ""))
                    SqlIn.AddFeldWithValue("Bestellnummer", UtilString.NZ(BestellElementeRow.Item("BestellNummer"), ""))
                    SqlIn.AddFeldWithValue("Angebotspreis", UtilDouble.NZ(BestellElementeRow.Item("EK")))
                    SqlIn.AddFeldWithValue("Nettopreis", UtilDouble.NZ(BestellElementeRow.Item("EK")))
                    SqlIn.AddFeldWithValue("Einheit", UtilString.NZ(BestellElementeRow.Item("MengenEinheit"), ""))
                    SqlIn.AddFeldWithValue("AnzeigeMenge", UtilDouble.NZ(BestellElementeRow.Item("Stueck_Bestellt")))
                    ' Menge is the ordered quantity times PaketMenge, while AnzeigeMenge keeps the
                    ' plain ordered quantity.
                    SqlIn.AddFeldWithValue("Menge", UtilDouble.NZ(BestellElementeRow.Item("Stueck_Bestellt")) * PaketMenge)
                    SqlIn.AddFeldWithValue("LangText", UtilString.NZ(BestellElementeRow.Item("LangText"), ""))
                    SqlIn.AddFeldWithValue("KurzText", UtilString.NZ(BestellElementeRow.Item("Text1"), "") & "/" & UtilString.NZ(BestellElementeRow.Item("Text2"), ""))
                    SqlIn.AddFeldWithValue("FormatID", 0)
                    SqlIn.AddFeldWithValue("HStufe", 0)
                    SqlIn.AddFeldWithValue("OZ", "")
                    SqlIn.AddFeldWithValue("Mwst", 0)
                    SqlIn.AddFeldWithValue("HaendlerPositionsNr", "")
                    SqlIn.AddFeldWithValue("HaendlerUnterPositionsNr", "")
                    SqlIn.AddFeldWithValue("Hinweis", "")
                    SqlIn.AddFeldWithValue("Fehlercode", 0)
                    SqlIn.AddFeldWithValue("Fehlertext", "")
                    SqlIn.AddFeldWithValue("PreisBasis", 0)
                    SqlIn.AddFeldWithValue("ProzentZuAbschlag", 0)

                    SqlIn.Execute()
                End If
            Catch ex As Exception
                DetailsSchreiben = False
                MsgBox("Details schreiben:" & ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Writes the basket head for the order with origin B and the given status, carrying over
        ''' commission number and delivery date. The remaining fields start empty or zero.
        ''' </summary>
        Private Function KopfSchreiben(ByVal BestellKopfRow As DataRow, ByVal BestellStatus As Integer) As Boolean
            Try
                KopfSchreiben = False
                If Not BestellKopfRow Is Nothing Then
                    KopfSchreiben = True
                    Dim SqlIns As New SqlShortInsert("Warenkorb_Kopf")
                    SqlIns.AddFeldWithValue("VorgangNr", BestellKopfRow.Item("Nummer"))
                    SqlIns.AddFeldWithValue("Herkunft", "B")
                    SqlIns.AddFeldWithValue("VorgangStatus", UtilInt.NZ(BestellStatus, 0))
                    SqlIns.AddFeldWithValue("SessionID", "")
                    SqlIns.AddFeldWithValue("SonstKey", "")
                    SqlIns.AddFeldWithValue("RueckgabeKennzeichen", "")
                    SqlIns.AddFeldWithValue("Angebotsnummer", "")
                    SqlIns.AddFeldWithValue("Bestellnummer", "")
                    SqlIns.AddFeldWithValue("Auftragsbestaetigungsnummer", "")
                    SqlIns.AddFeldWithValue("Lieferwoche", 0)
                    SqlIns.AddFeldWithValue("LieferJahr", 0)
                    SqlIns.AddFeldWithValue("Versandart", "")
                    SqlIns.AddFeldWithValue("Zusatztext", "")
                    SqlIns.AddFeldWithValue("EmpfängerHKZ", "")
                    SqlIns.AddFeldWithValue("Kommission", UtilString.NZ(BestellKopfRow.Item("KommissionsNr")))
                    SqlIns.AddFeldWithValue("Lieferdatum", UtilDate.NZ(BestellKopfRow.Item("LieferDatum")))

                    SqlIns.Execute()
                End If
                ' The new basket's ID is taken as the largest WarenkorbID for this VorgangNr, so
                ' the insert just made must be the newest basket for that order number.
                WarenkorbID = Vorgabewerte.SqlConnector.DMax("WarenkorbID", "Warenkorb_kopf", "Vorgangnr='" & SqlText(BestellKopfRow.Item("Nummer")) & "'")
            Catch ex As Exception
                KopfSchreiben = False
                MsgBox("Kopf Schreiben:" & ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Merges the basket WarenkorbID into the order elements in three passes. Incoming
        ''' positions flagged PosLöschen delete their element. Chosen incoming positions with a
        ''' reference update their element. Incoming positions without a reference become new
        ''' elements. When sourceElemente is given, its loaded rows are changed and saved, so the
        ''' caller sees the result; otherwise the elements of the basket's VorgangNr are loaded
        ''' fresh.
        ''' </summary>
        Public Sub WarenkorbMitBestellungVorgangAbgleichen(Optional ByVal sourceElemente As clsDaten_BestellElemente_Anzeige = Nothing)
            Dim tblE As DataTable
            Dim tblE_Einheit As DataTable
            Dim preis As Double
            Dim Kurztext As String
            Dim TextBuffer(3) As String
            Dim ID As Integer = -1
            ' This local shadows the class field, and its value comes from the basket head rather
            ' than the constructor.
            Dim KopfNummer As String
            KopfNummer = Vorgabewerte.SqlConnector.DLookUp("VorgangNr", "Warenkorb_Kopf", "WarenkorbID=" & WarenkorbID)

            Dim ObjBestElementeAnzeige As clsDaten_BestellElemente_Anzeige
            If Not sourceElemente Is Nothing Then
                ObjBestElementeAnzeige = sourceElemente
            Else
                ObjBestElementeAnzeige = New clsDaten_BestellElemente_Anzeige(KopfNummer)
                ObjBestElementeAnzeige.Get_Bestellungen_Elemente()
            End If


            Dim HKZ As String = Vorgabewerte.SqlConnector.DLookUp("EmpfängerHKZ", "Warenkorb_Kopf", "WarenkorbID=" & WarenkorbID)
            tblE = Vorgabewerte.SqlConnector.GetData("SELECT PosReferenznummer From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND PosLöschen<>0")
            For Each row As DataRow In tblE.Rows
                ' PosReferenznummer holds the element ID written by DetailsSchreiben. An index of
                ' -1 means no loaded element has that ID, and the position is skipped.
                ID = ObjBestElementeAnzeige.GET_RowID_FromID(Val(row.Item("PosReferenznummer")))

                If ID > -1 Then
                    ObjBestElementeAnzeige.Rows(ID).Löschen()
                End If
            Next
            tblE = Nothing
            Dim BestStatus As String = ""
            tblE = Vorgabewerte.SqlConnector.GetData("SELECT PreisBasis, Kurztext,BestellNummer,Einheit, Menge, NettoPreis,PosReferenznummer From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND gewaehlt<>0  AND (isnull(PosReferenznummer,'')<>'')")
            If tblE.Rows.Count > 0 Then
                ' BestStatus acts only as a flag. A non-empty value, set when the basket came back
                ' marked Bestellung, makes each matched element Bestellt.
                If UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("RueckgabeKennzeichen", "Warenkorb_Kopf", "WarenkorbID=" & WarenkorbID), "") = "Bestellung" Then
                    BestStatus = "Bestellt = -1, "
                Else
                    BestStatus = ""
                End If
                For Each Row As DataRow In tblE.Rows
                    ID = ObjBestElementeAnzeige.GET_RowID_FromID(Val(Row.Item("PosReferenznummer")))

                    If ID > -1 Then
                        If BestStatus <> "" Then
                            ObjBestElementeAnzeige.Rows(ID).Bestellt = True
                        End If

                        ' Prices are given per PreisBasis units, so the net price is divided by
                        ' the basis; for example, 250 for a basis of 100 gives 2.5 per unit. A
                        ' basis that UtilInt.NumLeer reports as empty is replaced by 1 before the
                        ' division.
                        Dim MultiPreis As Integer = Val(UtilInt.NZ(Row.Item("PreisBasis"), 1))
                        If UtilInt.NumLeer(MultiPreis) Then MultiPreis = 1
                        preis = UtilDouble.NZ(Row.Item("NettoPreis")) / MultiPreis
                        Kurztext = UtilString.NZ(Row.Item("Kurztext"))

                        ' Text containing line feeds gets CR LF breaks; other text is wrapped by
                        ' FlattenString at 40 characters. Text1 to Text3 are then taken with
                        ' CutBeforeChar at CR LF and cut to 40 characters.
                        If InStr(Kurztext, vbLf, vbBinaryCompare) <> 0 Then
                            Kurztext = Kurztext.Replace(vbLf, Chr(13) & Chr(10))
                        Else
                            Kurztext = FlattenString(Kurztext, 40, vbCrLf, " ")
                        End If
                        ObjBestElementeAnzeige.Rows(ID).Text1 = UtilString.Left(CutBeforeChar(Kurztext, Chr(13) & Chr(10), "l"), 40)
                        ObjBestElementeAnzeige.Rows(ID).Text2 = UtilString.Left(CutBeforeChar(Kurztext, Chr(13) & Chr(10), "l"), 40)
                        ObjBestElementeAnzeige.Rows(ID).Text3 = UtilString.Left(CutBeforeChar(Kurztext, Chr(13) & Chr(10), "l"), 40)

                        ' Keeps at most the first four characters of the returned unit.
                        ObjBestElementeAnzeige.Rows(ID).MengenEinheit = UtilString.Left(UtilString.NZ(Row.Item("EINHEIT")), 4)
                        ObjBestElementeAnzeige.Rows(ID).BestellNummer = UtilString.NZ(Row.Item("BestellNummer"))
                        ObjBestElementeAnzeige.Rows(ID).Stueck_Bestellt = UtilDouble.NZ(Row.Item("Menge"))


                        ' Discount and factor are derived from list price Vk1 and net price. Vk1
                        ' 100 and price 80 give Rabatt 0.2 and Multi 1.25. When Vk1 or the price
                        ' is reported as empty, the value is set to 0 instead of dividing.
                        If Not UtilDouble.NumLeer(ObjBestElementeAnzeige.Rows(ID).Vk1) Then
                            ObjBestElementeAnzeige.Rows(ID).Rabatt = (ObjBestElementeAnzeige.Rows(ID).Vk1 - UtilDouble.NZ(preis, 0)) / ObjBestElementeAnzeige.Rows(ID).Vk1
                        Else
                            ObjBestElementeAnzeige.Rows(ID).Rabatt = 0
                        End If
                        ' Only the first discount carries the price difference, so Rabatt_2 and
                        ' Rabatt_3 are reset.
                        ObjBestElementeAnzeige.Rows(ID).Rabatt_2 = 0
                        ObjBestElementeAnzeige.Rows(ID).Rabatt_3 = 0

                        ObjBestElementeAnzeige.Rows(ID).Ek = preis

                        If Not UtilDouble.NumLeer(ObjBestElementeAnzeige.Rows(ID).Vk1) AndAlso Not UtilDouble.NumLeer(preis) Then
                            ObjBestElementeAnzeige.Rows(ID).Multi = ObjBestElementeAnzeige.Rows(ID).Vk1 / preis
                        Else
                            ObjBestElementeAnzeige.Rows(ID).Multi = 0
                        End If

                        ObjBestElementeAnzeige.Rows(ID).Speichern()
                    End If
                Next
            End If
            tblE = Nothing
            tblE_Einheit = Vorgabewerte.SqlConnector.GetData("Select Top 1 * FROm BestellElemente WHERE KopfNummer='" & SqlText(KopfNummer) & "'")


            ' Incoming positions without any reference have no element yet; each one is added as a
            ' new element with Kennziffer AP.
            tblE = Vorgabewerte.SqlConnector.GetData("SELECT * From Warenkorb_Details WHERE WarenkorbID=" & WarenkorbID & " AND Richtung='E' AND (PosReferenznummer IS Null OR isnull(PosReferenznummer,'')='')")
            Dim bestellt As Boolean = False
            If tblE.Rows.Count > 0 Then
                '''   Paket Auftrag

                If UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("RueckgabeKennzeichen", "Warenkorb_Kopf", "WarenkorbID=" & WarenkorbID), "") = "Bestellung" Then
                    bestellt = True
                End If
                For Each Row As DataRow In tblE.Rows
                    ObjBestElementeAnzeige.AddArtikel(True)
                    ' After AddArtikel(True) appends an element, the new row is located through
                    ' the collection's LaufendeNummer.
                    ID = ObjBestElementeAnzeige.GET_RowID_FromLaufendeNummer(ObjBestElementeAnzeige.LaufendeNummer)
                    ObjBestElementeAnzeige.Rows(ID).Kennziffer = "AP"
                    Dim MultiPreis As Integer = UtilInt.NZ(Row.Item("PreisBasis"), 1)
                    If UtilInt.NumLeer(MultiPreis) Then MultiPreis = 1
                    ' Vk1 and Vk2 take the offer price and Ek the net price, each per PreisBasis
                    ' unit. Rabatt is then (Vk1 - Ek) / Vk1, so offer 100 and net 75 give 0.25.
                    ObjBestElementeAnzeige.Rows(ID).Vk1 = UtilDouble.NZ(Row.Item("AngebotsPreis")) / MultiPreis
                    ObjBestElementeAnzeige.Rows(ID).Vk2 = UtilDouble.NZ(Row.Item("AngebotsPreis")) / MultiPreis
                    ObjBestElementeAnzeige.Rows(ID).Ek = UtilDouble.NZ(Row.Item("NettoPreis")) / MultiPreis
                    If UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Vk1, 0) <> 0 Then
                        ObjBestElementeAnzeige.Rows(ID).Rabatt = (UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Vk1, 0) - UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Ek, 0)) / UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Vk1, 0)
                    Else
                        ObjBestElementeAnzeige.Rows(ID).Rabatt = 0
                    End If
                    ObjBestElementeAnzeige.Rows(ID).Rabatt_2 = 0
                    ObjBestElementeAnzeige.Rows(ID).Rabatt_3 = 0
                    ' Multi is set only when the net price is non-zero; otherwise it keeps the
                    ' value the new element already had.
                    If UtilDouble.NZ(Row.Item("NettoPreis"), 0) <> 0 Then
                        ObjBestElementeAnzeige.Rows(ID).Multi = UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Vk1, 0) / UtilDouble.NZ(ObjBestElementeAnzeige.Rows(ID).Ek)
                    End If

                    ' The HKZ read from the basket head applies to every added element.
                    ObjBestElementeAnzeige.Rows(ID).HKZ = UtilString.NZ(HKZ)
                    ObjBestElementeAnzeige.Rows(ID).BestellNummer = UtilString.NZ(Row.Item("BestellNummer"))
                    ObjBestElementeAnzeige.Rows(ID).MengenEinheit = UtilString.NZ(Row.Item("EINHEIT"))
                    ' Stueck and Stueck_Bestellt both take the returned quantity, so Stueck minus
                    ' Stueck_Bestellt is 0 for these elements.
                    ObjBestElementeAnzeige.Rows(ID).Stueck = UtilDouble.NZ(Row.Item("Menge"))
                    ObjBestElementeAnzeige.Rows(ID).Stueck_Bestellt = UtilDouble.NZ(Row.Item("Menge"))

                    Dim Text As String = UtilString.NZ(Row.Item("Kurztext"))

                    If InStr(Text, vbLf, vbBinaryCompare) <> 0 Then
                        Text = Text.Replace(vbLf, Chr(13) & Chr(10))
                    Else
                        Text = FlattenString(Text, 40, vbCrLf, " ")
                    End If
                    Dim Text1 As String = ""
                    Dim Text2 As String = ""
                    Dim Text3 As String = ""
                    Text1 = UtilString.Left(CutBeforeChar(Text, Chr(13) & Chr(10), "l"), 40)
                    Text2 = UtilString.Left(CutBeforeChar(Text, Chr(13) & Chr(10), "l"), 40)
                    Text3 = UtilString.Left(CutBeforeChar(Text, Chr(13) & Chr(10), "l"), 40)
                    ObjBestElementeAnzeige.Rows(ID).Text1 = UtilString.NZ(Text1)
                    ObjBestElementeAnzeige.Rows(ID).Text2 = UtilString.NZ(Text2)
                    ObjBestElementeAnzeige.Rows(ID).Text3 = UtilString.NZ(Text3)
                    ObjBestElementeAnzeige.Rows(ID).Langtext = UtilString.NZ(Row.Item("Langtext"), "")
                    ' Each added element is marked Bestellen and, when the basket came back as
                    ' Bestellung, also Bestellt.
                    ObjBestElementeAnzeige.Rows(ID).Bestellen = True
                    If bestellt Then
                        ObjBestElementeAnzeige.Rows(ID).Bestellt = True
                    End If

                    ObjBestElementeAnzeige.Rows(ID).Speichern()
                Next
                ObjBestElementeAnzeige = Nothing

            End If
            tblE = Nothing
            tblE_Einheit = Nothing

        End Sub

        ''' <summary>
        ''' KopfNummer selects the order the export reads; the merge takes its order number from the
        ''' basket head instead.
        ''' </summary>
        Public Sub New(ByVal KopfNummer As String)
            Me.KopfNummer = KopfNummer
        End Sub

    End Class
End Class
