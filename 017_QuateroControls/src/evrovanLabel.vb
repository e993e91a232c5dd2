' Label that, when its control is created, can replace its text with the home currency code read
' from the database. The lookup runs once in OnCreateControl and writes MyBase.Text directly.
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class evrovanLabel
    Inherits Label

    Private m_WährungAnzeigen As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property EvrovanWährungAnzeigen() As Boolean
        Get
            Dim flag As Boolean = Me.m_WährungAnzeigen
            Return flag
        End Get
        Set(ByVal value As Boolean)
            Me.m_WährungAnzeigen = value
        End Set
    End Property

    Protected Overrides sub OnCreateControl()
        Mybase.OnCreateControl()
        ' Or is not short-circuiting and groups separately, so a non-Nothing AccessApplication
        ' triggers the lookup even when EvrovanWährungAnzeigen is False.
        If ((Me.m_WährungAnzeigen AndAlso Not UtilString.IsStringLeer(SqlConnect.ConnectionString)) Or UtilDienst.AccessApplication IsNot Nothing) Then
            MyBase.Text = UtilString.NZ(GetHauswaehrungWKZ)
        End If
    End Sub

    Private Function GetHauswaehrungWKZ() As String
        ' The subquery takes Wert from the Vorgaben row named 'Hauswaehrung', using 1 when Wert is
        ' NULL, and left-joins Währungen on WKZID to return that row's WKZ.
        Return CtlConnect.SqlConnector.GetOneValue("SELECT w.WKZ " & _
                                                   " FROM  (SELECT isnull(Wert, 1) As Hausw " & _
                                                        "FROM Vorgaben " & _
                                                        "WHERE Vorgaben.Feldname='Hauswaehrung') As TmpHausw " & _
                                                        " LEFT JOIN Währungen As w ON w.WKZID=TmpHausw.Hausw ")
    End Function

End Class
