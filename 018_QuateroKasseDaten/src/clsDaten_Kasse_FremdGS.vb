' Fills an observable collection with the rows returned by the adapter's Get_FremdGutscheine
' query. Each entry is a clsDaten_Kasse_FremdGS_Row, which adds the article's Mwst, VK and
' Matchcode to the base column properties. These values are read once per row when the row is
' constructed.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschlussTableAdapters
Imports BelleTra.Artikel.Allgemein

Public Class clsDaten_Kasse_FremdGS_Row
    Inherits clsDaten_Kasse_ArtikelFuerAbschluss_Row_Definition


    Private objArtikel As ArtikelBase
    Public ReadOnly Property Mwst() As String
        Get
            If Not objArtikel Is Nothing Then Return objArtikel.Mwst
            Return ""
        End Get
    End Property
    Public ReadOnly Property VK As Double
        Get
            If Not objArtikel Is Nothing Then Return objArtikel.VK
            Return 0
        End Get
    End Property
    Public ReadOnly Property Bezeichnung() As String
        Get
            If Not objArtikel Is Nothing Then Return objArtikel.Matchcode
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh ArtikelBase keyed by this row's ArtikelID and calls Nachlesen on it, so every
    ''' wrapper triggers its own article lookup when the list loads.
    ''' </summary>
    Private Sub InfosLesen()
        objArtikel = New ArtikelBase
        objArtikel.ArtikelIdent = ArtikelID
        objArtikel.Nachlesen()
    End Sub
    Public Sub New(R As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow)
        MyBase.New(R)
        ' Row is assigned again after the base constructor has set it, which raises
        ' PropertyChanged a second time. It must be set before InfosLesen reads ArtikelID.
        Row = R

        InfosLesen()

    End Sub
End Class
Public Class clsDaten_Kasse_FremdGS
    Dim dt As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussDataTable
    Public objTableAdapter As Kasse_ArtikelFuerAbschlussTableAdapter
    Private objCol As New ObservableCollection(Of clsDaten_Kasse_FremdGS_Row)
    Private Property HandlerGesetzt As Boolean

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Kasse_FremdGS_Row)
        Get
            Return objCol
        End Get
    End Property


    Private Sub TableAdapterSetzen()
        If objTableAdapter Is Nothing Then objTableAdapter = New Kasse_ArtikelFuerAbschlussTableAdapters.Kasse_ArtikelFuerAbschlussTableAdapter
    End Sub
    Private Sub ItemsCollectionChanged(ByVal sender As Object, _
  ByVal e As Specialized.NotifyCollectionChangedEventArgs)

    End Sub
    Private Sub colSetzen()
        objCol.Clear()
        Dim row As Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow
        For Each row In dt.Rows
            objCol.Add(New clsDaten_Kasse_FremdGS_Row(row))
        Next
        ' HandlerGesetzt ensures that repeated Get_Gutscheine calls attach the handler only once
        ' to the reused collection.
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub


    Public Sub Get_Gutscheine()
        TableAdapterSetzen()
        dt = Nothing
        dt = objTableAdapter.Get_FremdGutscheine()
        colSetzen()

    End Sub

    Private Sub Init()

    End Sub
    Public Sub New()
        Init()
    End Sub
End Class
