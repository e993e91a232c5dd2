''' <summary>
''' Holds one sale price of an article: gross amount, currency text, VAT type, a price-binding flag
''' and a valid-from date. clsArtikelPreisCollection keeps a growable array of such prices. Each
''' constructor calls the shorter one and adds one value. The collection's indexer returns a fresh
''' zero price in euro for any index at or past the end. getColSortedByPrice returns a new
''' collection ordered by VKBrutto.
''' </summary>
<Serializable> _
Public Class clsArtikelPreis

    '*** Deklaration ********************************************************
    Private strWKZ As String = ""
    Private dblVK As Double
    ''' <summary>
    ''' Stays NichtDefiniert when a constructor without a VAT type is used.
    ''' </summary>
    Private typMWST As clsBaseLiBraSArtikelImport.TypMWSTArt = clsBaseLiBraSArtikelImport.TypMWSTArt.NichtDefiniert
    Private blnPreisbindung As Boolean
    ''' <summary>
    ''' Stays at Date's default minimum unless the five-argument constructor is used.
    ''' </summary>
    Private datGültigAb As System.DateTime

    Property WKZ() As String
        Get
            Return strWKZ
        End Get
        Set(ByVal Value As String)
            strWKZ = Value
        End Set
    End Property

    Property VKBrutto() As Double
        Get
            Return dblVK
        End Get
        Set(ByVal Value As Double)
            dblVK = Value
        End Set
    End Property

    Property MWSTArt() As clsBaseLiBraSArtikelImport.TypMWSTArt
        Get
            Return typMWST
        End Get
        Set(ByVal Value As clsBaseLiBraSArtikelImport.TypMWSTArt)
            typMWST = Value
        End Set
    End Property

    Property Preisbindung() As Boolean
        Get
            Return blnPreisbindung
        End Get
        Set(ByVal Value As Boolean)
            blnPreisbindung = Value
        End Set
    End Property

    Property PreisGültigAb() As Date
        Get
            Return datGültigAb
        End Get
        Set(ByVal Value As Date)
            datGültigAb = Value
        End Set
    End Property

    Sub New(ByVal VK As Double, ByVal WKZ As String)
        strWKZ = WKZ
        dblVK = VK
    End Sub

    Sub New(ByVal VK As Double, ByVal WKZ As String, ByVal MWST As clsBaseLiBraSArtikelImport.TypMWSTArt)
        Me.New(VK, WKZ)
        typMWST = MWST
    End Sub

    Sub New(ByVal VK As Double, ByVal WKZ As String, ByVal MWST As clsBaseLiBraSArtikelImport.TypMWSTArt, ByVal preisgebunden As Boolean)
        Me.New(VK, WKZ, MWST)
        Preisbindung = preisgebunden
    End Sub
    Sub New(ByVal VK As Double, ByVal WKZ As String, ByVal MWST As clsBaseLiBraSArtikelImport.TypMWSTArt, ByVal preisgebunden As Boolean, PreisGültigAbDem As System.DateTime)
        Me.New(VK, WKZ, MWST, preisgebunden)
        datGültigAb = PreisGültigAbDem
    End Sub

End Class

<Serializable> _
Public Class clsArtikelPreisCollection
    Private objCol() As clsArtikelPreis

    Public ReadOnly Property Count() As Integer
        Get
            If objCol Is Nothing Then
                Return 0
            Else
                Return objCol.Length
            End If
        End Get
    End Property

    Public Sub setPreisCollection(ByVal col() As clsArtikelPreis)
        ' The array is stored as given, not copied, so later changes to the caller's array show
        ' here.
        objCol = col
    End Sub


    Default ReadOnly Property Item(ByVal I As Integer) As clsArtikelPreis
        Get
            If objCol Is Nothing Then
                Return New clsArtikelPreis(0.0, "€")
            Else
                ' Example: with two prices, index 1 returns the second price and index 2 a new
                ' zero price. That fallback is a new object on each call, so changes made to it
                ' are not kept.
                If objCol.Count > 0 And objCol.Count > I Then
                    Return objCol(I)
                Else
                    Return New clsArtikelPreis(0.0, "€")
                End If
            End If
        End Get
    End Property

    Public Sub AddArtikelPreis(ByVal P As clsArtikelPreis)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            Else
                ' The new upper bound equals the old length, so the array grows by one. With three
                ' prices, ReDim Preserve objCol(3) gives four slots and the new price goes to
                ' index 3.
                ReDim Preserve objCol(objCol.Count)
            End If
            objCol(objCol.Count - 1) = P
        Catch ex As Exception
        End Try
    End Sub

    Public Function getColSortedByPrice() As clsArtikelPreisCollection
        Try
            ' Order By is stable, so prices with equal VKBrutto keep their order, and the elements
            ' are shared, not copied. If no price was ever added, the query fails on the Nothing
            ' array and the Catch returns this same collection.
            Dim col() As clsArtikelPreis = (From P As clsArtikelPreis In objCol Order By P.VKBrutto Select P).ToArray
            Dim neueCol As New clsArtikelPreisCollection
            neueCol.setPreisCollection(col)
            Return neueCol
        Catch ex As Exception
            Return Me
        End Try
    End Function

End Class
