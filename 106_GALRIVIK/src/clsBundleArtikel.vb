''' <summary>
''' Holds the data of one bundle item (number, quantity, title, customs tariff number, service type,
''' binding, prices) and a serializable collection of such items. The collection keeps its items in
''' an array that starts as one empty slot. Add fills that slot first and then grows the array by
''' one for each further item. getColSortedByPrice builds a new collection ordered by each item's
''' first VKBrutto, highest first.
''' </summary>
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
    ''' Only the two known service types give text; any other value gives an empty string.
    ''' </summary>
    Public ReadOnly Property LeistungsartText() As String
        Get
            Select Case m_Leistungsart
                Case BundleLeistungsArt.Dienstleitung
                    Return "Dienstleistung"
                Case BundleLeistungsArt.Warenlieferung
                    Return "Warenlieferung"
            End Select
            Return ""
        End Get
    End Property


    ''' <summary>
    ''' Created on first read, so the getter never returns Nothing, even after Nothing was assigned.
    ''' VorbestellerPreise has no such default and stays Nothing until it is set.
    ''' </summary>
    Public Property Preise() As clsArtikelPreisCollection
        Get
            If m_Preise Is Nothing Then
                Me.m_Preise = New clsArtikelPreisCollection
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
End Class

<Serializable()> _
Public Class clsBundleCollection
    ''' <summary>
    ''' Starts as a one-element array holding Nothing, which stands for an empty collection.
    ''' </summary>
    Private objCol() As clsBundleArtikel

    ''' <summary>
    ''' Counts array slots, so an empty collection reports 1. After clearCollection, the one-slot
    ''' array is re-created here.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            If objCol Is Nothing Then
                ReDim objCol(0)
            End If
            Return objCol.Length
        End Get
    End Property

    ''' <summary>
    ''' An index at or past the array length gives Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal I As Integer) As clsBundleArtikel
        Get
            If objCol Is Nothing Then Return Nothing

            If objCol.Count > 0 And objCol.Count > I Then
                Return objCol(I)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Exceptions are caught and ignored.
    ''' </summary>
    Public Sub Add(ByVal bundle As clsBundleArtikel)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            ElseIf objCol.Length = 1 And objCol(0) Is Nothing Then
                ReDim objCol(0)
            Else
                ReDim Preserve objCol(objCol.Count)
            End If
            objCol(objCol.Count - 1) = bundle
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        ReDim objCol(0)
    End Sub


    Public Function toArray() As clsBundleArtikel()
        If objCol Is Nothing Then Return Nothing

        ' Returns the internal array itself, so changes to its elements change this collection. An
        ' empty collection returns a one-element array holding Nothing.
        Return objCol
    End Function

    Public Sub clearCollection()
        ' After this, Count and Add re-create a one-slot array, while toArray and Item return
        ' Nothing.
        objCol = Nothing
    End Sub


    Public Function getColSortedByPrice() As clsBundleCollection
        Dim objArtikelCol As List(Of clsBundleArtikel)
        Dim ObjSortedCollection As clsBundleCollection
        Dim I As Integer

        Try

            ' Example: first prices of 9.99, 24.90 and 14.50 give the order 24.90, 14.50, 9.99.
            objArtikelCol = (From itemPrice In Me.toArray() Order By itemPrice.Preise(0).VKBrutto Descending Select itemPrice).ToList

            ObjSortedCollection = New clsBundleCollection
            If objArtikelCol.Count > 0 Then
                For I = 0 To objArtikelCol.Count - 1
                    ObjSortedCollection.Add(objArtikelCol(I))
                Next
            End If

            getColSortedByPrice = ObjSortedCollection
        Catch ex As Exception
            ' If anything throws, this collection itself is returned unsorted. Examples are the
            ' Nothing slot of an empty collection, or toArray returning Nothing after
            ' clearCollection.
            getColSortedByPrice = Me
        End Try
    End Function

End Class
