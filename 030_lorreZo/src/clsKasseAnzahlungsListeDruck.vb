''' <summary>
''' Builds the data and report variables for a List &amp; Label list of register down payments:
''' Kasse_Anzahlungen rows joined with their Adressen row on number and group. Each constructor only
''' stores a filter combination. GetDataSet and GetDesignDataSet both pass the command from
''' getSQLStatement to LoadDaten, so the filtering and the Druck.* variables are set up at print
''' time. Unset dates hold the default DateTime, and a customer number of 0 means no customer
''' filter.
''' </summary>
Public Class clsKasseAnzahlungsListeDruck
    Inherits clsDruckvorlage

    Private m_DruckTyp As AnzahlungsListenTyp
    ''' <summary>
    ''' A DateTime assigned Nothing holds DateTime.MinValue, and getSQLStatement reads that value as
    ''' "no date bound".
    ''' </summary>
    Private m_VonDatum As DateTime = Nothing
    Private m_BisDatum As DateTime = Nothing
    ''' <summary>
    ''' Only values above 0 add a customer filter, so 0 or a negative number lists all customers.
    ''' </summary>
    Private m_KundenNr As Long = 0

    Private cmdStapel As SqlClient.SqlCommand
    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLStatement(False))
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function

    Public Sub New(ByVal VonDatum As DateTime, ByVal BisDatum As DateTime, ByVal DruckTyp As AnzahlungsListenTyp)
        '#Parameterbeschreibung
        '#VonDatum,Nein,Datum,0,Nothing
        '#BisDatum,Nein,Datum,0,Nothing
        '#DruckTyp,Ja,AnzahlungsListenTyp,0,True
        MyBase.New(22002, "Kasse.Anzahlungsliste", "$Daten$Formular\KasseAnzahlungsListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = VonDatum
        m_BisDatum = BisDatum
        m_KundenNr = 0
        m_DruckTyp = DruckTyp
    End Sub

    ''' <summary>
    ''' Leaves both dates and the customer unset, so the list covers every down payment of the
    ''' chosen type.
    ''' </summary>
    Public Sub New(ByVal DruckTyp As AnzahlungsListenTyp)
        '#Parameterbeschreibung
        '#DruckTyp,Ja,AnzahlungsListenTyp,0,True
        MyBase.New(22002, "Kasse.Anzahlungsliste", "$Daten$Formular\KasseAnzahlungsListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = Nothing
        m_BisDatum = Nothing
        m_KundenNr = 0
        m_DruckTyp = DruckTyp
    End Sub

    ''' <summary>
    ''' Filters by customer without any date bounds.
    ''' </summary>
    Public Sub New(ByVal KundenNr As Long, ByVal DruckTyp As AnzahlungsListenTyp)
        '#Parameterbeschreibung
        '#KundenNr,Nein,Long,0,Nothing
        '#DruckTyp,Ja,AnzahlungsListenTyp,0,True
        MyBase.New(22002, "Kasse.Anzahlungsliste", "$Daten$Formular\KasseAnzahlungsListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = Nothing
        m_BisDatum = Nothing
        m_KundenNr = KundenNr
        m_DruckTyp = DruckTyp
    End Sub

    Public Sub New(ByVal KundenNr As Long, ByVal VonDatum As DateTime, ByVal BisDatum As DateTime, ByVal DruckTyp As AnzahlungsListenTyp)
        '#Parameterbeschreibung
        '#KundenNr,Nein,Long,0,Nothing
        '#VonDatum,Nein,Datum,0,Nothing
        '#BisDatum,Nein,Datum,0,Nothing
        MyBase.New(22002, "Kasse.Anzahlungsliste", "$Daten$Formular\KasseAnzahlungsListe.LST", combit.ListLabel25.LlProject.List)
        m_VonDatum = VonDatum
        m_BisDatum = BisDatum
        m_KundenNr = KundenNr
        m_DruckTyp = DruckTyp
    End Sub

    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand
        Dim cmd = createSQLCommand()

        Dim com As New SqlClient.SqlConnection
        com.ConnectionString = ConnectString
        com.Open()
        Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = com.ConnectionString

        ' The statement ends in WHERE, so the status branch below has to append a condition before
        ' any AND clause.
        cmd.CommandText = " SELECT Adressen.*, Kasse_Anzahlungen.* FROM Adressen " & _
                " INNER JOIN Kasse_Anzahlungen ON (Adressen.Nummer = Kasse_Anzahlungen.AdrNummer) AND (Adressen.Gruppe = Kasse_Anzahlungen.AdrGruppe)" & _
                " WHERE "

        Dim sqlPrefix = "Kasse_Anzahlungen."

        If m_DruckTyp = AnzahlungsListenTyp.erledigte Then
            cmd.CommandText &= sqlPrefix & "Erledigt<>0 "
        ElseIf m_DruckTyp = AnzahlungsListenTyp.offene Then
            cmd.CommandText &= sqlPrefix & "Erledigt=0 "
        Else
            ' Any type other than erledigte or offene matches every row; the always-true condition
            ' keeps the WHERE valid for the AND clauses that follow.
            cmd.CommandText &= "(" & sqlPrefix & "Erledigt=0 OR " & sqlPrefix & "Erledigt<>0) "
        End If

        ' Comparing with Nothing compares with DateTime.MinValue, so a date at exactly that value
        ' counts as unset.
        If Not m_VonDatum.Equals(Nothing) Then
            cmd.CommandText &= " AND " & sqlPrefix & "AnlageZeit>=@VonDatum "
            cmd.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = m_VonDatum
            objLL.Variables.Add("Druck.VonDatum", m_VonDatum.ToString(), combit.ListLabel25.LlFieldType.Text)
        Else
            objLL.Variables.Add("Druck.VonDatum", "", combit.ListLabel25.LlFieldType.Text)
        End If

        If Not m_BisDatum.Equals(Nothing) Then
            cmd.CommandText &= " AND " & sqlPrefix & "AnlageZeit<=@BisDatum "
            cmd.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = m_BisDatum
            objLL.Variables.Add("Druck.BisDatum", m_BisDatum.ToString(), combit.ListLabel25.LlFieldType.Text)
        Else
            objLL.Variables.Add("Druck.BisDatum", "", combit.ListLabel25.LlFieldType.Text)
        End If

        If m_KundenNr > 0 Then
            cmd.CommandText &= " AND " & sqlPrefix & "AdrNummer=@KundenNr "
            cmd.Parameters.Add("@KundenNr", SqlDbType.Int).Value = m_KundenNr
            objLL.Variables.Add("Druck.KundenNr", CStr(m_KundenNr), combit.ListLabel25.LlFieldType.Numeric_Integer)
        Else
            objLL.Variables.Add("Druck.KundenNr", CStr(0), combit.ListLabel25.LlFieldType.Numeric_Integer)
        End If

        ' Newest down payments come first.
        cmd.CommandText &= " ORDER BY " & sqlPrefix & "AnlageZeit DESC"
        objLL.Variables.Add("Druck.Bezeichnung", getListenBezeichnung(m_DruckTyp), combit.ListLabel25.LlFieldType.Text)

        objLL.AutoShowPrintOptions = True

        Return cmd

    End Function

    ''' <summary>
    ''' Returns the list title for Druck.Bezeichnung; any unlisted value falls back to
    ''' "Anzahlungsliste".
    ''' </summary>
    Private Function getListenBezeichnung(ByVal Drucktyp As AnzahlungsListenTyp) As String
        Select Case Drucktyp
            Case AnzahlungsListenTyp.alle
                Return "Anzahlungen"
            Case AnzahlungsListenTyp.erledigte
                Return "Erledigte Anzahlungen"
            Case AnzahlungsListenTyp.offene
                Return "Offene Anzahlungen"
            Case Else
                Return "Anzahlungsliste"
        End Select
    End Function

End Class
