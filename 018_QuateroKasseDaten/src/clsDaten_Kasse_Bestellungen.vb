' Keeps a cash register's orders as an observable list of row wrappers over a typed
' Kasse_Bestellungen table, and writes new orders to the database. Get_Bestellungen loads the
' table through the shared, lazily created table adapter and subscribes ItemsCollectionChanged to
' the list once. ArtikelBestellen builds a row from the public fields and inserts its wrapper,
' which that handler then adds to the table and saves. The two BestellDatenVorhanden functions run
' count queries and leave the count in BestellteMenge.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse

Public Class clsDaten_Kasse_Bestellungen
    Implements INotifyPropertyChanged
#Region " Daten "
    ''' <summary>
    ''' The default 1 is replaced by the constructor argument; the value filters
    ''' BestellDatenVorhanden_Kasse and is copied into new order rows.
    ''' </summary>
    Public Property KassenNr As Integer = 1
    Public Property HKZ As String = ""
    Public Property BestellNr As String = ""
    Public Property ArtikelIdent As Integer = 0
    Public Property Menge As Double = 1

    ''' <summary>
    ''' Set once ItemsCollectionChanged is attached, so repeated Get_Bestellungen calls do not
    ''' subscribe it again and run it twice per change.
    ''' </summary>
    Private Property BestellungenHandlerGesetzt As Boolean = False
    Public Event CollectionChanged As NotifyCollectionChangedEventHandler

    ''' <summary>
    ''' Created on demand by TableAdapterSetzen and handed to every row wrapper, so all rows share
    ''' this one adapter.
    ''' </summary>
    Public objBestellungenTableAdapter As Kasse_BestellungenTableAdapters.Kasse_BestellungenTableAdapter

    Private Sub TableAdapterSetzen()

        If objBestellungenTableAdapter Is Nothing Then
            objBestellungenTableAdapter = New Kasse_BestellungenTableAdapters.Kasse_BestellungenTableAdapter
        End If
    End Sub

#End Region


#Region "Collections"
    Private objColBestellungen As New ObservableCollection(Of clsDaten_Kasse_Bestellungen_Row)
    Private dtBestellungen As Kasse_Bestellungen.Kasse_BestellungenDataTable
    Private BeimSpeichern As Boolean
    Private m_AktuelleZeile As Integer

    Public Property AktuelleZeile As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(ByVal value As Integer)
            m_AktuelleZeile = value
            PropertyChanged("AktuelleZeile")
        End Set
    End Property
    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Kasse_Bestellungen_Row)
        Get
            Return objColBestellungen
        End Get
    End Property

    ''' <summary>
    ''' Handles only single-item adds and removes; a Clear raises Reset with neither NewItems nor
    ''' OldItems set, so emptying the list triggers no deletions.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
        ' Neu hinzugefügte Bestellung in die Tabelle übernehmen und speichern
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim BestellObject As clsDaten_Kasse_Bestellungen_Row = TryCast(e.NewItems(0), clsDaten_Kasse_Bestellungen_Row)
            If BestellObject IsNot Nothing Then
                ' The wrapper's row comes detached from NewRow in ArtikelBestellen; it is attached
                ' to dtBestellungen first and only then saved through its wrapper.
                dtBestellungen.AddKasse_BestellungenRow(BestellObject.Row)
                BestellObject.Speichern(Nothing)
            End If

            ' Entfernte Zeile löschen, sofern sie nicht bereits gelöscht ist
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            ' Only a removed item that casts to clsDaten_Vorgänge_Row and still has a row is
            ' handled; any other removed item is ignored.
            Dim Reservierungsrow As clsDaten_Vorgänge_Row = TryCast(e.OldItems(0), clsDaten_Vorgänge_Row)
            If Reservierungsrow IsNot Nothing AndAlso Reservierungsrow.Row IsNot Nothing _
               AndAlso Not Reservierungsrow.Row.RowState = DataRowState.Deleted Then
                Reservierungsrow.Löschen()
            End If
        End If
    End Sub

#End Region


#Region " Properties"

    Public Property BestellteMenge As Double

#End Region

#Region " Methoden "
    Public Function BestellDatenVorhanden_Kasse() As Boolean

        TableAdapterSetzen()

        ' The count query may return NULL; NZ turns that into 0, so with no orders for the
        ' register BestellteMenge is 0 and the function returns False.
        BestellteMenge = UtilDouble.NZ(objBestellungenTableAdapter.AnzahlBestellungenFürKasse(KassenNr), 0)
        Return UtilDouble.NZ(BestellteMenge, 0) > 0

    End Function
    Public Function BestellDatenVorhanden_Artikel() As Boolean

        TableAdapterSetzen()

        Dim Ergebnis As Boolean = False

        ' Same pattern keyed by ArtikelIdent: a count of 3 gives True, while NULL or 0 gives
        ' False.
        BestellteMenge = UtilDouble.NZ(objBestellungenTableAdapter.AnzahlBestellungenFürArtikel_BelleTra(ArtikelIdent), 0)

        Return UtilDouble.NZ(BestellteMenge, 0) > 0

    End Function
    Public Sub ArtikelBestellen()
        TableAdapterSetzen()

        ' The typed table must exist before NewRow, and loading it also attaches the collection
        ' handler that persists the new row.
        If dtBestellungen Is Nothing Then
            Get_Bestellungen()
        End If

        Dim NeuerBestellungKassenRow As Kasse_Bestellungen.Kasse_BestellungenRow

        NeuerBestellungKassenRow = DirectCast(dtBestellungen.NewRow, Kasse_Bestellungen.Kasse_BestellungenRow)
        NeuerBestellungKassenRow.KassenNr = KassenNr
        NeuerBestellungKassenRow.HKZ = HKZ
        NeuerBestellungKassenRow.BestellNr = BestellNr
        NeuerBestellungKassenRow.ArtikelIdent = ArtikelIdent
        NeuerBestellungKassenRow.Menge = Menge

        ' Inserting at index 0 shows the newest order first and raises CollectionChanged with one
        ' new item, which is what adds the row to dtBestellungen and saves it.
        objColBestellungen.Insert(0, New clsDaten_Kasse_Bestellungen_Row(NeuerBestellungKassenRow, objBestellungenTableAdapter))

    End Sub

    Public Sub Get_Bestellungen()
        Dim row As Kasse_Bestellungen.Kasse_BestellungenRow
        TableAdapterSetzen()

        dtBestellungen = Nothing
        ' Hauptaufruf für die Abfrage
        dtBestellungen = objBestellungenTableAdapter.GetData
        objColBestellungen.Clear()
        For Each row In dtBestellungen.Rows

            objColBestellungen.Add(New clsDaten_Kasse_Bestellungen_Row(row, objBestellungenTableAdapter))
        Next
        ' The handler is attached only after the first fill, so the Add calls of that first load
        ' do not re-add existing rows to the table.
        If Me.BestellungenHandlerGesetzt = False Then
            AddHandler objColBestellungen.CollectionChanged, AddressOf ItemsCollectionChanged
            Me.BestellungenHandlerGesetzt = True
        End If

    End Sub

    Sub New(KassenNr As Integer)
        Me.KassenNr = KassenNr
    End Sub
#End Region

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
