Imports Quatero.Basis.Datentypen
''' <summary>
''' A resource type from pm_Objekttypen. The constants are the built-in ids, and GetNextNummer
''' numbers only rows with Eigener=1.
''' </summary>
Public Class tpObjekttyp
    Protected m_TypId As Integer
    Protected m_Bezeichnung As String
    Protected m_Eigener As Boolean

    'Der VB-DAL definiert andere ObjektTypen im GUI, und dle DB stimmt mit dem GUI, nicht mit dem Dal überein.
    'Der VBDAL-Programmierer hat das als nicht zutreffend gekennzeichnet. Generell kann man eine übergreifende
    'Ressource mehrere Projeckte abbilden (z.B. Gruppe mit Projekt), jeder Objekttyp im GUI hat eine bestimmte Form der Detaileingabe,
    'also z.B. mit oder ohne Stunden. Gruppen sind z.b normalerweise unabhängig zeitlich, auch wenn sie für ein Projekt zusammengestellt sind, im 
    'gegensatz zu Monteurplantermine, die Projektgebunden sind.
    'Das Konzept hat mehrer Freiheitsgrade, das angepaßte Problem im VBDAL PRojekt löst aber das normale Problem

    Public Const objTypAlle As Integer = 0
    ''' <summary>
    ''' objTypAlle (0) is only a filter value: GetSqlFilter turns it into "&gt;0", which matches
    ''' every stored type.
    ''' </summary>
    Public Const objTypMonteur As Integer = 1
    Public Const objTypWerkzeug As Integer = 2
    Public Const objTypFahrzeug As Integer = 3
    Public Const objTypGruppe As Integer = 4

    Public Const objTypProjekt As Integer = 5

    ''' <summary>
    ''' Types of the older planner data layer that are no bookable resource: None, no type (0), and
    ''' StdMonteur, which this database has no row for (-1).
    ''' </summary>
    Public Const None As Integer = objTypAlle
    Public Const StdMonteur As Integer = -1

    Public Sub New()
    End Sub

    Public Sub New(ByVal objektTyp As tpObjekttypId)
        m_TypId = objektTyp
    End Sub

    ''' <summary>
    ''' Returns the comparison appended to "TypId": type 3 gives "=3", and objTypAlle gives "&gt;0".
    ''' </summary>
    Public Function GetSqlFilter() As String
        Select Case m_TypId
            Case objTypAlle
            Case Else
                Return "=" & m_TypId
        End Select

        Return ">0"
    End Function

    ''' <summary>
    ''' Counts the objects of this type. It is 0 when none exist or the type is not in
    ''' pm_Objekttypen.
    ''' </summary>
    Public Function GetObjektCount() As Integer
        Dim dtRecs As DataTable

        dtRecs = tpConnect.SqlConnector.GetData("SELECT t.TypId FROM pm_Objekttypen As t " & _
                                     " INNER JOIN pm_Objekte As o ON o.TypId=t.TypId " & _
                                     " WHERE t.TypId=" & m_TypId)
        Return dtRecs.Rows.Count
    End Function

    ''' <summary>
    ''' Ids of Eigener types start above 100. With none stored MAX is NULL and the result is 101,
    ''' and a maximum of 104 gives 105. The Else path returns 100 only if the query yields no row at
    ''' all.
    ''' </summary>
    Public Shared Function GetNextNummer() As Integer
        Dim dtRecs As DataTable

        dtRecs = tpConnect.SqlConnector.GetData("SELECT MAX(TypId) As MaxTypId FROM pm_Objekttypen WHERE Eigener=1")
        If dtRecs.Rows.Count > 0 Then
            Return UtilString.NZ(dtRecs.Rows(0)("MaxTypId"), 100) + 1
        Else
            Return 100
        End If
    End Function

#Region "Properties"
    Public Property TypId() As Integer
        Get
            Return m_TypId
        End Get
        Set(ByVal Value As Integer)
            m_TypId = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    Public Property Eigener() As Boolean
        Get
            Return m_Eigener
        End Get
        Set(ByVal Value As Boolean)
            m_Eigener = Value
        End Set
    End Property
#End Region

End Class
