''' <summary>
''' Holds one sort key for the article list: a column name or UserDef number, plus a direction.
''' GetSortierrichtungSql turns the direction into the matching SQL keyword.
''' </summary>
Public Class ArtikelEingrenzFilterSortierung

    Private m_SortiertNach As String
    ''' <summary>
    ''' Starts at -1 unless the three-argument constructor sets it.
    ''' </summary>
    Private m_SortiertNachUserDefNummer As Integer = -1
    Private m_SortierRichtung As SortierRichtungOption

    Public Sub New()

    End Sub

    Public Sub New(ByVal nSortiertNach As String, ByVal nSortiertNachUserDefNummer As Integer, ByVal nSortierRichtung As SortierRichtungOption)
        MyBase.New()
        Me.m_SortiertNach = nSortiertNach
        Me.m_SortiertNachUserDefNummer = nSortiertNachUserDefNummer
        Me.m_SortierRichtung = nSortierRichtung
    End Sub

    Public Enum SortierRichtungOption
        Aufsteigend
        Absteigend
    End Enum

    ''' <summary>
    ''' Only Aufsteigend gives ASC; every other value gives DESC. An instance from the empty
    ''' constructor keeps the enum's first member, Aufsteigend, so it sorts ascending.
    ''' </summary>
    Public Function GetSortierrichtungSql() As String
        If Me.m_SortierRichtung = SortierRichtungOption.Aufsteigend Then
            Return "ASC"
        Else
            Return "DESC"
        End If
    End Function

    Public Property SortiertNach() As String
        Get
            Return m_SortiertNach
        End Get
        Set(ByVal Value As String)
            m_SortiertNach = Value
        End Set
    End Property

    Public Property SortiertNachUserDefNummer() As Integer
        Get
            Return m_SortiertNachUserDefNummer
        End Get
        Set(ByVal Value As Integer)
            m_SortiertNachUserDefNummer = Value
        End Set
    End Property

    Public Property SortierRichtung() As SortierRichtungOption
        Get
            Return m_SortierRichtung
        End Get
        Set(ByVal Value As SortierRichtungOption)
            m_SortierRichtung = Value
        End Set
    End Property

End Class
