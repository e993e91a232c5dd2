' Wraps the temporary selection table for the current program instance. Lesen loads rows filtered
' by VorgabenVerwalten.globalVorgaben.ProgID from the table adapter, either all of them or only
' those matching Sort. It wraps each row in a clsDaten_BestellElementeAuswahlTMP_Row that shares
' the same adapter and exposes them through Rows. Neu inserts one row carrying the current Sort
' and ProgID, then re-reads by Sort, so Sort must be set before Neu. Löschen acts on the database
' only and leaves Rows as it is.
Imports Quatero.Artikel.Daten
Imports System.Collections.ObjectModel
Public Class clsDaten_BestellElementeAuswahlTMP
#Region "Objekt Eigenschaften"
    Public Property Sort As String
    Dim m_objTableAdapter As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter

    Public Property objTableAdapter() As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter
        Get
            ' Created on first use, so a caller can supply its own adapter through the setter
            ' before any read; every row wrapped afterward shares it.
            If m_objTableAdapter Is Nothing Then m_objTableAdapter = New Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter
            Return m_objTableAdapter
        End Get
        Set(value As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMPTableAdapters.BestellElementeAuswahlTMPTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property
    Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler

    Private objCol As New ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Row)
    Private dt As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMP.BestellElementeAuswahlTMPDataTable

    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_BestellElementeAuswahlTMP_Row)
        Get
            Return objCol
        End Get
    End Property

    Dim BeimSpeichern As Boolean
#End Region

#Region "Collection Changed Handler"
    Private Property HandlerGesetzt As Boolean
#End Region

#Region "Funktionen"

    Public Sub Löschen()
        objTableAdapter.Löschen(VorgabenVerwalten.globalVorgaben.ProgID)
    End Sub

    Public Enum eLeseArt
        Alle = 1
        Einen = 2
    End Enum
    Public Sub Lesen(ZugriffsArt As eLeseArt)
        dt = Nothing

        ' Any value other than Alle, including Einen, takes the Sort-filtered query.
        If ZugriffsArt = eLeseArt.Alle Then
            dt = objTableAdapter.GetPositionen(VorgabenVerwalten.globalVorgaben.ProgID)
        Else
            dt = objTableAdapter.GetPositionenBy_Sort(VorgabenVerwalten.globalVorgaben.ProgID, Sort)
        End If
        ' Cleared in place rather than replaced, so anything bound to Rows keeps the same
        ' collection object and sees one add per loaded row.
        objCol.Clear()
        Dim objRow As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow
        For Each objRow In dt.Rows
            objCol.Add(New clsDaten_BestellElementeAuswahlTMP_Row(objRow, objTableAdapter))
        Next
        ' Lesen runs on every refresh, and this flag keeps the handler from being attached more
        ' than once.
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If

    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1 Then
        ElseIf Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1 Then
        End If
    End Sub

    Public Sub Neu()
        Dim objTable As New Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMP.BestellElementeAuswahlTMPDataTable

        Dim objRow As Quatero.Bestellwesen.Daten.BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow
        objRow = objTable.NewRow()

        objRow.Sort = Sort
        objRow.ProgID = VorgabenVerwalten.globalVorgaben.ProgID
        objTable.AddBestellElementeAuswahlTMPRow(objRow)

        ' The local table is discarded after Update; the re-read below is what brings the new row
        ' into Rows, limited to rows with the current Sort.
        objTableAdapter.Update(objTable)
        Lesen(eLeseArt.Einen)
    End Sub
#End Region

#Region "Konstruktor"
    Public Sub New()

    End Sub
    Public Sub New(ByVal Sort As String)
        Me.Sort = Sort
    End Sub
#End Region

End Class
