''' <summary>The sales totals of the address (Adresse.GetAdrStatistikSummen).</summary>
Public Class AdrDetailsStatistik
    Inherits AdrDetailsListe

    Private ReadOnly m_Herkunft As DetailsKasseDatenHerkunft

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Herkunft As DetailsKasseDatenHerkunft)
        ' False: the list is read-only and never saved with the main form.
        MyBase.New(nAdresse, nMainForm, False)
        m_Herkunft = Herkunft
    End Sub

    Protected Overrides Function Abfrage() As String
        Return Nothing
    End Function

    ''' <summary>One row per total: its name and value.</summary>
    Public Overrides Sub ShowAdresse(ByVal nAdresse As Adresse)
        ' The table is built in memory instead of from a query; since the list is read-only,
        ' nothing is written back.
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        Dim Summen As AdrStatistikSummen = m_Adresse.GetAdrStatistikSummen()
        Dim dt As New DataTable
        dt.Columns.Add("Summe", GetType(String))
        dt.Columns.Add("Wert", GetType(Double))
        ' Every public property of type Double or Integer becomes a row, Integers as Double so
        ' they share the Wert column; other types are left out. Row order follows GetProperties,
        ' which .NET does not promise to be declaration order.
        For Each p In GetType(AdrStatistikSummen).GetProperties()
            If p.PropertyType Is GetType(Double) OrElse p.PropertyType Is GetType(Integer) Then dt.Rows.Add(p.Name, CDbl(p.GetValue(Summen)))
        Next
        bsListe.DataSource = dt
    End Sub
End Class
