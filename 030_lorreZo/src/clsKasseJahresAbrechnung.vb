' Produces the data and header variables for a register annual statement. It lists the items sold
' from KassenVorgänge, joined to their KassenBelege receipt and, through a left join, to the
' customer's Adressen row. The rows are limited to a date range and optionally to one customer,
' one register and one transaction type. Both data-set methods go through getSQLStatement, which
' builds the command, sets company and customer variables on objLL and hands the command back to
' LoadDaten. Design mode overwrites the stored customer and dates with a sample customer and the
' last year, and these values stay in the fields afterwards.
Imports Belletra.POS


Public Class clsKasseJahresAbrechnung
    Inherits clsDruckvorlage
    ''' <summary>
    ''' Customer number and group. A number of 0 or less drops the customer filter and leaves the
    ''' Kunde.* variables empty.
    ''' </summary>
    Private m_AdrNummer As Integer = 0
    Private m_AdrGruppe As Integer = 0
    Private m_VonDatum As DateTime
    Private m_BisDatum As DateTime
    ''' <summary>
    ''' Register number and transaction type. Values of 0 or less, such as the -1 parameter
    ''' defaults, add no filter.
    ''' </summary>
    Private m_kassenNummer As Integer = 0
    Private m_VorgangsArt As Integer = 0
    Private cmdStapel As SqlClient.SqlCommand
    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLStatement(False))
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function

    Public Sub New(ByVal KundenNummer As Integer, ByVal KundenGruppe As Integer, ByVal VonDatum As DateTime, ByVal bisDatum As DateTime, ByVal KassenNr As Integer, ByVal VorgangsArt As Integer)
        '#Parameterbeschreibung
        '#KundenNummer,Ja,Ganzzahl,0,0
        '#KundenGruppe,Ja,Ganzzahl,0,0
        '#VonDatum,Ja,Datum,0,True
        '#bisDatum,Ja,Datum,0,True
        '#KassenNr,Ja,Ganzzahl,0,-1
        '#VorgangsArt,Ja,Ganzzahl,0,-1
        MyBase.New(22001, "Kasse.Jahresabrechnung", "$Daten$Formular\KasseJahresabrechnung.LST", combit.ListLabel25.LlProject.List)
        m_AdrNummer = KundenNummer
        m_AdrGruppe = KundenGruppe
        m_VonDatum = VonDatum
        m_BisDatum = bisDatum
        m_kassenNummer = KassenNr
        m_VorgangsArt = VorgangsArt
    End Sub

    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand
        Dim cmd = createSQLCommand()
        ' Design mode needs at least one KassenBelege row with a positive AdrGruppe and AdrNummer,
        ' because the first row is read without a count check. The date taken from that row is
        ' then replaced by the range from one year ago to now.
        If Design Then
            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter("SELECT TOP 1 AdrGruppe, AdrNummer, Datum FROM KassenBelege WHERE AdrGruppe > 0 and AdrNummer > 0", ConnectString)
            da.Fill(ds)
            m_AdrGruppe = ds.Tables(0).Rows(0).Item("AdrGruppe")
            m_AdrNummer = ds.Tables(0).Rows(0).Item("AdrNummer")
            m_VonDatum = ds.Tables(0).Rows(0).Item("Datum")
            m_VonDatum = Now.AddYears(-1)
            m_BisDatum = Now
            da = Nothing
            ds = Nothing
        End If
        ' Two address schemas are handled. For Softwarehaus 1 the Adressen table has Strasse and
        ' Anrede_Titel; otherwise Straße is aliased to Strasse and Anrede_Titel is an empty
        ' literal, so the layout sees the same columns either way.
        If Quatero.Basis.App.Softwarehaus = 1 Then
            cmd.CommandText = "SELECT KassenVorgänge.Datum, KassenVorgänge.ISBN, KassenVorgänge.MatchCode, KassenVorgänge.Bezeichnung, KassenVorgänge.Menge, KassenVorgänge.MWSt, " _
                         & "KassenVorgänge.MwstSatz, KassenVorgänge.VK, KassenVorgänge.Rabatt, KassenVorgänge.Vk2, Adressen.Name1, " _
                         & "Adressen.Name2, Adressen.Anrede, Adressen.Strasse, Adressen.Land, Adressen.Ort, KassenBelege.AdrNummer, " _
                         & "Adressen.Anrede_Titel, Adressen.PLZ, Adressen.Land " _
                         & "FROM (KassenBelege INNER JOIN KassenVorgänge ON (KassenBelege.KassenNr = KassenVorgänge.KassenNr) And (KassenBelege.BelegNr = KassenVorgänge.BelegNr)) " _
                         & "LEFT JOIN Adressen ON (KassenBelege.AdrNummer = Adressen.Nummer) And (KassenBelege.AdrGruppe = Adressen.Gruppe) "
        Else
            cmd.CommandText = "SELECT KassenVorgänge.Datum, KassenVorgänge.ISBN, KassenVorgänge.MatchCode, KassenVorgänge.Bezeichnung, KassenVorgänge.Menge, KassenVorgänge.MWSt, " _
                        & "KassenVorgänge.MwstSatz, KassenVorgänge.VK, KassenVorgänge.Rabatt, KassenVorgänge.Vk2, Adressen.Name1, " _
                        & "Adressen.Name2, Adressen.Anrede, Adressen.Straße as Strasse, Adressen.Land, Adressen.Ort, KassenBelege.AdrNummer, " _
                        & "'' as Anrede_Titel, Adressen.PLZ, Adressen.Land " _
                        & "FROM (KassenBelege INNER JOIN KassenVorgänge ON (KassenBelege.KassenNr = KassenVorgänge.KassenNr) And (KassenBelege.BelegNr = KassenVorgänge.BelegNr)) " _
                        & "LEFT JOIN Adressen ON (KassenBelege.AdrNummer = Adressen.Nummer) And (KassenBelege.AdrGruppe = Adressen.Gruppe) "
        End If

        ' Customer number and group are concatenated as literals, while the dates stay parameters.
        ' Both branches end with the date range so the optional AND clauses can follow.
        If m_AdrNummer <= 0 Then
            cmd.CommandText &= "WHERE Kassenbelege.Datum>=@VonDatum and KassenBelege.Datum<=@BisDatum "
        Else
            cmd.CommandText &= "WHERE KassenBelege.AdrNummer=" & m_AdrNummer & " AND KassenBelege.AdrGruppe=" & m_AdrGruppe & " AND Kassenbelege.Datum>=@VonDatum and KassenBelege.Datum<=@BisDatum "
        End If
        ' Example: KassenNr 3 and VorgangsArt 2 append " AND Kassenbelege.KassenNr=3 AND
        ' Kassenvorgänge.VorgangsArt='2'", which compares the transaction type as text.
        If m_kassenNummer > 0 Then
            cmd.CommandText &= " AND Kassenbelege.KassenNr=" & m_kassenNummer
        End If
        If m_VorgangsArt > 0 Then
            cmd.CommandText &= " AND Kassenvorgänge.VorgangsArt='" & m_VorgangsArt.ToString & "'"
        End If
        cmd.CommandText &= " ORDER BY KassenVorgänge.Datum DESC;"
        ' The date parameters are filled from the fields at this point, so in design mode they
        ' carry the replaced one-year range.
        cmd.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = m_VonDatum
        cmd.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = m_BisDatum
        Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = ConnectString
        ' Company header data come from the global firm settings and are registered as report
        ' variables.
        Dim firma = Belletra.Basis.Variables.GlobalVar.getFirmierung()
        InsertFirmenDatenAsVariables(firma)
        ' Both full date-times are joined with " - " using the current culture's default format.
        objLL.Variables.Add("Abrechnungsjahr", m_VonDatum.ToString() & " - " & m_BisDatum.ToString())
        ' Runs the finished command once here only to read the customer's address. The same
        ' command is still returned and run again by LoadDaten.
        Dim dtKunde As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData(cmd)
        ' Without a customer, the Kunde.* variables are still registered as empty so the layout
        ' can reference them; KundenNr carries the 0 or negative number.
        If m_AdrNummer <= 0 Then
            objLL.Variables.Add("Kunde.Name1", "")
            objLL.Variables.Add("Kunde.Name2", "")
            objLL.Variables.Add("Kunde.Anrede", "")
            objLL.Variables.Add("Kunde.Strasse", "")
            objLL.Variables.Add("Kunde.Land", "")
            objLL.Variables.Add("Kunde.Ort", "")
            objLL.Variables.Add("Kunde.PLZ", "")
            objLL.Variables.Add("Kunde.Anrede_Titel", "")
            objLL.Variables.Add("Kunde.KundenNr", m_AdrNummer)
        Else
            ' Every row of the customer carries the same joined address, so the first row is
            ' enough. If the customer has no rows in the range, no Kunde.* variables are added at
            ' all.
            If Not dtKunde Is Nothing AndAlso dtKunde.Rows.Count > 0 Then
                With dtKunde.Rows(0)
                    objLL.Variables.Add("Kunde.Name1", .Item("Name1"))
                    objLL.Variables.Add("Kunde.Name2", .Item("Name2"))
                    objLL.Variables.Add("Kunde.Anrede", .Item("Anrede"))
                    objLL.Variables.Add("Kunde.Strasse", .Item("Strasse"))
                    objLL.Variables.Add("Kunde.Land", .Item("Land"))
                    objLL.Variables.Add("Kunde.Ort", .Item("Ort"))
                    objLL.Variables.Add("Kunde.PLZ", .Item("PLZ"))
                    objLL.Variables.Add("Kunde.Anrede_Titel", .Item("Anrede_Titel"))
                    objLL.Variables.Add("Kunde.KundenNr", m_AdrNummer)
                End With
            End If
        End If

        Return cmd
    End Function

End Class
