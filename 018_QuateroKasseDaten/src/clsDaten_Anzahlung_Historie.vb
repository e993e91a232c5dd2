' Loads down-payment records that match the public filter properties and exposes them as an
' observable collection of row wrappers. The constructor sets default filters through Init.
' Callers then adjust the properties and call Get_Anzahlungen_Parameter, which creates the table
' adapter on first use, runs the parameterised query and rebuilds Rows from the returned table.
' Rows is the same collection instance for the object's whole life and is cleared and refilled on
' each load, so bindings to it stay attached.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Public Class clsDaten_Anzahlung_Historie
    Private dtAnzahlungen As Kasse_Anzahlungen.Kasse_AnzahlungenDataTable
    Public objAnzahlungenTableAdapter As Kasse_AnzahlungenTableAdapters.Kasse_AnzahlungenTableAdapter

#Region "Properties"
    ''' <summary>
    ''' Created once with the object and never replaced; colSetzen only clears and refills it.
    ''' </summary>
    Private objColAnzahlungen As New ObservableCollection(Of clsDaten_Anzahlung_Historie_Row)

    ''' <summary>
    ''' Makes sure the CollectionChanged handler is attached only once, on the first load, however
    ''' many loads follow.
    ''' </summary>
    Private Property AnzahlungHandlerGesetzt As Boolean
    Public Property KassenNr As Integer
    Public Property ReservierungsNummer As String
    Public Property Erledigt As Boolean
    Public Property Erledigt2 As Boolean
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Property AdrNummer As Integer
    Public Property Bemerkung As String

#End Region


#Region "Methoden/Funktionen"


    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Anzahlung_Historie_Row)
        Get
            Return objColAnzahlungen
        End Get
    End Property


    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
    End Sub


    ''' <summary>
    ''' TableAdapter instanziieren
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TableAdapterSetzen_Anzahlungen()
        ' The adapter is created lazily so that repeated loads reuse one instance; an adapter
        ' already assigned through the public field is kept.
        If objAnzahlungenTableAdapter Is Nothing Then
            objAnzahlungenTableAdapter = New Kasse_AnzahlungenTableAdapters.Kasse_AnzahlungenTableAdapter
        End If
    End Sub


    Private Sub colSetzen()
        ' The collection is cleared before refilling so a reload replaces the entries rather than
        ' appending to them; an empty result leaves it empty.
        objColAnzahlungen.Clear()
        For Each Row As Kasse_Anzahlungen.Kasse_AnzahlungenRow In dtAnzahlungen.Rows
            objColAnzahlungen.Add(New clsDaten_Anzahlung_Historie_Row(Row))
        Next

        If AnzahlungHandlerGesetzt = False Then
            AddHandler objColAnzahlungen.CollectionChanged, AddressOf ItemsCollectionChanged
            AnzahlungHandlerGesetzt = True
        End If
    End Sub

    Public Sub Get_Anzahlungen_Parameter()
        TableAdapterSetzen_Anzahlungen()
        dtAnzahlungen = Nothing
        ' Arguments are positional, so their order, including BisDatum ahead of VonDatum, must
        ' follow the query method's signature.
        dtAnzahlungen = objAnzahlungenTableAdapter.GetAnzahlungen_MitParameter(KassenNr, AdrNummer, Erledigt, Erledigt2, ReservierungsNummer, Bemerkung, BisDatum, VonDatum)
        colSetzen()
    End Sub

    ''' <summary>
    ''' Supplies -1 for the numbers and empty strings for the text filters; BisDatum becomes
    ''' tomorrow at midnight, so records created today still fall inside the range.
    ''' </summary>
    Private Sub Init()
        KassenNr = -1
        AdrNummer = -1
        Erledigt = False
        Bemerkung = ""
        ReservierungsNummer = ""
        ' The string literal is converted implicitly to a Date at run time.
        VonDatum = "01.01.2000"
        BisDatum = DateAdd(DateInterval.Day, 1, Date.Today)

    End Sub

#End Region
    
    Public Sub New()
        MyBase.new()
        Init()
    End Sub
End Class
