''' <summary>
''' The working times of one employee (an address) booked in Adressen_Personal_Zeiten over a
''' period, one line per booking with the employee's name. Art 0 prints every kind of time.
''' </summary>
Public Class clsPersonalzeiten
    Inherits clsDruckvorlage
    ''' <summary>
    ''' Zero or a negative value leaves out the condition on z.Art, because only values above 0 add
    ''' it. For example, an Art of -1 also prints every kind of time.
    ''' </summary>
    Private m_Art As Integer
    Private m_AdrNummer As Integer
    Private m_AdrGruppe As Integer
    Private m_VonDatum As Date
    Private m_BisDatum As Date

    Public Sub New(ByVal Art As Integer, ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer, ByVal VonDatum As Date, ByVal BisDatum As Date)
        MyBase.New(RegistrierteDruckvorlagen.DruckFormnummern.Personalzeiten, "Adressen.Personalzeiten", "$Daten$Formular\AdressenPersonalzeiten.LST", combit.ListLabel25.LlProject.List)
        m_Art = Art
        m_AdrNummer = AdrNummer
        m_AdrGruppe = AdrGruppe
        m_VonDatum = VonDatum
        m_BisDatum = BisDatum
    End Sub

    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLStatement(False))
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function

    ''' <summary>
    ''' Returns Nothing when createSQLCommand gives no command. In design mode it overwrites the
    ''' address and period fields, so a later GetDataSet on the same instance queries that employee
    ''' and period.
    ''' </summary>
    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand
        Dim cmd = createSQLCommand()
        If cmd Is Nothing Then Return Nothing
        ' The designer shows the last year of the employee with the latest booking.
        If Design Then
            ' With no booking in the table, the address passed to the constructor stays in place.
            Dim dt As DataTable = LoadDaten("SELECT TOP 1 AdrNummer, AdrGruppe FROM Adressen_Personal_Zeiten ORDER BY BuchungsDatum DESC").Tables(0)
            If dt.Rows.Count > 0 Then
                m_AdrNummer = dt.Rows(0).Item("AdrNummer")
                m_AdrGruppe = dt.Rows(0).Item("AdrGruppe")
            End If
            ' The period runs from this moment one year ago to this moment, time of day included,
            ' because Now is used and not Today.
            m_VonDatum = Now.AddYears(-1)
            m_BisDatum = Now
        End If
        ' Both bounds compare with the full DateTime. A booking dated later on the day of
        ' m_BisDatum than its time of day falls outside the period.
        cmd.CommandText = "SELECT z.ID, z.BuchungsDatum, z.Art, z.Zeitart, z.Von, z.Bis, z.Menge, z.Bemerkung, z.Geprüft, z.Uebergeben, " &
            "z.AdrNummer, z.AdrGruppe, a.SuchName, a.Name1, a.Name2 FROM Adressen_Personal_Zeiten z " &
            "LEFT JOIN Adressen a ON a.Nummer = z.AdrNummer AND a.Gruppe = z.AdrGruppe " &
            "WHERE z.AdrNummer = @AdrNummer AND z.AdrGruppe = @AdrGruppe AND z.BuchungsDatum >= @VonDatum AND z.BuchungsDatum <= @BisDatum" &
            If(m_Art > 0, " AND z.Art = @Art", "") & " ORDER BY z.BuchungsDatum, z.Von"
        cmd.Parameters.AddWithValue("@AdrNummer", m_AdrNummer)
        cmd.Parameters.AddWithValue("@AdrGruppe", m_AdrGruppe)
        cmd.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = m_VonDatum
        cmd.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = m_BisDatum
        ' @Art is always added, even when the text does not use it because m_Art is not above 0.
        cmd.Parameters.AddWithValue("@Art", m_Art)
        ' The template gets the period as culture-formatted short date text, not as dates.
        objLL.Variables.Add("Zeitraum.Von", m_VonDatum.ToShortDateString())
        objLL.Variables.Add("Zeitraum.Bis", m_BisDatum.ToShortDateString())
        Return cmd
    End Function

End Class
