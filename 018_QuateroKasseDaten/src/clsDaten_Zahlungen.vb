' Keeps the payment rows of one receipt, identified by KassenNr and BelegNr, as an observable
' collection of clsDaten_Zahlung_Row wrappers over a KassenzahlungenDataTable, and adds database
' queries, copying, reversal, zeroing and tamper-check routines. Get_Zahlung fills dtZahlungen and
' the collection, then hooks ItemsCollectionChanged once, so that adding a single wrapper later
' writes its row into the table and saves it. NeueZahlung relies on that path and needs a prior
' Get_Zahlung, which the two-argument constructor performs. Kopieren, Storno and both GoBD
' routines use their own table adapters and read the rows straight from the database, not from the
' collection. GoBD_Daten_Schreiben stores a key built from each row's amounts, and
' GoBD_Daten_Prüfen later passes the same fields to CheckData.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Data
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports System.Collections.Specialized
Imports Belletra.POS
Imports Quatero.Basis.Datenbank

Public Class clsDaten_Zahlungen
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' Together with BelegNr, this is the key for every adapter query and for the SQL in
    ''' UpdateVorgang_AbschlussBuchung.
    ''' </summary>
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer

    Public Event CollectionChanged As NotifyCollectionChangedEventHandler


    ''' <summary>
    ''' Created lazily by TableAdapterSetzen_Zahlung. The count and sum functions below use it
    ''' without calling that method, so after the parameterless constructor they need Get_Zahlung or
    ''' NeueZahlung to have run first.
    ''' </summary>
    Public objZahlungenTableAdapter As KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
    Private objColZahlungen As ObservableCollection(Of clsDaten_Zahlung_Row)
    Private dtZahlungen As KassenZahlungen.KassenzahlungenDataTable
    ''' <summary>
    ''' Makes sure the CollectionChanged handler is attached only once, however often Get_Zahlung
    ''' reloads.
    ''' </summary>
    Private Property ZahlungHandlerGesetzt As Boolean
    Private BeimSpeichern As Boolean
    Private m_AktuelleZeile As Integer


    ''' <summary>
    ''' Setzt den TableAdapter, sofern dieser noch nicht gesetzt ist
    ''' </summary>
    Private Sub TableAdapterSetzen_Zahlung()

        If (objZahlungenTableAdapter Is Nothing) Then
            objZahlungenTableAdapter = New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter()
        End If

    End Sub
    Public Property AktuelleZeile As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(value As Integer)
            ' NZ with default 0 turns an empty value into row 0 before the change is announced.
            m_AktuelleZeile = UtilInt.NZ(value, 0)
            PropertyChanged("AktuelleZeile")
        End Set
    End Property


    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_Zahlung_Row)
        Get
            Return objColZahlungen
        End Get
    End Property

    ''' <summary>
    ''' Wird benötigt, wenn der Vorgang als Collection verwendet wird (DataGrid)
    ''' In dem Fall kann die Datenbank direkt beschrieben werden.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ItemsCollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

        ' Exactly one added item means one new wrapper. Its row goes into dtZahlungen and is saved
        ' at once, which is how NeueZahlung's row reaches the database.
        If (e.NewItems IsNot Nothing) AndAlso (e.NewItems.Count = 1) Then
            Dim Zahlung As clsDaten_Zahlung_Row

            Zahlung = TryCast(e.NewItems(0), clsDaten_Zahlung_Row)

            If Zahlung IsNot Nothing Then
                dtZahlungen.AddKassenzahlungenRow(Zahlung.Row)
                Zahlung.Speichern(Nothing, False)
            End If
        ElseIf (e.OldItems IsNot Nothing) AndAlso (e.OldItems.Count = 1) Then

            Dim objVorgang As clsDaten_Vorgänge_Row

            ' A single removed item is deleted through Löschen only when it casts to
            ' clsDaten_Vorgänge_Row with a row that is not already marked Deleted, so a row is
            ' never deleted twice.
            objVorgang = TryCast(e.OldItems(0), clsDaten_Vorgänge_Row)

            If (objVorgang IsNot Nothing) AndAlso (objVorgang.Row IsNot Nothing) AndAlso (objVorgang.Row.RowState <> DataRowState.Deleted) Then

                objVorgang.Löschen()


            End If

        Else
            ' Multiple items have changed. You get here if you clear the collection.

        End If

    End Sub

    ''' <summary>
    ''' Pürft ob noch eine Summe zu verteilen ist
    ''' </summary>
    ''' <returns></returns>

    Public Function SummeAllerZahlungen() As Boolean

        ' Returns True when the database sum of handover amounts for this receipt is non-zero. A
        ' null sum counts as 0 and gives False.
        Return (UtilDouble.NZ(Me.objZahlungenTableAdapter.Get_SummeÜbergabe_Beleg(KassenNr, BelegNr), 0) <> 0)

    End Function

    Public Function AnzahlZahlungenEinesBelegs() As Integer

        Return UtilInt.NZ(Me.objZahlungenTableAdapter.AnzahlZahlungen(KassenNr, BelegNr), 0)

    End Function

    ''' <summary>
    ''' Prüft, ob bei diesem Beleg mehr als eine Zahlung gemacht wurde
    ''' </summary>
    ''' <returns></returns>

    Public Function MehrereZahlungenVorhanden() As Boolean
        ' A null count becomes 0, so a receipt with no payments or a single payment gives False.
        Return UtilInt.NZ(Me.objZahlungenTableAdapter.AnzahlZahlungen(KassenNr, BelegNr), 0) > 1
    End Function


    Public Sub AlleZahlungenBelegLöschen()

        ' Clear raises a Reset event that the handler ignores, so the database rows are removed
        ' only by DeleteAlleZahlungen. Get_Zahlung then reloads the emptied receipt.
        objColZahlungen.Clear()

        Me.objZahlungenTableAdapter.DeleteAlleZahlungen(KassenNr, BelegNr)
        Get_Zahlung()

    End Sub

    Public Function Get_GesamtZahlungEinesBeleges() As Double

        objColZahlungen.Clear()

        ' The database total is rounded to two decimal places. The collection is emptied
        ' beforehand, but dtZahlungen is left as it is.
        Return UtilDouble.SetNachkomma(Me.objZahlungenTableAdapter.Get_GesamteZahlung_EinesBelegs(KassenNr, BelegNr).Value, 2)

    End Function

    ''' <summary>
    ''' Kopieren von Zahlungen
    ''' </summary>
    ''' <param name="KassenNr"></param>
    ''' <param name="BelegNr"></param>
    ''' <param name="AufKasse"></param>
    ''' <returns></returns>
    Public Function Kopieren(KassenNr As Integer, BelegNr As Integer, AufKasse As Integer, NeueBelegNr As Integer, Optional ZahlArtWechsel As clsDaten_Belege.ZahlartWechsel = Nothing) As Boolean

        ' Each payment row of the source receipt is copied field by field into a new row, which is
        ' then moved to AufKasse and NeueBelegNr. The parameters hide the KassenNr and BelegNr
        ' properties, and the local adapter hides the field.
        Try

            Dim objZahlungenTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
            Dim objNeueZahlungTable As KassenZahlungen.KassenzahlungenDataTable
            Dim objNeueZahlung As KassenZahlungen.KassenzahlungenRow
            Dim objAlteZahlungTable As DataTable
            Dim objAlteZahlung As KassenZahlungen.KassenzahlungenRow
            Dim objColumn As DataColumn


            objNeueZahlungTable = New KassenZahlungen.KassenzahlungenDataTable

            objAlteZahlungTable = objZahlungenTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)

            For Each objAlteZahlung In objAlteZahlungTable.Rows
                objNeueZahlung = objNeueZahlungTable.NewRow

                For Each objColumn In objAlteZahlungTable.Columns
                    ' Zeitmarke is never copied and stays unset on the new row.
                    If objColumn.ColumnName = "Zeitmarke" Then Continue For

                    ' Values whose text form is empty are skipped, so those columns keep the new
                    ' table's defaults.
                    If UtilString.NZ(objAlteZahlung(objColumn.ColumnName)) = "" Then Continue For

                    objNeueZahlung(objColumn.ColumnName) = objAlteZahlung(objColumn.ColumnName)
                Next

                objNeueZahlung.BelegNr = NeueBelegNr
                objNeueZahlung.KassenNr = AufKasse

                ' The payment type is replaced only when a ZahlartWechsel is given and its
                ' ZahlartWechseln flag is set.
                If ZahlArtWechsel IsNot Nothing AndAlso ZahlArtWechsel.ZahlartWechseln Then
                    objNeueZahlung.ZahlungsArt = ZahlArtWechsel.NeueZahlart
                End If

                objNeueZahlungTable.AddKassenzahlungenRow(objNeueZahlung)
                ' Update runs after each added row. Rows saved in earlier passes are unchanged, so
                ' each call inserts just the newest row. If an error occurs mid-way, rows already
                ' inserted stay in the database and the method returns False.
                objZahlungenTableAdapter.Update(objNeueZahlungTable)

            Next


            Return True

        Catch ex As Exception

            MsgBox(ex.ToString)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Both GoBD routines fill the structure through this method, so the key written and the data
    ''' checked come from the same four fields: BelegNr, ÜbergabeBetrag, ZahlungsBetrag and Skonto.
    ''' </summary>
    Private Sub CryptStruSetzen(ByRef objCryptDaten As GoBD_Tools.GoBD_Strukt, r As KassenZahlungen.KassenzahlungenRow)

        objCryptDaten.BelegID = UtilInt.NZ(r.BelegNr)
        objCryptDaten.Preis = UtilDouble.NZ(r.ÜbergabeBetrag)
        objCryptDaten.Gesamt = UtilDouble.NZ(r.ZahlungsBetrag)
        objCryptDaten.Skonto = UtilDouble.NZ(r.Skonto)

    End Sub


    ''' <summary>
    ''' Prüft die gespeicherten GoBD Daten
    ''' Gibt die Daten zurück, Prüfprotokoll gilt für den ganzen Beleg
    ''' </summary>
    ''' <param name="Output_Prüfprotokoll"></param>
    ''' <returns></returns>
    Public Function GoBD_Daten_Prüfen(ByRef Output_Prüfprotokoll As String) As Double

        ' Sums ZahlungsBetrag over all stored rows of the receipt and checks each row against the
        ' key read from DSGVO_Daten. For example, rows of 10.00 and 5.50 return 15.5. On an
        ' exception, Nothing returns 0.
        Try

            Dim objZahlungenTable As DataTable
            Dim objZahlungenTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
            Dim objGoBDTool As New GoBD_Tools
            ' One structure is reused for every row. CryptStruSetzen overwrites all four of its
            ' fields on each pass.
            Dim objGoBDStru As New GoBD_Tools.GoBD_Strukt
            Dim strPrüfProtokoll As String
            Dim blnAlleOk As Boolean
            Dim Summe As Double


            Summe = 0

            objZahlungenTable = objZahlungenTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)

            For Each objZahlung As KassenZahlungen.KassenzahlungenRow In objZahlungenTable.Rows

                Summe += UtilDouble.NZ(objZahlung.ZahlungsBetrag)

                CryptStruSetzen(objGoBDStru, objZahlung)

                strPrüfProtokoll = UtilString.NZ(objGoBDTool.CheckData(objGoBDStru, objGoBDTool.Get_UncryptKey(objZahlung.DSGVO_Daten)))

                ' A non-empty check result is labelled with register, receipt and LfdNr, then
                ' shown, logged as very critical and appended to Output_Prüfprotokoll. The output
                ' is appended to, never reset, so the caller sets its starting text.
                If Not UtilString.IsStringLeer(strPrüfProtokoll) Then
                    strPrüfProtokoll = "Kasse_Zahlung:" & objZahlung.KassenNr.ToString & ";BelegNr:" & objZahlung.BelegNr.ToString & ";LfdNr:" & objZahlung.LfdNr.ToString & " Mögliche Manipulation gefunden: " & strPrüfProtokoll
                    EvrovanWpfMsgBox.Show(Nothing,
                                       Nothing,
                                       strPrüfProtokoll,
                                       "Mögliche Belegmanipulation gefunden",
                                       "OK",
                                       Nothing)
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse,
                                    strPrüfProtokoll,
                                    ProgLog.Wichtigkeit.sehr_kritisch)

                    blnAlleOk = False

                    Output_Prüfprotokoll = Output_Prüfprotokoll & strPrüfProtokoll

                End If

            Next

            Return Summe

        Catch ex As Exception

            MsgBox(ex.ToString)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Die Zahlungsdaten des Beleges werden in einen Prüfstring gepackt und verschlüsselt gespeichert
    ''' (um am Ende prüfen zu können, ob ein Vorgang irgendwie manipuliert wurde)
    ''' </summary>
    ''' <returns></returns>
    Public Function GoBD_Daten_Schreiben() As Boolean

        Try

            Dim objZahlungenTable As DataTable
            Dim objZahlungenTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
            Dim objGoBDTool As New GoBD_Tools
            Dim objGoBDStru As New GoBD_Tools.GoBD_Strukt


            objZahlungenTable = objZahlungenTableAdapter.GetDataBy_BelegNr(KassenNr, BelegNr)

            For Each objZahlung As KassenZahlungen.KassenzahlungenRow In objZahlungenTable.Rows

                CryptStruSetzen(objGoBDStru, objZahlung)

                ' The key for each row is written into the KassenZahlungen table, addressed by
                ' KassenNr, BelegNr and LfdNr of that row.
                DiverseFunktionen.DSGVO_FeldInTabelle_Schreiben("KassenZahlungen", objZahlung.KassenNr, objZahlung.BelegNr, objZahlung.LfdNr, objGoBDTool.GetCryptKey(objGoBDStru))

            Next

            Return True

        Catch ex As Exception

            MsgBox(ex.ToString)
            Return False

        End Try

    End Function


    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="KassenNr"></param>
    ''' <param name="StornoBelegNr"></param>
    ''' <param name="NeueBelegNr">
    ''' Nummer der Bank/ bzw. des korrigierten Beleges der auf dem Drucker ausgegeben werden muss
    ''' </param>
    ''' <param name="NurRückgabe"></param>
    ''' <returns></returns>
    Public Function Storno(KassenNr As Integer, StornoBelegNr As Integer, NeueBelegNr As Integer, Optional NurRückgabe As Boolean = False) As Boolean

        ' Copies every payment of StornoBelegNr to NeueBelegNr on the same register and negates
        ' the amounts. For example, ZahlungsBetrag 20, ÜbergabeBetrag 50 and RückgabeBetrag 30
        ' become -20, -50 and -30.
        Try
            Dim objZahlungenTable As DataTable
            Dim objZahlungenTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
            Dim objNeueZahlung As KassenZahlungen.KassenzahlungenRow
            Dim objNeueZahlungTable As New KassenZahlungen.KassenzahlungenDataTable
            Dim objAlteZahlung As KassenZahlungen.KassenzahlungenRow

            objZahlungenTable = objZahlungenTableAdapter.GetDataBy_BelegNr(KassenNr, StornoBelegNr)  'Ermittele alle Zahlungen der Originalnummer

            For Each objAlteZahlung In objZahlungenTable.Rows

                objNeueZahlung = objNeueZahlungTable.NewRow

                For Each objColumn As DataColumn In objZahlungenTable.Columns

                    If objColumn.ColumnName = "Zeitmarke" Then Continue For

                    If UtilString.NZ(objAlteZahlung(objColumn.ColumnName)) = "" Then Continue For

                    objNeueZahlung(objColumn.ColumnName) = objAlteZahlung(objColumn.ColumnName)

                Next

                '-----------------------
                'Alle Beträge neg. verrechnen
                '----------------------
                objNeueZahlung.ZahlungsBetrag = UtilDouble.NZ(objNeueZahlung.ZahlungsBetrag, 0) * -1
                objNeueZahlung.ÜbergabeBetrag = UtilDouble.NZ(objNeueZahlung.ÜbergabeBetrag, 0) * -1
                objNeueZahlung.RückgabeBetrag = UtilDouble.NZ(objNeueZahlung.RückgabeBetrag, 0) * -1

                ' A normal reversal keeps the copied date and is marked Storno. With NurRückgabe
                ' it is marked Rückgabe and dated now.
                If Not NurRückgabe Then
                    objNeueZahlung.Bemerkung = "Storno"
                Else
                    objNeueZahlung.Bemerkung = "Rückgabe"
                    objNeueZahlung.Datum = Now()
                End If

                objNeueZahlung.BelegNr = NeueBelegNr
                objNeueZahlung.KassenNr = KassenNr
                objNeueZahlungTable.AddKassenzahlungenRow(objNeueZahlung)
                ' As in Kopieren, each Update inserts only the row just added. The prompts below
                ' come after the row is already saved.
                objZahlungenTableAdapter.Update(objNeueZahlungTable)

                Select Case objNeueZahlung.ZahlungsArt

                    ' For these payment types, the terminal reversal is offered only when EasyZVT
                    ' is installed and configured for register printing, and only when the row
                    ' carries an EasyZVT receipt number. Plain And evaluates both settings.
                    Case 2, 3, 8, 9

                        If VorgabenVerwalten.globalVorgaben.EasyZVT_Installiert And VorgabenVerwalten.globalVorgaben.EasyZVT_Konf_KasseDruck Then

                            If UtilString.NZ(objNeueZahlung.Easyzvt_BelegNr, "") <> "" Then

                                If EvrovanWpfMsgBox.Show("ZahlungStorno", "Storno", "Soll die elektronische Zahlung über das EC Cash Gerät storniert werden?", "Storno EC", "Storno am EC-Gerät starten", "Storno nur im System durchführen") = MsgBoxResult.Yes Then

                                    Dim objEasy As New EasyZVT
                                    objEasy.Funktion = EasyZVT.eFunktion.Storno
                                    ' The terminal gets the already negated amount. A receipt
                                    ' number that is not numeric makes CInt throw, and the method
                                    ' returns False after the row is written.
                                    objEasy.BelegNr = CInt(objNeueZahlung.Easyzvt_BelegNr)
                                    objEasy.ZahlungsBetrag = objNeueZahlung.ZahlungsBetrag
                                    objEasy.StarteStorno()

                                End If

                            End If

                        End If

                End Select

                ' The warning appears once for every reversed row whose type is not Inkasso_Bar.
                If objNeueZahlung.ZahlungsArt <> Vorgabewerte.eZahlungsArten.Inkasso_Bar Then

                    Dim objZahlungsArt As Vorgabewerte.eZahlungsArten
                    objZahlungsArt = objNeueZahlung.ZahlungsArt

                    EvrovanWpfMsgBox.Show("ZahlungStorno",
                                       "Storno",
                                       "Achtung - die Zahlungsart dieses Beleges ist nicht bar. Die Auszahlung muss in der gleichen Zahlungart stattfinden",
                                       "Zahlungsart des Belges:" & objZahlungsArt.ToString(),
                                       "OK"
                                       )

                End If

            Next


            Return True

        Catch ex As Exception

            MsgBox(ex.ToString)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' The new row comes from dtZahlungen, so Get_Zahlung must have run. The row is not added to
    ''' the table here. Inserting the wrapper at position 0 raises the single-item event that adds
    ''' and saves it.
    ''' </summary>
    Public Sub NeueZahlung(Optional BelegDatum As Date = Nothing, Optional DefaultZahlArtVerwenden As Boolean = False)

        Dim objZahlungRow As KassenZahlungen.KassenzahlungenRow

        TableAdapterSetzen_Zahlung()

        objZahlungRow = dtZahlungen.NewRow
        objZahlungRow.KassenNr = KassenNr
        objZahlungRow.BelegNr = BelegNr

        Dim objZahlung As New Zahlung

        objZahlung.KassenNr = KassenNr
        objZahlung.BelegNr = BelegNr

        objZahlung.KeyFelderSetzen(objZahlungRow, DefaultZahlArtVerwenden)

        ' An omitted BelegDatum is Date's default value, so only an explicitly passed date
        ' overrides what KeyFelderSetzen left in Datum.
        If BelegDatum <> Nothing Then
            objZahlungRow.Datum = BelegDatum
        End If

        objColZahlungen.Insert(0, New clsDaten_Zahlung_Row(r:=objZahlungRow, objZahlungenTableAdapter:=objZahlungenTableAdapter))

    End Sub


    ''' <summary>
    ''' Geht alle Zahlungen eines Beleges durch und setzt diese auf 0 (Vorgang erledigen)
    ''' </summary>
    Public Sub ZahlungAufNullSetzen(Optional objBelege As clsDaten_Belege = Nothing)

        ' Every loaded payment gets its three amounts set to 0 and is saved. Because i starts at
        ' 1, only the second row passes True to Speichern. Three rows give False, True, False.
        If Me.Rows IsNot Nothing And Me.Rows.Count > 0 Then

            Dim i As Integer

            i = 1

            For Each objZahlung As clsDaten_Zahlung_Row In Me.Rows

                objZahlung.RückgabeBetrag = 0
                objZahlung.ZahlungsBetrag = 0
                objZahlung.ÜbergabeBetrag = 0

                objZahlung.Speichern(objBelege, i = 2)

                i += 1

            Next

        End If

    End Sub


    ''' <summary>
    ''' Setzt die Abschöpfung des letzten Vorgangs (Abschöpfung steht immer auf erste Zahlung)
    ''' </summary>
    ''' <param name="Abschöpfung"></param>
    Public Sub UpdateVorgang_AbschlussBuchung(Abschöpfung As Double)

        ' The same value is written to ZahlungsBetrag and ÜbergabeBetrag of every row of the
        ' receipt, since the WHERE clause does not filter on LfdNr. CStr formats by culture, so
        ' ReplaceKomma is applied before the text enters the SQL.
        Vorgabewerte.SqlConnector.RunSql("Update KassenZahlungen Set ZahlungsBetrag=" & UtilString.ReplaceKomma(CStr(Abschöpfung)) & ", ÜbergabeBetrag=" & UtilString.ReplaceKomma(CStr(Abschöpfung)) & " WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr)

    End Sub

    Public Sub Get_Zahlung()

        TableAdapterSetzen_Zahlung()

        dtZahlungen = Nothing
        dtZahlungen = Me.objZahlungenTableAdapter.GetDataBy_BelegNr(Me.KassenNr, Me.BelegNr)
        ' The sort applies only to DefaultView. The loop below walks dtZahlungen.Rows, so the
        ' collection follows the table's own order.
        dtZahlungen.DefaultView.Sort = "LfdNr"

        objColZahlungen.Clear()

        For Each dr As KassenZahlungen.KassenzahlungenRow In dtZahlungen.Rows
            objColZahlungen.Add(New clsDaten_Zahlung_Row(r:=dr, objZahlungenTableAdapter:=objZahlungenTableAdapter))
        Next

        'Event setzen für Neuberechnung
        If Not ZahlungHandlerGesetzt Then
            ' The handler is attached after the initial Adds, so loading the existing rows does
            ' not write them back through ItemsCollectionChanged.
            AddHandler objColZahlungen.CollectionChanged, AddressOf ItemsCollectionChanged
            ZahlungHandlerGesetzt = True
        End If

    End Sub

    ''' <summary>
    ''' Leaves the adapter and dtZahlungen unset. KassenNr, BelegNr and Get_Zahlung must follow
    ''' before rows or queries are used.
    ''' </summary>
    Public Sub New()

        ZahlungHandlerGesetzt = False
        objColZahlungen = New ObservableCollection(Of clsDaten_Zahlung_Row)

    End Sub

    ''' <summary>
    ''' Loads the receipt's payments straight away, which also sets up the adapter and the
    ''' collection handler.
    ''' </summary>
    Public Sub New(KassenNr As Integer, BelegNr As Integer)

        ZahlungHandlerGesetzt = False

        objColZahlungen = New ObservableCollection(Of clsDaten_Zahlung_Row)

        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr

        Get_Zahlung()

    End Sub

    ''' <summary>
    ''' The interface event is private under another name. The public PropertyChanged sub is the
    ''' only way code raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
