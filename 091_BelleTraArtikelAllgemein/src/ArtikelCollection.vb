' Holds packaging-unit data for an article, and keeps articles in a collection keyed by their
' ArtikelIdent. Artikel_VE_Daten takes EAN, quantity, sales price and description either from an
' EAN table row or from given values, and OK tells whether data was set. ArtikelCollection finds
' items by that Long key and can copy them into a plain list.
Imports Quatero.Basis

Public Class Artikel_VE_Daten

    Public Sub New(ByVal EanRow As Belletra.Basis.tblArtikel_EAN.Artikel_EANRow)
        MyBase.New()
        ' With no row, OK stays False and every value keeps its default, so callers should check
        ' OK before reading the others.
        If EanRow IsNot Nothing Then
            _VE_Bezeichnung = EanRow.VE_Bezeichnung
            _VE_Menge = EanRow.VE
            _VE_VK = EanRow.VE_VK
            _VE_EAN = EanRow.EAN
            _OK = True
        End If
    End Sub
    Public Sub New(ByVal EAN As String, ByVal Menge As Double, Preis As Double)
        MyBase.New()
        ' No description is passed to this constructor, so VE_Bezeichnung stays Nothing.
        _VE_Menge = Menge
        _VE_VK = Preis
        _VE_EAN = EAN
        _OK = True


    End Sub

    Public Sub New(ByVal EAN As String, ByVal Menge As Double, Preis As Double, Bezeichnung As String)
        MyBase.New()
        _VE_Bezeichnung = Bezeichnung
        _VE_Menge = Menge
        _VE_VK = Preis
        _VE_EAN = EAN
        _OK = True


    End Sub

    Private _OK As Boolean = False

    Private _VE_EAN As String
    Private _VE_Menge As Double
    Private _VE_Bezeichnung As String
    Private _VE_VK As Double


    Public ReadOnly Property OK As Boolean
        Get
            Return _OK
        End Get
    End Property

    Public ReadOnly Property VE_EAN As String
        Get
            Return _VE_EAN
        End Get
    End Property
    Public ReadOnly Property VE_Menge As Double
        Get
            Return _VE_Menge
        End Get
    End Property
    Public ReadOnly Property VE_Bezeichnung As String
        Get
            Return _VE_Bezeichnung
        End Get
    End Property
    Public ReadOnly Property VE_VK As Double
        Get
            Return _VE_VK
        End Get
    End Property
End Class


Public Class ArtikelCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Long, ArtikelBase)
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal nArtikel As ArtikelBase)
        MyBase.New()
        Me.Add(nArtikel)
    End Sub

    Protected Overrides Function GetKeyForItem(item As ArtikelBase) As Long
        If item IsNot Nothing Then
            Return item.ArtikelIdent
        End If
        ' Nothing converts to 0 for a Long, so a null item gets the key 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies the items in index order into a new List(Of ArtikelBase), but returns it as Object,
    ''' so callers must cast it.
    ''' </summary>
    Public Function toList() As Object
        Dim List As New List(Of ArtikelBase)
        For iX As Integer = 0 To Me.Count - 1
            List.Add(Me(iX))
        Next
        Return List
    End Function
End Class
