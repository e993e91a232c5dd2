' Display wrapper for a quick-access article row that adds short text, price and ISBN read from
' the Artikel table, and saves whenever the sort order changes. The constructor stores the row and
' the adapter, then reads Artikel_DORDEREL once. Unless test mode without article details is on,
' that read runs the article query and copies Matchcode and VK into KurzText and VK. The query
' result is cached in dt, so ISBN and any later reads reuse the same lookup.
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.Datentypen

Public Class clsDaten_Artikel_SchnellZugriff_Row_Anzeige
    Inherits clsDaten_Artikel_SchnellZugriff_Row_Definition

#Region "Properties"

    Private BeimSpeichern As Boolean = False

    Dim WithEvents objSchnellZugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapters.Artikel_Kasse_SchnellZugriffTableAdapter

    Private m_dt As DataTable
    ''' <summary>
    ''' The query runs lazily on first read and only while the cache is Nothing, so ArtikelIdent
    ''' must be set by then. An empty result is cached as well and is not retried.
    ''' </summary>
    Private Property dt As DataTable
        Get
            If m_dt Is Nothing Then
                m_dt = Vorgabewerte.SqlConnector.GetData("Select isnull(Matchcode,'') as Matchcode , Isnull(ISBn,'') AS ISBN,VK From Artikel WHERE Artikelident=" & ArtikelIdent)
            End If
            Return m_dt
        End Get
        Set(ByVal value As DataTable)
            m_dt = value
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing in both branches; its purpose is the side effect of filling KurzText and VK
    ''' from the first result row.
    ''' </summary>
    Public ReadOnly Property Artikel_DORDEREL
        Get
            Dim Result As Boolean = True

            If VorgabenVerwalten.globalVorgaben.TestModus_OhneArtikelDetails = False Then
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    KurzText = dt.Rows(0)("Matchcode")
                    ' NZ is given 0 as the fallback value for VK.
                    VK = UtilDouble.NZ(dt.Rows(0)("VK"), 0)
                End If
                Return Nothing
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property ISBN As String
        Get
            ' This reads dt directly, so it runs the query on first access even in test mode.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Return dt.Rows(0)("ISBN")
            Else
                Return String.Empty
            End If
        End Get
    End Property


    Private m_KurzText As String = ""
    Public Property KurzText() As String
        Get
            Return m_KurzText
        End Get
        Set(ByVal value As String)
            m_KurzText = value
        End Set
    End Property

    Private m_VK As Double
    Public Property VK() As Double
        Get
            Return m_VK
        End Get
        Set(ByVal value As Double)
            m_VK = value
        End Set
    End Property
#End Region

#Region "Methoden"

    Private Sub ZusatzInfosLesen()
        ' The assignment exists only to trigger the read of Artikel_DORDEREL.
        Dim BClass As ArtikelBase = Artikel_DORDEREL
    End Sub

    ''' <summary>
    ''' Unlike the base property, setting the sort order here writes the row through Speichern at
    ''' once; for example, moving an entry from position 3 to 1 is stored immediately.
    ''' </summary>
    Public Overrides Property Sortierung As Integer
        Get
            Return Row.Sortierung
        End Get
        Set(value As Integer)
            Row.Sortierung = value
            PropertyChanged("Sortierung")
            Speichern()
        End Set
    End Property

#End Region

    Public Sub Speichern()
        ' A call made while an Update is in progress returns without saving again.
        If BeimSpeichern = False Then
            BeimSpeichern = True

            objSchnellZugriffTableAdapter.Update(Row)

            BeimSpeichern = False
        End If
    End Sub

    Public Sub New(ByVal R As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow, ByVal objSchnellZugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapters.Artikel_Kasse_SchnellZugriffTableAdapter)
        MyBase.New(R)
        Me.Row = R
        Me.objSchnellZugriffTableAdapter = objSchnellZugriffTableAdapter
        ' Must run after Row is set, because the query reads ArtikelIdent from the row.
        ZusatzInfosLesen()
    End Sub

End Class
