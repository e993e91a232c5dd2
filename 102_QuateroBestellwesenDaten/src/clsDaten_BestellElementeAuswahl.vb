' Two classes wrap the BestellElementeAuswahl table for the current ProgID. The display class
' loads positions into an observable collection of display rows and can set EingabeOK on every row
' by reflection. The main class reads positions in a chosen order, creates rows with a Sort key,
' resets order flags, reverses stock bookings on abort, builds a stock withdrawal table, and
' merges rows with equal HKZ and order number through the TMP table. In both classes the lazily
' created table adapter is handed to every row wrapper, and the collection behind Rows is cleared
' and refilled rather than replaced. ArtikelZusammenFassen depends on Lesen with Alle_OrderHKZ so
' that rows with the same HKZ and BestellNummer sit next to each other.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen

Public Class clsDaten_BestellElementeAuswahl_Anzeige

    ''' <summary>
    ''' Holds the table most recently fetched by Get_Positionen; its rows are handed to the display
    ''' row wrappers.
    ''' </summary>
    Private dt As BestellElementeAuswahl.BestellElementeAuswahlDataTable
    ''' <summary>
    ''' Created once in the constructor and then cleared and refilled, so anything bound to Rows
    ''' keeps the same instance.
    ''' </summary>
    Private objCol As ObservableCollection(Of clsDaten_BestellElementeAuswahl_Anzeige_Row)

    Private m_objTableAdapter As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter

    ''' <summary>
    ''' The adapter is created on first access, and that same instance goes to every row wrapper.
    ''' Setting it changes the adapter used by later loads.
    ''' </summary>
    Public Property objTableAdapter() As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(ByVal value As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property

    Private Art As Vorgabewerte.eArt

    ''' <summary>
    ''' Sets EingabeOK on every loaded row by reflection. A row whose type has no such property is
    ''' skipped without error, and nothing happens when no rows are loaded.
    ''' </summary>
    Public Sub BestellFlagSetzen(ByVal Ok As Boolean)
        For Each row As clsDaten_BestellElementeAuswahl_Anzeige_Row In Rows
            Dim prop As System.Reflection.PropertyInfo
            Dim t As Type = row.GetType
            Dim propName As String = ""
            propName = "EingabeOK"
            prop = t.GetProperty(propName)
            If prop IsNot Nothing Then
                prop.SetValue(row, Ok, Nothing)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Keeps the CollectionChanged handler from being attached more than once, because
    ''' Get_Positionen runs repeatedly on the same collection.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean
    ''' <summary>
    ''' Replaces the collection contents with the positions of the current ProgID. Each wrapper gets
    ''' the shared adapter plus KopfNummer and Art as they are at this moment, so set KopfNummer
    ''' before calling.
    ''' </summary>
    Public Sub Get_Positionen()
        dt = Nothing
        dt = objTableAdapter.GetPositionen(VorgabenVerwalten.globalVorgaben.ProgID)
        ' Clearing instead of creating a new collection keeps the instance exposed by Rows
        ' unchanged.
        objCol.Clear()
        For Each row As BestellElementeAuswahl.BestellElementeAuswahlRow In dt.Rows

            objCol.Add(New clsDaten_BestellElementeAuswahl_Anzeige_Row(row, objTableAdapter, KopfNummer, Art))

        Next
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Passed to each display row built by Get_Positionen; changing it later does not update rows
    ''' that are already loaded.
    ''' </summary>
    Public Property KopfNummer() As String = ""
    ''' <summary>
    ''' The collection must exist before Get_Positionen or Rows is used, which is why it is created
    ''' here.
    ''' </summary>
    Public Sub New(ByVal Art As Vorgabewerte.eArt)
        objCol = New ObservableCollection(Of clsDaten_BestellElementeAuswahl_Anzeige_Row)
        Me.Art = Vorgabewerte.eArt.Bestellung
    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Returns the live collection, so callers see each refill done by Get_Positionen.
    ''' </summary>
    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_BestellElementeAuswahl_Anzeige_Row)
        Get
            Return objCol
        End Get
    End Property
End Class


Public Class clsDaten_BestellElementeAuswahl

    ''' <summary>
    ''' Chooses the query Lesen runs: Alle loads every position, Einen loads the position matching
    ''' Sort, and Alle_OrderHKZ loads them grouped by HKZ and order number.
    ''' </summary>
    Public Enum eLeseArt
        Alle = 1
        Einen = 2
        'Alles Sortiert nach Hauptlieferant, Hersteller, Kennziffer... erst, danach den Rest
        Alle_OrderHKZ = 3
        Einer_OK = 4

    End Enum

    ''' <summary>
    ''' Position key read by Lesen with Einen and advanced by Neu.
    ''' </summary>
    Public Property Sort() As String

    Private HandlerGesetzt As Boolean

    Private m_objTableAdapter As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
    Public Property objTableAdapter() As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(ByVal value As BestellElementeAuswahlTableAdapters.BestellElementeAuswahlTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property

    Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

    Private objCol As ObservableCollection(Of clsDaten_BestellElementeAuswahl_Row)
    Private dt As BestellElementeAuswahl.BestellElementeAuswahlDataTable

    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_BestellElementeAuswahl_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' Staging table used by ArtikelZusammenFassen; it is created lazily on first access.
    ''' </summary>
    Private m_objBestellElementeAuswahlTMP As clsDaten_BestellElementeAuswahlTMP
    Private BeimSpeichern As Boolean

    Public Property objBestellElementeAuswahltmp() As clsDaten_BestellElementeAuswahlTMP
        Get
            If m_objBestellElementeAuswahlTMP Is Nothing Then
                m_objBestellElementeAuswahlTMP = New clsDaten_BestellElementeAuswahlTMP
            End If
            Return m_objBestellElementeAuswahlTMP
        End Get
        Set(ByVal value As clsDaten_BestellElementeAuswahlTMP)
            m_objBestellElementeAuswahlTMP = value
        End Set
    End Property

    ''' <summary>
    ''' Doubles single quotes so a value can be placed inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    Public Function LagerMengenVorhanden() As Boolean
        ' True when at least one row of the current ProgID has LagerMenge above zero; a null count
        ' is treated as 0.
        Return UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("LagerMenge", "BestellElementeAuswahl", "LagerMenge>0 AND ProgID='" & SqlText(VorgabenVerwalten.globalVorgaben.ProgID) & "'")) > 0
    End Function

    ''' <summary>
    ''' Copies each public property of Source except Row into Target by name through Set_Property.
    ''' Nulls become "", 0, 0 and False for String, Double, Int32/Int16 and Boolean; values of other
    ''' types pass unchanged. Any exception is shown in a message box, and copying stops at that
    ''' property.
    ''' </summary>
    Private Sub ArtZusammenSchreiben(ByRef Target As clsDaten_BestellElementeAuswahlTMP_Row, ByVal Source As clsDaten_BestellElementeAuswahl_Row)
        Dim t As Type = Source.GetType
        Try
            For Each prop As System.Reflection.PropertyInfo In t.GetProperties
                If prop.Name = "Row" Then
                Else
                    If prop.PropertyType.Name = "String" Then
                        Target.Set_Property(prop.Name, UtilString.NZ(prop.GetValue(Source, Nothing), ""))
                    ElseIf prop.PropertyType.Name = "Double" Then
                        Target.Set_Property(prop.Name, UtilDouble.NZ(prop.GetValue(Source, Nothing), 0))
                    ElseIf prop.PropertyType.Name = "Int32" Or prop.PropertyType.Name = "Int16" Then
                        Target.Set_Property(prop.Name, UtilInt.NZ(prop.GetValue(Source, Nothing), 0))
                    ElseIf prop.PropertyType.Name = "Boolean" Then
                        Target.Set_Property(prop.Name, UtilBool.NZ(prop.GetValue(Source, Nothing), False))
                    Else
                        Target.Set_Property(prop.Name, prop.GetValue(Source, Nothing))
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Merges rows that share trimmed HKZ and BestellNummer. The TMP table is emptied, rows are
    ''' read grouped, and each group's first row is copied into a new TMP row that keeps its Sort.
    ''' The group's Stueck and LagerMenge are summed into that row. Finally the ProgID's positions
    ''' are replaced by the TMP rows, and TMP is emptied.
    ''' </summary>
    Public Sub ArtikelZusammenFassen()
        'BestellElementeAuswahlTMP löschen
        objBestellElementeAuswahltmp.Löschen()
        Dim ZaehlerI As Integer = 0

        Dim StueckSumme, LagerMengeSumme As Double
        StueckSumme = 0
        LagerMengeSumme = 0
        'Artikel dürfen nun vermischt kommen, wenn die Projekte Kennziffern überschreiben
        'Deshalb nicht über 2 mal alles durchlaufen, sondern gleich nach Sort
        'Wenn HKZ/Bestellnummer - Gruppe zuende, dann nach Sort gehen, erster in die *TMP
        Lesen(eLeseArt.Alle_OrderHKZ)


        ' With no rows read, BestellElementeAuswahl is left untouched.
        If Rows.Count > 0 Then

            'gibt es einen Haupt/Nebenartikel ist immer DER in die TMP , der unter sort aufgelistet und verarbeitet wurde
            'Also alle sind gleich, addieren, Sortierung nach Sort, ersten nehmen

            'Ja, immer ohne Filter drüberlaufen

            While Rows.Count > ZaehlerI
                ' A row with empty HKZ or BestellNummer cannot be grouped, so it is copied alone
                ' under its own Sort without summing.
                If UtilString.IsStringLeer(Rows(ZaehlerI).HKZ) Or UtilString.IsStringLeer(Rows(ZaehlerI).BestellNummer) Then
                    'leere Sätze durchgehen und physikalisch nummern belassen unter Sort neu aufsetzen
                    'diese nicht mit waren addieren, wenn 2x dann ist einer doppelt
                    objBestellElementeAuswahltmp.Sort = Rows(ZaehlerI).Sort
                    objBestellElementeAuswahltmp.Neu()
                    Dim tmpRow As clsDaten_BestellElementeAuswahlTMP_Row = objBestellElementeAuswahltmp.Rows(0)
                    ArtZusammenSchreiben(tmpRow, Rows(ZaehlerI))
                    ' The filled row is written back into the TMP collection before it is saved.
                    objBestellElementeAuswahltmp.Rows(0) = tmpRow
                    objBestellElementeAuswahltmp.Rows(0).Speichern()
                    '1. Satz eintragen, der Rest auch bei gleicher Bestellnummer und Hkz sind Haupt/Nebenartikel in jedem Fall die bei Sort aufgetretenen  Entscheidung s.o.
                    ZaehlerI += 1
                Else
                    ' Group key made of trimmed HKZ followed by trimmed BestellNummer; HKZ "AB "
                    ' and BestellNummer "123" give "AB123".
                    Dim HauptNebenText As String = Rows(ZaehlerI).HKZ.Trim & Rows(ZaehlerI).BestellNummer.Trim
                    objBestellElementeAuswahltmp.Sort = Rows(ZaehlerI).Sort
                    objBestellElementeAuswahltmp.Neu()
                    Dim tmpRow As clsDaten_BestellElementeAuswahlTMP_Row = objBestellElementeAuswahltmp.Rows(0)
                    ArtZusammenSchreiben(tmpRow, Rows(ZaehlerI))
                    objBestellElementeAuswahltmp.Rows(0) = tmpRow
                    ' The loop runs at least once, so the first row is always counted. It stops at
                    ' the end of Rows or at the first row with a different key. Three rows keyed
                    ' AB123 with Stueck 2, 3 and 0 give StueckSumme 5.
                    Do
                        LagerMengeSumme += UtilDouble.NZ(Rows(ZaehlerI).LagerMenge, 0)
                        StueckSumme += UtilDouble.NZ(Rows(ZaehlerI).Stueck, 0)
                        'Sort bleibt
                        ZaehlerI += 1
                    Loop While Rows.Count > ZaehlerI AndAlso HauptNebenText = Rows(ZaehlerI).HKZ.Trim & Rows(ZaehlerI).BestellNummer.Trim
                    ' When both sums are 0, the summed values are neither written nor saved here.
                    If StueckSumme = 0 And LagerMengeSumme = 0 Then

                    Else
                        objBestellElementeAuswahltmp.Rows(0).Stueck = StueckSumme
                        objBestellElementeAuswahltmp.Rows(0).LagerMenge = LagerMengeSumme
                        ' Stueck_Bestellt starts out equal to the summed Stueck.
                        objBestellElementeAuswahltmp.Rows(0).Stueck_Bestellt = StueckSumme
                        objBestellElementeAuswahltmp.Rows(0).Speichern()
                    End If
                    ' Reset so the next group starts from zero.
                    StueckSumme = 0
                    LagerMengeSumme = 0
                End If
            End While

            Dim type As Type
            ' The column list comes from the property names of a TMP row, so those names must
            ' exist as columns in both tables. Properties Sort, HKZ and Row produce "Sort, HKZ".
            type = objBestellElementeAuswahltmp.Rows(0).GetType

            Dim txtDateFields = ""

            For Each prop As Reflection.PropertyInfo In type.GetProperties
                If prop.Name <> "Row" Then
                    txtDateFields = txtDateFields & prop.Name & ", "
                End If
            Next
            ' Trim removes the trailing space, then Left drops the final comma.
            txtDateFields = txtDateFields.Trim
            txtDateFields = UtilString.Left(txtDateFields, Len(txtDateFields) - 1)
            ' These run in order: delete the current positions, copy the merged TMP rows back,
            ' then empty TMP for this ProgID.
            Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellElementeAuswahl Where ProgID='" & SqlText(VorgabenVerwalten.globalVorgaben.ProgID) & "'")
            Vorgabewerte.SqlConnector.RunSql("INSERT INTO BestellElementeAuswahl(" & txtDateFields & ") SELECT " & txtDateFields & " FROM BestellElementeAuswahlTMP Where ProgID='" & SqlText(VorgabenVerwalten.globalVorgaben.ProgID) & "'")
            Vorgabewerte.SqlConnector.RunSql("DELETE FROM BestellElementeAuswahlTmp Where ProgID='" & SqlText(VorgabenVerwalten.globalVorgaben.ProgID) & "'")
        End If

    End Sub

    ''' <summary>
    ''' Sets Bestellen to False and saves each row currently in Rows; rows not loaded by Lesen are
    ''' not touched.
    ''' </summary>
    Public Sub AllePositionenBestellenAufFalseSetzen()
        For Each Zeile As clsDaten_BestellElementeAuswahl_Row In Rows
            Zeile.Bestellen = False
            Zeile.Speichern()
        Next
    End Sub

    ''' <summary>
    ''' Fills Rows from the query ZugriffsArt selects for the current ProgID, with Einen using the
    ''' Sort property. The collection is cleared first, so earlier wrappers are removed from it.
    ''' </summary>
    Public Sub Lesen(ByVal ZugriffsArt As eLeseArt)
        dt = Nothing

        If ZugriffsArt = eLeseArt.Alle Then
            dt = objTableAdapter.GetPositionen(VorgabenVerwalten.globalVorgaben.ProgID)
        ElseIf ZugriffsArt = eLeseArt.Einen Then
            dt = objTableAdapter.GetPositionenBy_Sort(VorgabenVerwalten.globalVorgaben.ProgID, Sort)
        ElseIf ZugriffsArt = eLeseArt.Alle_OrderHKZ Then
            dt = objTableAdapter.GetPositionen_OrderHKZ_Bestellnummer(VorgabenVerwalten.globalVorgaben.ProgID)
        End If

        objCol.Clear()
        For Each row As BestellElementeAuswahl.BestellElementeAuswahlRow In dt.Rows

            objCol.Add(New clsDaten_BestellElementeAuswahl_Row(row, objTableAdapter))

        Next
        ' The handler is attached only on the first read.
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub
    Public Sub Bestellung_Abbruch_LagerBuchungRückgängig()
        'Erst mal feststellen, ob vorher gebucht wurde
        'Dann gegenbuchen

        If (VorgabenVerwalten.globalVorgaben.BeiBestandGleichBuchen AndAlso LagerMengenVorhanden()) Then
            Lesen(eLeseArt.Alle)
            For Each Zeile As clsDaten_BestellElementeAuswahl_Row In Rows
                If Not Zeile.LagerMenge = 0 Then
                    Dim objbuch As New Lager.Buchen(True)
                    objbuch.BuchMenge = Zeile.LagerMenge * -1
                    objbuch.VerkaufAddieren = True
                    objbuch.BuchungsArt = Lager.Buchen.BuchArt.Abgang
                    objbuch.HKZ = Zeile.HKZ
                    objbuch.BestellNr = Zeile.BestellNummer
                    objbuch.ArtikelID = Zeile.ArtikelIdent
                    objbuch.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager
                    objbuch.Kommission = "Bestellung Abbruch: "
                    objbuch.AbgangsOrt = "Bestellung"
                    objbuch.Buchen(False)
                End If
            Next
        End If

    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1 Then
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1 Then

        End If
    End Sub

    ''' <summary>
    ''' Returns positions of the current ProgID with LagerMenge above zero, joined to their
    ''' LagerKopf entry in the main store. The given Druckbereich is quote-doubled and added as a
    ''' constant first column.
    ''' </summary>
    Public Function Get_LagerEntnahme_DT(ByVal Druckbereich As String) As DataTable
        'sich die SQL über die Kopfbez vom Bestellkopf zu holen löst leider kein Problem, da immer nur eine Best. bearbeitet wird
        Dim s As String = "Select '" & SqlText(Druckbereich) & "' as Druckbereich,  BestellElementeAuswahl.Sort, BestellElementeAuswahl.MatchCode" & _
", BestellElementeAuswahl.ArtikelNummer, BestellElementeAuswahl.HKZ, BestellElementeAuswahl.Bezeichnung" & _
", BestellElementeAuswahl.BestellNummer, BestellElementeAuswahl.Text1, BestellElementeAuswahl.Text2" & _
", BestellElementeAuswahl.Text3, BestellElementeAuswahl.Langtext, BestellElementeAuswahl.Ek" & _
", BestellElementeAuswahl.Vk1, BestellElementeAuswahl.Vk2, BestellElementeAuswahl.Multi" & _
", BestellElementeAuswahl.Rabatt, BestellElementeAuswahl.Stueck, BestellElementeAuswahl.LohnMinuten" & _
", BestellElementeAuswahl.Kennziffer, BestellElementeAuswahl.VonPos, BestellElementeAuswahl.BisPos" & _
", BestellElementeAuswahl.Paket, BestellElementeAuswahl.Kopieren, BestellElementeAuswahl.Gedruckt" & _
", BestellElementeAuswahl.Verarbeitet, BestellElementeAuswahl.Mwst, BestellElementeAuswahl.Ware_Gekommen" & _
", BestellElementeAuswahl.MengenEinheit, BestellElementeAuswahl.LieferMenge, BestellElementeAuswahl.LieferDatum" & _
", BestellElementeAuswahl.PreisPer, BestellElementeAuswahl.Stueck_Bestellt, BestellElementeAuswahl.Bestellen" & _
", BestellElementeAuswahl.ArtikelIdent, BestellElementeAuswahl.Geliefert, BestellElementeAuswahl.AlternativeArtikelNr" & _
", BestellElementeAuswahl.Bestellt, BestellElementeAuswahl.PosAusProjekt, BestellElementeAuswahl.PositionsNummer" & _
", BestellElementeAuswahl.OK, BestellElementeAuswahl.LagerMenge, LagerKopf.Lagernummer" & _
", LagerKopf.[Lagerfach Nr], BestellElementeAuswahl.ProgID" & vbCrLf & _
"                            From BestellElementeAuswahl LEFT Join LagerKopf On BestellElementeAuswahl.ArtikelIdent = LagerKopf.ArtikelIdent " & vbCrLf & _
"                            Where(((BestellElementeAuswahl.LagerMenge) > 0) And ((LagerKopf.Lagernummer) = " & Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager & ") And ((BestellElementeAuswahl.ProgID) = " & VorgabenVerwalten.globalVorgaben.ProgID & "));"
        Return Vorgabewerte.SqlConnector.GetData(s)
    End Function
    ''' <summary>
    ''' Mit oder Ohne Hochzählen neuer Satz
    ''' </summary>
    ''' <param name="SortHochzählen"></param>
    ''' <remarks></remarks>
    Public Sub Neu(Optional ByVal SortHochzählen As Boolean = True)
        ' Builds a row and stores it right away for the current ProgID, then makes it the only
        ' entry of Rows. If Sort is empty, the highest stored Sort is incremented, or "0001" is
        ' used when none exists. Otherwise Sort is incremented only when SortHochzählen is True.
        Dim dtL As New BestellElementeAuswahl.BestellElementeAuswahlDataTable
        Dim rowL As BestellElementeAuswahl.BestellElementeAuswahlRow = dtL.NewRow
        If UtilString.IsStringLeer(Sort) Then
            Sort = UtilString.NZ(objTableAdapter.Get_MaxSort(VorgabenVerwalten.globalVorgaben.ProgID))
            If UtilString.IsStringLeer(Sort) Then
                Sort = "0001"
            Else
                Sort = UtilString.IncString(Sort)
            End If
        Else
            If SortHochzählen Then
                Sort = UtilString.IncString(Sort)
            End If
        End If
        rowL.Sort = Sort


        rowL.ProgID = VorgabenVerwalten.globalVorgaben.ProgID
        dtL.AddBestellElementeAuswahlRow(rowL)
        ' Update writes the row to the database before it is wrapped.
        objTableAdapter.Update(dtL)
        objCol.Clear()
        objCol.Add(New clsDaten_BestellElementeAuswahl_Row(rowL, objTableAdapter))

    End Sub
    Public Sub New()
        ' The collection must exist before Lesen, Neu or Rows is used.
        objCol = New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Row)

    End Sub
    ''' <summary>
    ''' Presets Sort, which Lesen with Einen reads; Neu advances it by default.
    ''' </summary>
    Public Sub New(ByVal Sort As String)
        objCol = New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Row)

        Me.Sort = Sort
    End Sub
End Class
