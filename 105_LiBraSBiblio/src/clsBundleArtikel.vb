''' <summary>
''' Describes the parts of a bundle article and keeps them in a simple growable list.
''' clsBundleArtikel is a serializable data holder for one part: quantity, title, customs tariff
''' number, service kind, its sale and pre-order price collections, and the ident of the bundle it
''' belongs to. clsBundleCollection wraps an array whose empty state is a single Nothing slot, so an
''' empty collection reports Count 1 with Nothing at index 0. The first Add fills that slot, and
''' each later Add grows the array by one. getColSortedByPrice builds a new collection ordered by
''' each part's first gross price, highest first.
''' </summary>
Public Enum BundleLeistungsArt
    Dienstleitung = 1
    Warenlieferung = 2
End Enum
''' <summary>
''' Represents an bundle article
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class clsBundleArtikel
    Private m_ID As String
    Private m_HasEAN As Boolean
    Private m_Artikelnummer As String
    Private m_Anzahl As String
    Private m_Titel As String
    Private m_Zolltarifnummer As String
    Private m_Leistungsart As BundleLeistungsArt
    Private m_Einband As String
    Private m_Preise As clsArtikelPreisCollection
    Private m_VorbestellerPreise As clsArtikelPreisCollection
    Private m_BundleArtikelident As Long = 0
    ''' <summary>
    ''' Create a new instance of this class
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        'EMPTY
    End Sub
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal value As String)
            m_ID = value
        End Set
    End Property
    Public Property HasEAN() As Boolean
        Get
            Return m_HasEAN
        End Get
        Set(ByVal value As Boolean)
            m_HasEAN = value
        End Set
    End Property
    Public Property Artikelnummer() As String
        Get
            Return m_Artikelnummer
        End Get
        Set(ByVal value As String)
            m_Artikelnummer = value
        End Set
    End Property
    Public Property Anzahl() As String
        Get
            Return m_Anzahl
        End Get
        Set(ByVal value As String)
            m_Anzahl = value
        End Set
    End Property
    Public Property Titel() As String
        Get
            Return m_Titel
        End Get
        Set(ByVal value As String)
            m_Titel = value
        End Set
    End Property

    Public Property Zolltarifnummer() As String
        Get
            Return m_Zolltarifnummer
        End Get
        Set(ByVal value As String)
            m_Zolltarifnummer = value
        End Set
    End Property

    Public Property Leistungsart() As BundleLeistungsArt
        Get
            Return m_Leistungsart
        End Get
        Set(ByVal value As BundleLeistungsArt)
            m_Leistungsart = value
        End Set
    End Property

    Public Property Einband() As String
        Get
            Return m_Einband
        End Get
        Set(ByVal value As String)
            m_Einband = value
        End Set
    End Property

    ''' <summary>
    ''' Liefert den Text, welcher in LiBraS verwendet wird
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LeistungsartText() As String
        Get
            ' An unset Leistungsart is 0, which matches neither member and yields an empty string.
            Select Case m_Leistungsart
                Case BundleLeistungsArt.Dienstleitung
                    Return "Dienstleistung"
                Case BundleLeistungsArt.Warenlieferung
                    Return "Warenlieferung"
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    Public Property Preise() As clsArtikelPreisCollection
        Get
            ' Created on first read, so this getter never returns Nothing. VorbestellerPreise has
            ' no such default and can be Nothing.
            If m_Preise Is Nothing Then
                m_Preise = New clsArtikelPreisCollection
            End If
            Return m_Preise
        End Get
        Set(ByVal value As clsArtikelPreisCollection)
            m_Preise = value
        End Set
    End Property

    Public Property VorbestellerPreise() As clsArtikelPreisCollection
        Get
            Return m_VorbestellerPreise
        End Get
        Set(ByVal value As clsArtikelPreisCollection)
            m_VorbestellerPreise = value
        End Set
    End Property
    Public Property BundleArtikelIdent() As Long
        Get
            Return m_BundleArtikelident
        End Get
        Set(ByVal value As Long)
            m_BundleArtikelident = value
        End Set
    End Property

End Class
Public Class clsBundleCollection
    ''' <summary>
    ''' Array of parts. A new collection starts as one Nothing slot, and clearCollection sets the
    ''' array itself to Nothing.
    ''' </summary>
    Private objCol() As clsBundleArtikel
    ''' <summary>
    ''' Liefert den Count
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            ' Recreates the single empty slot after clearCollection, so Count is never 0 and an
            ' empty collection reports 1.
            If objCol Is Nothing Then
                ReDim objCol(0)
            End If
            Return objCol.Length
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal I As Integer) As clsBundleArtikel
        Get
            If objCol Is Nothing Then
                Return Nothing
            Else
                ' Indexes are 0-based. An index at or past the end returns Nothing instead of
                ' throwing.
                If objCol.Length > 0 And objCol.Length > I Then
                    Return objCol(I)
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Adds a item to this collection.
    ''' </summary>
    ''' <param name="bundle">New instance of clsBundle to be added to the collection</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub Add(ByVal bundle As clsBundleArtikel)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            Else
                ' A lone Nothing slot is the empty state and is reused. Example: a new collection
                ' is [Nothing], Add a gives [a], and Add b grows it to [a, b].
                If objCol.Length = 1 And objCol(0) Is Nothing Then
                    ReDim objCol(0)
                Else
                    ' Grows by one slot; Preserve keeps the existing parts.
                    ReDim Preserve objCol(objCol.Length)
                End If
            End If
            objCol(objCol.Length - 1) = bundle
        Catch ex As Exception

        End Try
    End Sub
    Public Sub New()
        ReDim objCol(0)
    End Sub
    ''' <summary>
    ''' Liefert ein Array aller typisierten Artikelklassen zurück.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function toArray() As clsBundleArtikel()
        If objCol Is Nothing Then
            Return Nothing
        Else
            ' Returns the internal array itself, so assigning its elements changes this
            ' collection.
            Return objCol
        End If
    End Function
    Public Sub clearCollection()
        objCol = Nothing
    End Sub
    Public Function getColSortedByPrice() As clsBundleCollection
        Try
            ' Orders by the VKBrutto of each part's first price, highest first, and copies the
            ' result into a new collection. Any exception returns this same, unsorted instance.
            ' Examples are the Nothing slot of an empty collection, or a Nothing array after
            ' clearCollection.
            Dim objColList As List(Of clsBundleArtikel) = _
                (From c As clsBundleArtikel In toArray() Order By c.Preise(0).VKBrutto Descending Select c).ToList

            Dim newCol As New clsBundleCollection
            If objColList.Count > 0 Then
                For i As Integer = 0 To objColList.Count - 1
                    newCol.Add(objColList(i))
                Next
            End If
            Return newCol
        Catch ex As Exception
            Return Me
        End Try
    End Function
End Class
