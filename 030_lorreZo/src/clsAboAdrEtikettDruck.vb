' Two print templates are defined here: one supplies address logbook notes to a list form, the
' other supplies subscription address labels. Both derive from clsDruckvorlage and answer
' GetDataSet with real print data and GetDesignDataSet with data for the form designer. The notes
' class picks its query from the constructor that was used: one note, all notes of one address, or
' a batch command passed in by the caller. It then passes that query to the inherited LoadDaten.
' The label class instead reads rows staged in a temporary table, and on each new-page event
' copies the next row into List & Label variables, so its DataSet must be filled before pages are
' produced.
Imports combit.ListLabel25
Imports Belletra.Basis.Variables

Public Class clsAdressenNotizDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' Chooses the branch taken in getSQLStatement; it is fixed by the constructor and never
    ''' changes afterwards.
    ''' </summary>
    Private m_DruckTyp As RegistrierteDruckvorlagen.NotizdruckListenTyp
    Private Gruppe As Integer
    Private Nummer As Long
    ''' <summary>
    ''' Only the single-note constructor stores a real entry id; the list constructor stores -1, and
    ''' only the single-note print query reads this field.
    ''' </summary>
    Private LogID As Long
    ''' <summary>
    ''' Set only by the batch constructor; getSQLStatement returns this command unchanged for batch
    ''' printing, so its text, parameters and connection are entirely the caller's.
    ''' </summary>
    Private cmdStapel As SqlClient.SqlCommand


    Public Overrides Function GetDataSet() As DataSet

        Return LoadDaten(getSQLStatement(False))
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLStatement(True))
    End Function


    ''' <summary>
    ''' Single note: selects one logbook entry by group, address number and LogID, using template id
    ''' 10000.
    ''' </summary>
    Public Sub New(ByVal Gruppe As Integer, ByVal AdrNummer As Long, ByVal LogID As Long)
        MyBase.New(10000, "AdressenNotizEinzel", "$Daten$Formular\AdressenNotizblatt.LST", LlProject.List)

        m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Einzelnotiz
        Me.Gruppe = Gruppe
        Nummer = AdrNummer
        Me.LogID = LogID

    End Sub


    ''' <summary>
    ''' List mode prints every note of one address, ordered by LogID; it shares template id 10001
    ''' with batch mode.
    ''' </summary>
    Public Sub New(ByVal Gruppe As Integer, ByVal AdrNummer As Long)
        MyBase.New(10001, "AdressenNotizListe", "$Daten$Formular\AdressenNotizListe.LST", LlProject.List)

        m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Liste
        Me.Gruppe = Gruppe
        Nummer = AdrNummer
        LogID = -1

    End Sub

    ''' <summary>
    ''' Batch mode leaves Gruppe, Nummer and LogID at 0, because the supplied command carries its
    ''' own filter.
    ''' </summary>
    Public Sub New(ByVal cmdSQL As SqlClient.SqlCommand)
        MyBase.New(10001, "AdressenNotizListe", "$Daten$Formular\AdressenNotizListe.LST", LlProject.List)
        m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Stapel
        cmdStapel = cmdSQL
    End Sub

    ''' <summary>
    ''' Design mode drops the key filters so the designer gets sample rows from notes that already
    ''' exist; print mode applies the keys or uses the batch command.
    ''' </summary>
    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand
        Dim cmdSQL As SqlClient.SqlCommand = createSQLCommand()
        '==> bei Design mit tw. vorhandenen Notizen arbeiten!

        If m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Einzelnotiz Then
            If Design Then
                ' With no WHERE clause, TOP 1 returns one arbitrary joined entry as a sample, and
                ' no parameters are added. Date style 104 yields dd.mm.yyyy, and style 108 cut to
                ' varchar(5) yields hh:mi, so follow-ups read as "dd.mm.yyyy hh:mi".
                cmdSQL.CommandText = "SELECT TOP 1 AdressenLogbuch.LogID, AdressenLogbuch.AdrGruppe, AdressenLogbuch.AdrNummer,   " & _
                      "Convert(varchar(10), AdressenLogbuch.Datum, 104) As Datum, AdressenLogbuch.Bearbeiter, " & _
                      "AdressenLogbuch.Bemerkung, CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As Wiedervorlage,  " & _
                      "Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As  " & _
                      "WiedervorlageDatum, '' AS Erfasser, " & _
                      "Adressen.SuchName, Adressen.Name1, Adressen.Name2, " & _
                      "Adressen.PLZ, Adressen.Ort, Adressen.Strasse AS Straße, Adressen.Land, Adressen.Telefon  " & _
                      "FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer " & _
                      "AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe "
            Else
                cmdSQL.CommandText = "SELECT AdressenLogbuch.LogID, AdressenLogbuch.AdrGruppe, AdressenLogbuch.AdrNummer,   " & _
                           "Convert(varchar(10), AdressenLogbuch.Datum, 104) As Datum, AdressenLogbuch.Bearbeiter, " & _
                           "AdressenLogbuch.Bemerkung, CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As Wiedervorlage,  " & _
                           "Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As  " & _
                           "WiedervorlageDatum, '' AS Erfasser, " & _
                           "Adressen.SuchName, Adressen.Name1, Adressen.Name2, " & _
                           "Adressen.PLZ, Adressen.Ort, Adressen.Strasse AS Straße, Adressen.Land, Adressen.Telefon  " & _
                           "FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer " & _
                           "AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe "
                ' The base text ends in a space, so the WHERE clause can be appended directly; all
                ' three keys must match, which limits the result to the rows of that one entry.
                cmdSQL.CommandText &= "WHERE AdrGruppe=@Gruppe AND AdrNummer=@Nummer " & _
                 " AND AdressenLogbuch.LogId=@LogID " & _
                 " ORDER BY AdressenLogbuch.LogID "
                cmdSQL.Parameters.AddWithValue("@Gruppe", Gruppe)
                cmdSQL.Parameters.AddWithValue("@Nummer", Nummer)
                cmdSQL.Parameters.AddWithValue("@LogID", LogID)
            End If
        Else
            ' This base query serves list and batch mode; it ends without a trailing space, so
            ' every fragment appended to it starts with one.
            cmdSQL.CommandText = "SELECT AdressenLogbuch.LogID, AdressenLogbuch.AdrGruppe, AdressenLogbuch.AdrNummer,   " & _
                          "Convert(varchar(10), AdressenLogbuch.Datum, 104) As Datum, AdressenLogbuch.Bearbeiter, " & _
                          "AdressenLogbuch.Bemerkung, CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As Wiedervorlage,  " & _
                          "Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As  " & _
                          "WiedervorlageDatum, '' AS Erfasser, " & _
                          "Adressen.SuchName, Adressen.Name1, Adressen.Name2, " & _
                          "Adressen.PLZ, Adressen.Ort, Adressen.Strasse AS Straße, Adressen.Land, Adressen.Telefon  " & _
                          "FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer " & _
                          "AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe"
            ' In design, list and batch mode both get every note with text across all addresses,
            ' unfiltered by key and unordered.
            If Design Then
                cmdSQL.CommandText &= " WHERE AdressenLogbuch.Bemerkung IS NOT NULL"
            Else
                ' Otherwise this is batch mode, where the command built above is discarded and
                ' cmdStapel is returned in its place.
                If m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Liste Then
                    cmdSQL.CommandText &= " WHERE AdrGruppe=@Gruppe AND AdrNummer=@Nummer " & _
                          " ORDER BY AdressenLogbuch.LogID "

                    cmdSQL.Parameters.AddWithValue("@Gruppe", Gruppe)
                    cmdSQL.Parameters.AddWithValue("@Nummer", Nummer)
                Else
                    ' Stapel
                    cmdSQL = cmdStapel
                End If


            End If

        End If

        Return cmdSQL

    End Function


End Class

''' <summary>
''' Prints labels for subscription addresses staged in TMP_AboAdressEtikett, one row per label page.
''' </summary>
Public Class clsAboAdressEtikettDruck
    Inherits clsDruckvorlage

    Private m_DruckTyp As RegistrierteDruckvorlagen.NotizdruckListenTyp
    ''' <summary>
    ''' Index of the row that the next new-page event will publish; it wraps back to 0 after the
    ''' last row.
    ''' </summary>
    Private currentRow As Integer
    Private objDruckOptionen As clsBestDruckOptionen
    ''' <summary>
    ''' Created once per instance and filled by LoadDaten; LLNewPage reads only table 0.
    ''' </summary>
    Private objDS As New DataSet


    ''' <summary>
    ''' Print and design both load the same staged rows, so the designer needs staged data to show
    ''' anything.
    ''' </summary>
    Public Overrides Function GetDataSet() As DataSet

        Return LoadDaten()
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten()
    End Function

    ''' <summary>
    ''' Publishes every column of the current row as a variable named after the column, then
    ''' advances the index. With 3 rows, pages 1 to 4 use rows 0, 1, 2, 0.
    ''' </summary>
    Friend Overrides Sub LLNewPage(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineNewPageEventArgs)
        MyBase.LLNewPage(sender, e)
        Try
            Dim row As DataRow = objDS.Tables(0).Rows(currentRow)
            For Each Col As System.Data.DataColumn In objDS.Tables(0).Columns
                Dim wert
                ' Nothing and DBNull both become an empty string, so each variable always receives
                ' a value.
                If row(Col.ColumnName) Is Nothing Then
                    wert = ""
                ElseIf IsDBNull(row(Col.ColumnName)) Then
                    wert = ""
                Else
                    wert = row(Col.ColumnName)
                End If
                ParentFormAusdrucke.objLL.Variables.Add(Col.ColumnName, wert)
            Next
        Catch ex As Exception
            ' If the table is empty, Rows(0) throws; the message is shown and the index handling
            ' below still runs.
            MsgBox(ex.Message)
        End Try

        currentRow += 1
        ' Resets to 0 when the index passes the last row, and also when the table is empty,
        ' because Count - 1 is then -1.
        If currentRow > objDS.Tables(0).Rows.Count - 1 Then currentRow = 0

    End Sub
    Public Sub New()
        ' Label project type, unlike the list projects of the notes class.
        MyBase.New(10013, "AboAdressenEtikett", "$Daten$Formular\AboAdrEtikett.Lbl", LlProject.Label)
    End Sub

    Private Function LoadDaten() As DataSet

        Dim conn As New SqlClient.SqlConnection
        Dim SqlDataAdapter As SqlClient.SqlDataAdapter
        Dim ta As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter

        ' Inner joins keep only staged rows whose article, address and subscription all exist.
        ' Artikel adds no columns and acts only as a filter. Subscription columns are prefixed
        ' ABO_ so they do not clash with the columns of Adressen.*.
        SqlDataAdapter = New SqlClient.SqlDataAdapter("SELECT Adressen.*, " +
                                                      "Buchabos.Nummer as Abo_Nummer, " +
                                                      "BuchAbos.ZahlungZiel as ABO_ZahlungZiel, " +
                                                      "Buchabos.VonDatum as ABO_VonDatum, " +
                                                      "Buchabos.BisDatum as ABO_BisDatum, " +
                                                      "Buchabos.Vertragseit AS ABO_Vertragseit, " +
                                                      "Buchabos.Versandkosten as ABO_Versandkosten, " +
                                                      "Buchabos.Liefern AS ABO_Liefern," +
                                                      "Buchabos.Sachbearbeiter as ABO_Sachbearbeiter, " +
                                                      "Buchabos.Erscheinungsweise AS ABO_Erscheinungsweise, " +
                                                      "Buchabos.Preiswahl AS ABO_Preiswahl, " +
                                                      "Buchabos.Letzte_Ausführung as ABO_Letzte_Ausführung, " +
                                                      "Buchabos.Nächste_Ausführung as ABO_Nächste_Ausführung, " +
                                                      "Buchabos.Ausgabe as ABO_Ausgabe," +
                                                      "Buchabos.Bemerkung as ABO_Bemerkung," +
                                                      "Buchabos.Mwst2 as ABO_Mwst2, " +
                                                      "Buchabos.Mwst2Preis as ABO_Mwst2Preis, " +
                                                      "Buchabos.Ausgabe2 as ABO_Ausgabe2, " +
                                                      "Buchabos.Matchcode as Matchcode, " +
                                                      "Buchabos.Preisgruppe as ABO_Preisgruppe, " +
                                                      "Buchabos.EK AS ABO_EK, " +
                                                      "Buchabos.VK1 AS ABO_VK1, " +
                                                      "Buchabos.VK2 AS ABO_VK2, " +
                                                      "Buchabos.Mwst AS ABO_Mwst, " +
                                                      "BuchAbos.Stueck as ABO_Stueck," +
                                                      "Buchabos.Notiz as ABO_Notiz, " +
                                                      "Buchabos.Notiz_2 as ABO_Notiz_2, " +
                                                      "Buchabos.Lieferart as ABO_Lieferart, " +
                                                      "Buchabos.Abholer as ABO_Abholer " +
                                                      " FROM ((TMP_AboAdressEtikett INNER JOIN Artikel ON TMP_AboAdressEtikett.Artikelident = Artikel.Artikelident) INNER JOIN Adressen ON (TMP_AboAdressEtikett.Gruppe = Adressen.Gruppe) AND (TMP_AboAdressEtikett.Nummer = Adressen.Nummer)) INNER JOIN BuchAbos ON TMP_AboAdressEtikett.AboNummer = BuchAbos.Nummer WHERE TMP_AboAdressEtikett.ProgID=@ProgID", ConnectString)
        ' Staged rows are keyed by program id plus "ABO", so an id of 7 matches ProgID "7ABO".
        SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@ProgID", GlobalVar.ProgID & "ABO")
        SqlDataAdapter.Fill(objDS)

        Dim tbl As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim Typ As Integer = 102
        tbl = ta.GetDataBy(Typ, VorlageNr)
        If tbl.Rows.Count = 0 Then
            tbl = ta.GetDataBy(Typ, VorlageNr)
        End If

        conn.ConnectionString = ConnectString

        conn.Open()
        ' Druckoptionen laden
        objDruckOptionen = New clsBestDruckOptionen
        objDruckOptionen.Connection = conn
        conn.Close()
        Return objDS
    End Function


End Class
