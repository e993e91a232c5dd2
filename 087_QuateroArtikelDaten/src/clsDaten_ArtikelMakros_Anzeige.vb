' Shows the lines of one article macro, identified by HKZ and MakroNummer, as an observable
' collection of display rows and writes changes to them back through a typed table adapter. The
' load methods fill a data table, wrap each row, and attach the CollectionChanged handler only
' after filling. The beimLaden flag keeps the handler from treating loaded rows as new. Later
' single adds to the collection create, initialise and save a data row, and single removals delete
' the stored line. Price and labour sums are computed on demand from the rows and announced
' through SummenAkt, which also copies the gross sum to the parent form's header row.
Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports System.Collections.Specialized
Imports System.Data
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Partial Public Class clsDaten_ArtikelMakros_Anzeige
    Inherits clsDaten_ArtikelMakros
    Implements INotifyPropertyChanged

    Sub New()
        Init()
    End Sub
    ''' <summary>
    ''' CInt narrows the Long; a value outside the Integer range throws an OverflowException.
    ''' </summary>
    Sub New(ByVal ID As Long)

        Init()
        Me.ID = CInt(ID)
    End Sub
    Sub New(ByVal parentForm As Object)

        Init()
        Me.parentForm = parentForm
    End Sub
    ''' <summary>
    ''' HKZ and MakroNummer must be set before Get_Elemente because the query filters on them.
    ''' parentForm is assigned after the load, so the SummenAkt at the end of that load does not
    ''' reach the parent header.
    ''' </summary>
    Sub New(ByVal HKZ As String, ByVal MakroNummer As String, ByVal parentForm As Object)

        Init()
        Me.HKZ = HKZ
        Me.MakroNummer = MakroNummer
        Get_Elemente()
        Me.parentForm = parentForm

    End Sub

#Region " INotifyPropertyChanged "
    ''' <summary>
    ''' The event is private but implements the interface event, so bound clients subscribe through
    ''' INotifyPropertyChanged. Code inside the class raises it through PropertyChanged(Name).
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region

    Dim m_BestellNrFocusSetzen As Boolean

    ''' <summary>
    ''' Every set raises a change notification, even when the value stays the same.
    ''' </summary>
    Property BestellNrFocusSetzen() As Boolean
        Get
            Return m_BestellNrFocusSetzen
        End Get
        Set(value As Boolean)
            m_BestellNrFocusSetzen = value
            PropertyChanged("BestellNrFocusSetzen")
        End Set
    End Property


    Dim m_objclsDaten_ArtikelMakros As clsDaten_ArtikelMakros
    ''' <summary>
    ''' Created on first read for the HKZ and MakroNummer current at that moment. Later changes to
    ''' those keys do not recreate it, so AddArtikel copies them in before each use.
    ''' </summary>
    Private Property objclsDaten_ArtikelMakros() As clsDaten_ArtikelMakros
        Get
            If m_objclsDaten_ArtikelMakros Is Nothing Then
                m_objclsDaten_ArtikelMakros = New clsDaten_ArtikelMakros(HKZ, MakroNummer)
            End If
            Return m_objclsDaten_ArtikelMakros
        End Get
        Set(ByVal value As clsDaten_ArtikelMakros)
            m_objclsDaten_ArtikelMakros = value
            PropertyChanged("objclsDaten_ArtikelMakros")

        End Set
    End Property
    ''' <summary>
    ''' Set by the ID constructor and by ItemsCollectionChanged from each added item;
    ''' ArtikelVorhanden queries with it.
    ''' </summary>
    Property ID As Integer

    Public objclsUIMakroBearbeitung
    Dim m_objTableAdapter As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter

    ''' <summary>
    ''' Created on first use and handed to every display row built here, so all rows share one
    ''' adapter instance.
    ''' </summary>
    Private Property objTableAdapter() As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter
            End If
            Return m_objTableAdapter
        End Get
        Set(ByVal value As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property

    ''' <summary>
    ''' Assigned only by the two load methods; ItemsCollectionChanged creates and adds rows through
    ''' it, so adds need a prior load.
    ''' </summary>
    Dim dt As ArtikelMakros.ArtikelMakrosDataTable

    ''' <summary>
    ''' Sums Menge times VK over all rows and treats a missing value as 0; for example, rows (2,
    ''' 10.5) and (3, empty) give 21.
    ''' </summary>
    ReadOnly Property Summe_Brutto() As Double
        Get
            Dim Summe As Double = 0
            If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
                For Each Zeile As clsDaten_ArtikelMakros_Row_Anzeige In Rows
                    Summe = Summe + UtilDouble.NZ(Zeile.Menge, 0) * UtilDouble.NZ(Zeile.VK, 0)
                Next
            End If
            Return Summe
        End Get
    End Property

    ''' <summary>
    ''' Rows never returns Nothing, because objCol is created at declaration.
    ''' </summary>
    ReadOnly Property ElementeVorhanden() As Boolean
        Get
            ElementeVorhanden = Rows.Count > 0
        End Get
    End Property


    ''' <summary>
    ''' Reads the shared clipboard's entry count; bindings only see a new value after
    ''' ZwischenAblageAkt raises the notification.
    ''' </summary>
    ReadOnly Property ZwischenAblageGefüllt() As Boolean
        Get
            ZwischenAblageGefüllt = clsArtikelMakroZwischenablage.EvrovanClipboard.Ablagen.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Skips rows marked EingabeLohnminuten_Ignorieren. Manual minutes win when present. Otherwise,
    ''' with the global option "Eigen" (compared case-insensitively under Option Compare Text), own
    ''' minutes are used with LohnMinuten as fallback; with any other option the order is reversed.
    ''' Example: Menge 2, no manual value, own 15, catalogue 10 gives 30 with "Eigen" and 20
    ''' otherwise.
    ''' </summary>
    ReadOnly Property Summe_Lohn() As Double
        Get
            Dim Summe As Double = 0
            If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
                For Each Zeile As clsDaten_ArtikelMakros_Row_Anzeige In Rows
                    Dim dblLohnZeit As Double = 0
                    If Zeile.EingabeLohnminuten_Ignorieren = False Then
                        If UtilDouble.NumLeer(Zeile.LohnMinuten_Manuell) Then
                            If VorgabenVerwalten.globalVorgaben.AUFTR_VorgabeMinutenWahl = "Eigen" Then
                                If UtilDouble.NumLeer(Zeile.EigeneLohnMinuten) Then
                                    dblLohnZeit = UtilDouble.NZ(Zeile.LohnMinuten, 0)
                                Else
                                    dblLohnZeit = UtilDouble.NZ(Zeile.EigeneLohnMinuten, 0)
                                End If
                            Else
                                If UtilDouble.NumLeer(Zeile.LohnMinuten) Then
                                    dblLohnZeit = UtilDouble.NZ(Zeile.EigeneLohnMinuten, 0)
                                Else
                                    dblLohnZeit = UtilDouble.NZ(Zeile.LohnMinuten, 0)
                                End If

                            End If
                        Else
                            dblLohnZeit = UtilDouble.NZ(Zeile.LohnMinuten_Manuell, 0)
                        End If

                        Summe = Summe + UtilDouble.NZ(Zeile.Menge, 0) * UtilDouble.NZ(dblLohnZeit, 0)
                    End If

                Next
            End If
            Return Summe
        End Get
    End Property

    ''' <summary>
    ''' parentForm is late-bound Object. The header price is written only while the collection has
    ''' rows, so emptying the macro leaves the last header price in place.
    ''' </summary>
    Sub SummenAkt()
        PropertyChanged("Summe_Brutto")
        PropertyChanged("Summe_Lohn")
        If parentForm IsNot Nothing AndAlso parentForm.objMakroKopf IsNot Nothing AndAlso
        parentForm.objMakroKopf.Aktzeile IsNot Nothing AndAlso objCol IsNot Nothing AndAlso objCol.Count > 0 Then
            parentForm.objMakroKopf.Aktzeile.GesamtPreis = Summe_Brutto
        End If

    End Sub
    Dim parentForm As Object
    Dim objCol As New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)

    ''' <summary>
    ''' Guards against attaching ItemsCollectionChanged twice when a load runs again; a second
    ''' subscription would persist each add and removal twice.
    ''' </summary>
    Private Property HandlerGesetzt As Boolean

    Shadows ReadOnly Property Rows As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)
        Get
            Return objCol
        End Get
    End Property

    Dim m_SelectedItemInTabelle As clsDaten_ArtikelMakros_Row_Anzeige

    Property SelectedItemInTabelle() As clsDaten_ArtikelMakros_Row_Anzeige
        Get
            Return m_SelectedItemInTabelle
        End Get
        Set(value As clsDaten_ArtikelMakros_Row_Anzeige)
            m_SelectedItemInTabelle = value
            PropertyChanged("SelectedItemInTabelle")
        End Set
    End Property

    Dim m_SelectedItemList As Object
    ''' <summary>
    ''' Expects a late-bound list with count and an indexer. A non-empty value makes its first entry
    ''' AktZeile and then runs RowSelektieren; Nothing or an empty list only stores the value.
    ''' </summary>
    Property SelectedItemList() As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            m_SelectedItemList = value
            If value IsNot Nothing _
            AndAlso value.count > 0 Then
                AktZeile = TryCast(value(0), clsDaten_ArtikelMakros_Row_Anzeige)
                RowSelektieren()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Requires AktZeile to be set. Copies the article keys into it, sets quantity 1 and marker
    ''' "L", saves, and refreshes the sums.
    ''' </summary>
    Sub SatzBesetzen(ByVal objArtikelDaten As Object)
        AktZeile.Haendler = objArtikelDaten.HKZ
        AktZeile.ArtikelNr = objArtikelDaten.BestellNr
        AktZeile.Kennziffer = objArtikelDaten.Regie_PositionsKennung
        AktZeile.EingabeMenge = 1
        AktZeile.Ident = objArtikelDaten.ArtikelID
        AktZeile.SetMerker = "L"
        AktZeile.Speichern()
        SummenAkt()
    End Sub

    ''' <summary>
    ''' Acts only when rows exist. It reloads the article data after saving, and SummenAkt runs
    ''' again because that reload may change the prices.
    ''' </summary>
    Sub ReadFromArtikelSuche(ByVal objArtikelDaten As Object)

        If Rows IsNot Nothing AndAlso Rows.Count > 0 Then

            SatzBesetzen(objArtikelDaten.ArtikelSatz)

            AktZeile.ArtikelDatenLesen()
            SummenAkt()
        End If


    End Sub
    Dim m_AktZeile As clsDaten_ArtikelMakros_Row_Anzeige
    ''' <summary>
    ''' Each assignment reloads the new row's article data through ArtikelDatenLesen.
    ''' </summary>
    Property AktZeile() As clsDaten_ArtikelMakros_Row_Anzeige
        Get
            Return m_AktZeile
        End Get
        Set(ByVal value As clsDaten_ArtikelMakros_Row_Anzeige)
            m_AktZeile = value
            PropertyChanged("AktZeile")
            If AktZeile IsNot Nothing Then
                AktZeile.ArtikelDatenLesen()
            End If


        End Set
    End Property
    ''' <summary>
    ''' Clear raises a Reset event that carries no OldItems, so ItemsCollectionChanged deletes
    ''' nothing in the database.
    ''' </summary>
    Sub colLöschen()
        objCol.Clear()
    End Sub

    Private Shadows Sub HandlerSetzen()
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    Sub ZwischenAblageAkt()

        PropertyChanged("ZwischenAblageGefüllt")
    End Sub

    Private Function ArtikelVorhanden() As Boolean

        Return objTableAdapter.IstArtikelVorhanden(ID) > 0
    End Function
    Dim LöschenAktiv As Boolean = False
    ''' <summary>
    ''' Public so callers can also fill the collection without the handler treating the added rows
    ''' as inserts.
    ''' </summary>
    Public beimLaden As Boolean = False

    ''' <summary>
    ''' Handles only single-item events. Because the add branch is tested first, a Replace or Move
    ''' event, which carries one new and one old item, is treated only as an add. Items whose ID is
    ''' set and already found by ArtikelVorhanden are taken as stored and skipped.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
        If beimLaden = False Then
            System.Diagnostics.Debug.Print("ItemsCollectionChanged")

            If Not (e.NewItems Is Nothing) AndAlso e.NewItems.Count = 1 AndAlso BeimEinfügen = False Then
                Dim o As clsDaten_ArtikelMakros_Row_Anzeige = TryCast(e.NewItems(0), clsDaten_ArtikelMakros_Row_Anzeige)
                If o IsNot Nothing Then
                    ID = o.ID
                    If Not UtilInt.NumLeer(ID) AndAlso ArtikelVorhanden() Then
                        Exit Sub
                    End If
                    ' The temporary display row only supplies a fresh data row from dt, which the
                    ' incoming item then takes over.
                    Dim newRow As ArtikelMakros.ArtikelMakrosRow = dt.NewArtikelMakrosRow
                    Dim newDataRow As New clsDaten_ArtikelMakros_Row_Anzeige(newRow, Me, objTableAdapter)
                    o.objclsDaten_ArtikelMakros_Anzeige = Me
                    o.objTableAdapter = objTableAdapter
                    o.Row = newDataRow.Row

                    Dim objDataClass As New clsDaten_ArtikelMakros(HKZ, MakroNummer)

                    o.Row.MakroNummer = MakroNummer
                    o.Row.HKZ = HKZ
                    ' The line number and defaults are set before the row is added to dt, and
                    ' Speichern runs only once the row belongs to the table.
                    objDataClass.ZeilenNummerBesetzen(o.Row.ZeilenNummer)
                    objDataClass.NeuenSatzInit(o.Row)
                    dt.AddArtikelMakrosRow(o.Row)
                    o.Speichern()
                    SummenAkt()
                End If
            ElseIf Not (e.OldItems Is Nothing) AndAlso e.OldItems.Count = 1 Then
                Dim o As clsDaten_ArtikelMakros_Row_Anzeige = TryCast(e.OldItems(0), clsDaten_ArtikelMakros_Row_Anzeige)

                If o IsNot Nothing AndAlso
                o.Row IsNot Nothing AndAlso
                o.Row.RowState <> DataRowState.Deleted AndAlso
                o.NichtAusDbLöschen = False Then
                    o.Löschen()
                    SummenAkt()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like Get_Elemente but fills from GetData_FehlendeArtikel instead of a single macro.
    ''' beimLaden spans the Clear, the adds and the jump to the first row, so none of these reach
    ''' the database.
    ''' </summary>
    Sub Get_MakrosMitFehlendenArtikeln()

        dt = objTableAdapter.GetData_FehlendeArtikel()
        beimLaden = True
        ' This and the second Debug.Print(Now) bracket the load time in debug output.
        System.Diagnostics.Debug.Print(Now)

        objCol.Clear()

        For Each r As ArtikelMakros.ArtikelMakrosRow In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakros_Row_Anzeige(r, Me, objTableAdapter))

        Next
        If objCol.Count > 0 Then
            SpringeInZeile(objCol(0), False)
        End If
        beimLaden = False

        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
        System.Diagnostics.Debug.Print(Now)
        SummenAkt()

    End Sub
    ''' <summary>
    ''' Loads the lines of the current HKZ and MakroNummer. The flag, handler and sum steps follow
    ''' the same order as Get_MakrosMitFehlendenArtikeln.
    ''' </summary>
    Sub Get_Elemente()

        dt = objTableAdapter.GetBy_HKZ_Nummer(HKZ, MakroNummer)
        beimLaden = True
        System.Diagnostics.Debug.Print(Now)

        objCol.Clear()

        For Each r As ArtikelMakros.ArtikelMakrosRow In dt.Rows
            objCol.Add(New clsDaten_ArtikelMakros_Row_Anzeige(r, Me, objTableAdapter))

        Next
        If objCol.Count > 0 Then
            SpringeInZeile(objCol(0), False)
        End If
        beimLaden = False

        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
        System.Diagnostics.Debug.Print(Now)
        SummenAkt()

    End Sub

    ''' <summary>
    ''' Has two modes. With AktuelleZeile, the values from r are copied into that display row and
    ''' saved. Without it, a new record is written through the late-bound SqlUpdate. Any exception
    ''' is shown in a message box and swallowed.
    ''' </summary>
    Private Sub MakroSQLDatenAufbereiten(ByVal SqlUpdate As Object, ByVal r As DataRow, Optional ByVal AktuelleZeile As clsDaten_ArtikelMakros_Row_Anzeige = Nothing)

        Try
            If AktuelleZeile IsNot Nothing Then
                With AktuelleZeile
                    .SetMerker = "L"
                    .MatchCode = r("Matchcode").ToString
                    .EingabeArtikelNr = r("Bestellnr").ToString
                    ' ReplaceKomma runs before NZ, so a decimal comma in Menge becomes a parseable
                    ' number.
                    .EingabeMenge = UtilDouble.NZ(UtilString.ReplaceKomma(r("Menge").ToString))
                    .Ident = UtilInt.NZ(r("Nummer").ToString)
                    .Haendler = r("HKZ").ToString
                    .VKZ = UtilInt.NZ(r("VKz").ToString)
                    .VKz_String = r("VKz_String").ToString
                    .Kennziffer = r("Kennziffer").ToString
                    .VonPos = UtilInt.NZ(r("VonPos").ToString)
                    .BisPos = UtilInt.NZ(r("BisPos").ToString)
                    .ArtikelNichtOK = False

                    .Speichern()
                End With
                PropertyChanged("AktuelleZeile")


            Else
                ZeilenNummer = ZeilenNummer + 1
                SqlUpdate.AddFeldWithValue("HKZ", HKZ)
                SqlUpdate.AddFeldWithValue("MakroNummer", MakroNummer)
                SqlUpdate.AddFeldWithValue("ZeilenNummer", ZeilenNummer)
                SqlUpdate.AddFeldWithValue("SetMerker", "L")
                SqlUpdate.AddFeldWithValue("Matchcode", r("Matchcode").ToString)
                SqlUpdate.AddFeldWithValue("ArtikelNr", r("Bestellnr").ToString)
                SqlUpdate.AddFeldWithValue("Menge", UtilString.ReplaceKomma(r("Menge").ToString))

                SqlUpdate.AddFeldWithValue("Ident", r("Nummer").ToString)
                SqlUpdate.AddFeldWithValue("Haendler", r("HKZ").ToString)
                SqlUpdate.AddFeldWithValue("VKz", r("VKz").ToString)
                SqlUpdate.AddFeldWithValue("VKz_String", r("VKz_String").ToString)

                SqlUpdate.AddFeldWithValue("Kennziffer", r("Kennziffer").ToString)
                SqlUpdate.AddFeldWithValue("VonPos", r("VonPos").ToString)
                SqlUpdate.AddFeldWithValue("BisPos", r("BisPos").ToString)
                SqlUpdate.Execute()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing without a current row; WartungsModus is passed through unchanged.
    ''' </summary>
    Sub Artikel_UGS_Datei_Einlesen_AktZeile(Optional WartungsModus As Boolean = False)
        If AktZeile IsNot Nothing Then
            AusArtikelUGSInMakro_AktZeile(WartungsModus)
        End If
    End Sub

    ''' <summary>
    ''' The helper object creates the data row; adding the wrapper to objCol then raises
    ''' ItemsCollectionChanged. Returns False after showing the error when anything throws.
    ''' </summary>
    Function AddArtikel(Optional ByVal VorgabeZeilenNummer As Integer = 0, Optional ByVal ManuellerArtikel As Boolean = False, Optional ByVal LeerzeileAnlegen As Boolean = False) As Boolean
        Try
            objclsDaten_ArtikelMakros.HKZ = HKZ
            objclsDaten_ArtikelMakros.MakroNummer = MakroNummer
            Dim newDataRow As ArtikelMakros.ArtikelMakrosRow = objclsDaten_ArtikelMakros.AddArtikel(VorgabeZeilenNummer, ManuellerArtikel, LeerzeileAnlegen)
            objCol.Add(New clsDaten_ArtikelMakros_Row_Anzeige(newDataRow, Me, objTableAdapter))
            ' Writing into SelectedItemList changes that list only and does not run the property
            ' setter, so AktZeile is not reassigned here. SelectedItemInTabelle is the path used
            ' when no row was created or no list exists.
            If newDataRow IsNot Nothing AndAlso SelectedItemList IsNot Nothing Then
                If SelectedItemList.count = 0 Then
                    SelectedItemList.Add(objCol(objCol.Count - 1))
                Else
                    SelectedItemList(0) = objCol(objCol.Count - 1)
                End If
            Else
                SelectedItemInTabelle = objCol(objCol.Count - 1)
            End If

            If newDataRow IsNot Nothing Then
                ZeilenNummer = newDataRow.ZeilenNummer
            Else
                ' With no data row created, the number falls back to the last index, for example 4
                ' for five items.
                ZeilenNummer = objCol.Count - 1
            End If
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    Sub AlleElemente_AnzeigeUpdate()
        For Each o As clsDaten_ArtikelMakros_Row_Anzeige In objCol
            o.AlleProptertiesUpdate()
        Next
    End Sub
    ''' <summary>
    ''' Renumbers in collection order and saves each row, so stored numbers 3, 7, 9 become 1, 2, 3.
    ''' </summary>
    Sub ZeilenNummern_Reorg()

        Dim i As Integer = 1
        For Each Zeile As clsDaten_ArtikelMakros_Row_Anzeige In objCol
            Zeile.ZeilenNummer = i
            Zeile.Speichern()
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Deletes each element's stored line, while the items themselves stay in objCol.
    ''' </summary>
    Sub AlleEĺementeLöschen()
        For Each Element As clsDaten_ArtikelMakros_Row_Anzeige In objCol
            Element.Löschen()
        Next
    End Sub

    Public Enum eRichtung
        Rauf = 1
        Runter = 2
    End Enum
    Private Sub Init()

    End Sub

    ''' <summary>
    ''' When True, ItemsCollectionChanged does not persist single-item adds.
    ''' </summary>
    Private BeimEinfügen As Boolean

End Class
