' Loads the parked receipts into an observable collection of wrappers for display. Each call
' clears and refills the collection in place, so bindings to Rows survive reloads. The register
' scope comes from global settings. Receipts of all registers are loaded only when parking across
' registers is enabled and KassenSichV_Aktiv is off; otherwise only this object's KassenNr is
' loaded.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Public Class clsDaten_Belege_Geparkt_Für_Anzeige

    Public Property KassenNr As Integer
    Public Property BelegNr As Integer = 0

    Public objBelegeTableAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter
    Private objColBelege As New ObservableCollection(Of clsDaten_Belege_Geparkt_Row)
    Private dtBelege As KassenBelege.KassenBelegeDataTable

    Private Property BelegeHandlerGesetzt() As Boolean
    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Belege_Geparkt_Row)
        Get
            Return Me.objColBelege
        End Get
    End Property


    Private Sub TableAdapterSetzen_Belege()
        If objBelegeTableAdapter Is Nothing Then
            objBelegeTableAdapter = New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        End If


    End Sub

    Public Sub Get_Belege_Geparkt()

        TableAdapterSetzen_Belege()


        dtBelege = Nothing

        Dim abfrage As New Abfragen

        'Hier checken, ob Kassenübergreifen   OK

        'Vorgabe überschreiben bei KassenSichV_Aktiv
        If VorgabenVerwalten.globalVorgaben().AusparkenÜberKassenHinweg And Not VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv Then
            ' -1 requests parked receipts of every register; the condition uses And, so both
            ' settings are read on each call.
            dtBelege = objBelegeTableAdapter.Get_GeparkteBelege_SQL(-1)
        Else
            dtBelege = objBelegeTableAdapter.Get_GeparkteBelege_SQL(Me.KassenNr)
        End If

        objColBelege.Clear()

        ' Rows are wrapped as they come back from the adapter query.
        For Each BelegeRow As KassenBelege.KassenBelegeRow In dtBelege.Rows
            objColBelege.Add(New clsDaten_Belege_Geparkt_Row(BelegeRow))
        Next
        ' Attaches the handler once, however often Get_Belege_Geparkt runs.
        If BelegeHandlerGesetzt = False Then
            AddHandler objColBelege.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If

    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    End Sub


    Public Sub New()

    End Sub


End Class
