' Loads the goods-receipt rows for one order head and delivery note into an observable collection
' of clsDaten_BestellWarenEin_Row_Uebersicht wrappers and handles the current selection.
' KopfNummer and LieferscheinNummer are set through the constructors or the inherited base.
' Get_WarenEingang_Elemente queries the inherited adapter with both keys, rebuilds Rows, and hooks
' the change handler once. AktZeile and SpringeInZeile both work on the first entry of
' SelectedItemList, which an outside caller assigns.
Option Strict Off
Imports Quatero.Basis.Datentypen
Imports QUATERO.GC_Dateien.Dateien
Imports Quatero.Regieauftrag.Datenzugriff.Dateizugriff
Imports System.Windows.Forms
Imports Quatero.Basis

Public Class clsDaten_BestellWarenEin_Uebersicht
    Inherits clsDaten_BestellWarenEin

#Region "Felder"
    Private objCol As ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_Uebersicht)
    Private dt As BestellWarenEin.BestellWarenEinDataTable
    Public Property objclsUIPositionsBearbeitung_WarenEin As Object
    Private Property HandlerGesetzt As Boolean
    Private BeimSpeichern As Boolean
    Private m_SelectedItemList As Object
#End Region
    ''' <summary>
    ''' Listliste in der aktuell selektierter Zeilen liegen
    ''' </summary>
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(ByVal value As Object)
            m_SelectedItemList = value
        End Set
    End Property
#Region "Properties"

    Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_Uebersicht)
        Get
            Return objCol
        End Get
    End Property
#Region "AktZeile, SelectedItemList, SelectetItems"

    ''' <summary>
    ''' Count and indexing are late bound. The getter returns Nothing for no list, an empty list, or
    ''' a first item of another type. The setter writes slot 0 and needs a non-empty list already
    ''' assigned.
    ''' </summary>
    Public Property AktZeile As clsDaten_BestellWarenEin_Row_Uebersicht
        Get
            If Not SelectedItemList Is Nothing Then
                If (SelectedItemList.count > 0) Then
                    Return TryCast(SelectedItemList(0), clsDaten_BestellWarenEin_Row_Uebersicht)
                End If
            End If

            Return Nothing
        End Get
        Set(value As clsDaten_BestellWarenEin_Row_Uebersicht)
            SelectedItemList(0) = value
        End Set
    End Property

    ''' <summary>
    ''' Diese Methode dient dazu, den Scroll-Viewer zu positionieren.
    ''' er wird so positioniert, dass genau die Zeile die angefahren wird, als Top-Zeile im Sichtbereich erscheint.
    ''' </summary>
    Public Sub SpringeInZeile(Zeile As clsDaten_BestellWarenEin_Row_Uebersicht)
        ' Acts only when a current row exists, then compares LaufendeNummer of the first selected
        ' item with that of Zeile and replaces only slot 0. For example, with the selection headed
        ' by number 5 and Zeile number 8, slot 0 becomes row 8; with Zeile number 5 nothing
        ' changes. Zeile is dereferenced here, so it must not be Nothing.
        If Not AktZeile Is Nothing Then
            'Wenn es mehrere selectierte Zellen gibt, die nicht die top-left-Zelle ist, oder
            'neu selectierte Zelle, die nicht der obersten Zelle entspricht
            If Not SelectedItemList Is Nothing Then
                If (SelectedItemList.count > 0) Then

                    If SelectedItemList(0).LaufendeNummer <> Zeile.LaufendeNummer Then
                        SelectedItemList(0) = Zeile
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#End Region
#Region "New"


    Sub New()
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_Uebersicht)
    End Sub

    Sub New(KopfNummer As String)
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_Uebersicht)
        Me.KopfNummer = KopfNummer
    End Sub

    ''' <summary>
    ''' Sets both keys that Get_WarenEingang_Elemente filters on.
    ''' </summary>
    Sub New(KopfNummer As String, LieferscheinNummer As String)
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_Uebersicht)
        Me.KopfNummer = KopfNummer
        Me.LieferscheinNummer = LieferscheinNummer
    End Sub
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Diese Funktion erzeugt die Input-Events.
    ''' </summary>
    Private Sub HandlerSetzen()
        ' Prevents the handler from being subscribed again on each reload.
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

        Select Case e.Action
            Case Specialized.NotifyCollectionChangedAction.Add
            Case Specialized.NotifyCollectionChangedAction.Move
            Case Specialized.NotifyCollectionChangedAction.Remove
            Case Specialized.NotifyCollectionChangedAction.Replace
            Case Specialized.NotifyCollectionChangedAction.Reset
        End Select
    End Sub

    ''' <summary>
    ''' Diese Funktion holt die WarenEingang-Elemente zu den vorgegebenen Schlüsseln.
    ''' Zur Auswahl dient der Vorgang, und die Lieferscheinnummer.
    ''' </summary>
    Public Sub Get_WarenEingang_Elemente()
        dt = Nothing

        dt = objTableAdapter.GetDataBy_KopfUndLS(KopfNummer, LieferscheinNummer)

        ' The collection is cleared and refilled in place so bindings to Rows survive a reload.
        ' The handler is attached only after the loop, so the first fill's Add notifications reach
        ' no handler from this class.
        objCol.Clear()
        For Each dr As BestellWarenEin.BestellWarenEinRow In dt.Rows
            objCol.Add(New clsDaten_BestellWarenEin_Row_Uebersicht(dr, objTableAdapter))
        Next
        HandlerSetzen()

    End Sub

#End Region


End Class
