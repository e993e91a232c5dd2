' Loads the delivery-note rows for one order head into an observable collection of
' clsDaten_BestellWarenEin_Row_LSKopf wrappers and tracks which of them is selected. KopfNummer
' and objTableAdapter come from the inherited base class. Get_LieferscheinInfoFürTree queries the
' adapter with KopfNummer, rebuilds Rows, and then hooks the collection-change handler once.
' AktZeile reads and writes the first entry of SelectedItemList, which an outside caller assigns.
Option Strict Off
Imports Quatero.Basis.Datentypen
Imports QUATERO.GC_Dateien.Dateien
Imports Quatero.Regieauftrag.Datenzugriff.Dateizugriff
Imports System.Windows.Forms
Imports Quatero.Basis

Public Class clsDaten_BestellWarenEin_Anzeige_LSKopf
    Inherits clsDaten_BestellWarenEin

#Region "Felder"
    Private objCol As ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_LSKopf)
    Private dt As BestellWarenEin.BestellWarenEinDataTable
    Public Property objclsUIPositionsBearbeitung_WarenEin As Object
    Private Property HandlerGesetzt As Boolean
    Private BeimSpeichern As Boolean
    Private m_SelectedItemList As Object
#End Region
#Region "Properties"

    Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_LSKopf)
        Get
            Return objCol
        End Get
    End Property

#Region "AktZeile, SelectedItemList, SelectetItems"

    ''' <summary>
    ''' Count and the indexer are late bound because Option Strict is Off, so they are resolved at
    ''' runtime on whatever list was assigned. The getter returns Nothing when no list is set, when
    ''' the list is empty, or when the first item is another type. The setter writes slot 0, so a
    ''' non-empty list must already be assigned.
    ''' </summary>
    Public Overridable Property AktZeile As clsDaten_BestellWarenEin_Row_LSKopf
        Get
            If Not SelectedItemList Is Nothing Then
                If (SelectedItemList.count > 0) Then
                    Return TryCast(SelectedItemList(0), clsDaten_BestellWarenEin_Row_LSKopf)
                End If
            End If

            Return Nothing
        End Get
        Set(value As clsDaten_BestellWarenEin_Row_LSKopf)
            SelectedItemList(0) = value
        End Set
    End Property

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


#End Region

#End Region
#Region "Methoden"

    ''' <summary>
    ''' Diese Funktion erzeugt die Input-Events.
    ''' </summary>
    Private Sub HandlerSetzen()
        ' The flag limits the subscription to one, because without it every reload would add
        ' another copy of the handler.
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
    ''' Diese Funktion holt die Lieferscheine zum Vorgang.
    ''' </summary>
    Public Sub Get_LieferscheinInfoFürTree()
        dt = Nothing

        ' KopfNummer is passed through UtilString.NZ before it reaches the adapter query.
        dt = objTableAdapter.Get_LieferScheine(UtilString.NZ(KopfNummer))

        ' The existing collection is cleared and refilled in place, so anything bound to Rows sees
        ' the new rows instead of a replaced object. Each adapter row is wrapped together with the
        ' adapter.
        objCol.Clear()
        For Each dr As BestellWarenEin.BestellWarenEinRow In dt.Rows
            objCol.Add(New clsDaten_BestellWarenEin_Row_LSKopf(dr, objTableAdapter))
        Next
        HandlerSetzen()

    End Sub
#End Region

#Region "New"


    Sub New()
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_LSKopf)
    End Sub

    Sub New(KopfNummer As String)
        objCol = New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Row_LSKopf)
        Me.KopfNummer = KopfNummer

    End Sub
#End Region


End Class
