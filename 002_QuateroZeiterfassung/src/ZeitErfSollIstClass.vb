' Builds a person's target working time (Soll) for a month by calling the stored procedure
' GetSollAZ with the person's number, address group, start date, the length of that month and a
' set of holiday dates. getSollAZ is the entry point: it creates a Feiertag object for the start
' date, drops the time of day and hands everything to LoadSollIst with the Personal address group.
' LoadSollIst reads the person's FeiertageBezahlen flag, adds holiday dates from the Feiertag
' object and per-holiday flags and hours from stored defaults, and returns the procedure's result
' table. GetDaysOfMonth supplies the month length to both data methods. Failures in LoadSollIst
' and GetDaysOfMonth yield Nothing or 0 instead of an exception.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen.UtilBool
Imports Quatero.Basis.Vorgaben

Public Class ZeitErfSollIstClass

    Private Shared SqlRe As SqlConnectResult

    ''' <summary>
    ''' getSollAZ and LoadSollIst do not read this shared field; each works on its own local or
    ''' parameter named feiertage.
    ''' </summary>
    Shared feiertage As Feiertag

    Private dblSollAZ As Double
    Private dblIstAZ As Double
    Private dtAnfangsDate As Date
    Private dtEndDate As Date

    ''' <summary>
    ''' Monat is a month-and-year string that CDate can parse once "01/" is put in front, so the
    ''' result depends on the current culture's date order.
    ''' </summary>
    Private Shared Sub ZeitenMonat(ByVal AdrNr As Integer, AdrGr As Integer, ByVal Monat As String)
        Dim MonatMin, MonatMax As Date
        Dim DaysOfMonth As Integer

        MonatMin = CDate("01/" & Monat)

        ' Only the month and year of CDate(Monat) matter to GetDaysOfMonth when the parsed date
        ' falls on the first of the month.
        DaysOfMonth = GetDaysOfMonth(CDate(Monat))
        MonatMax = CDate(DaysOfMonth & "/" & Monat)
    End Sub

    ''' <summary>
    ''' Gets the month length by going one month forward and one day back, then taking the day
    ''' number.
    ''' </summary>
    Public Shared Function GetDaysOfMonth(ByVal datum As Date) As Integer
        Try
            Dim dtmTime As Date = datum
            Dim dayCount As Integer
            ' Example: 2024-02-01 plus one month is 2024-03-01, minus one day is 2024-02-29, so
            ' the result is 29.
            dayCount = (Microsoft.VisualBasic.Day(DateAdd(DateInterval.Day, -1,
                                    DateAdd(DateInterval.Month,
                                            1,
                                            dtmTime))))
            Return dayCount
        Catch ex As Exception
            ' Any error returns 0, for instance when adding a month would go past Date.MaxValue in
            ' December 9999.
            Return 0
        End Try
    End Function

    Public Shared Function getSollAZ(ByVal Mitarbeiter As Integer, ByVal DatumMin As Date, ByVal DatumMax As Date) As DataTable
        ' The holiday dates used later in LoadSollIst come from this object, built for the year of
        ' DatumMin.
        Dim feiertage As New Feiertag(DatumMin)
        Dim dtAnfang As New Date
        dtAnfang = Nothing
        ' Rebuilds the date from year, month and day so the time of day is dropped, e.g.
        ' 2024-03-05 14:30 becomes 2024-03-05 00:00.
        dtAnfang = Date.Parse(DatumMin.Year & "-" & DatumMin.Month & "-" & DatumMin.Day)

        ' The address group is always Personal here, and InclMulti is passed as False.
        Return ZeitErfSollIstClass.LoadSollIst(Mitarbeiter, Quatero.Adressen.Allgemein.AdrGruppe.Personal, dtAnfang, False, feiertage)
    End Function

    Public Shared Function LoadSollIst(ByVal AdrNr As Integer, AdrGr As Integer, ByVal Datum As Date, ByVal InclMulti As Boolean, ByVal feiertage As Feiertag) As DataTable
        Try
            ' Numbers of zero or below return Nothing before any database access.
            If AdrNr <= 0 Then
                Return Nothing
            End If
            Dim bFeiertagBezahlen As Boolean
            ' The lookup uses a fixed AdrGruppe of 4, not the AdrGr argument. NZ turns the single
            ' value read, which may be absent, into a Boolean. AdrNr is an Integer, so only digits
            ' go into the query text.
            bFeiertagBezahlen = Quatero.Basis.Datentypen.UtilBool.NZ(ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & AdrNr))

            ' The month length is taken from Datum itself, so it matches the month of the start
            ' date.
            Dim DaysOfMonth As Integer = GetDaysOfMonth(Datum)
            Dim MySqlCommand As New SqlCommand
            MySqlCommand.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            MySqlCommand.CommandType = CommandType.StoredProcedure
            MySqlCommand.CommandText = "GetSollAZ"
            MySqlCommand.Parameters.AddWithValue("@AdrNr", AdrNr)
            MySqlCommand.Parameters.AddWithValue("@AdrGr", AdrGr)
            MySqlCommand.Parameters.AddWithValue("@Datum", Datum)
            MySqlCommand.Parameters.AddWithValue("@DaysOfMonth", DaysOfMonth)
            ' When the person's holidays are marked as paid, these nine holiday dates are not sent
            ' at all.
            If bFeiertagBezahlen = False Then
                MySqlCommand.Parameters.AddWithValue("@Neujahr", feiertage.dtmNeujahr)
                MySqlCommand.Parameters.AddWithValue("@Karfreitag", feiertage.dtmKarfreitag)
                MySqlCommand.Parameters.AddWithValue("@Ostermontag", feiertage.dtmOstermontag)
                MySqlCommand.Parameters.AddWithValue("@Maifeiertag", feiertage.dtmMaifeiertag)
                MySqlCommand.Parameters.AddWithValue("@ChristiHimmelfahrt", feiertage.dtmChrHimmelfahrt)
                MySqlCommand.Parameters.AddWithValue("@Pfingstmontag", feiertage.dtmPfingstmontag)
                MySqlCommand.Parameters.AddWithValue("@TagdDtEinheit", feiertage.dtmTagDtEinheit)
                MySqlCommand.Parameters.AddWithValue("@1Weihnachtstag", feiertage.dtm1Weihnachtstag)
                MySqlCommand.Parameters.AddWithValue("@2Weihnachtstag", feiertage.dtm2Weihnachtstag)
            End If
            ' Each optional holiday is always sent as three values: whether it counts (chk
            ' default), its date for the year, and its hours (txt default).
            MySqlCommand.Parameters.AddWithValue("@HlDreiKoenigeIsFeiertag", VorgabeBool.GetVorgabewert("chkHl3Könige"))
            MySqlCommand.Parameters.AddWithValue("@HlDreiKoenige", feiertage.dtmHl3Könige)
            MySqlCommand.Parameters.AddWithValue("@HlDreiKoenigeStunden", VorgabeDouble.GetVorgabewert("txtHl3Könige"))
            MySqlCommand.Parameters.AddWithValue("@RosenmontagIsFeiertag", VorgabeBool.GetVorgabewert("chkRosenmontag"))
            MySqlCommand.Parameters.AddWithValue("@Rosenmontag", feiertage.dtmRosenmontag)
            MySqlCommand.Parameters.AddWithValue("@RosenmontagStunden", VorgabeDouble.GetVorgabewert("txtRosenmontag"))
            MySqlCommand.Parameters.AddWithValue("@FaschingsdienstagIsFeiertag", VorgabeBool.GetVorgabewert("chkFaschingsdienstag"))
            MySqlCommand.Parameters.AddWithValue("@Faschingsdienstag", feiertage.dtmFaschingsdienstag)
            MySqlCommand.Parameters.AddWithValue("@FaschingsdienstagStunden", VorgabeDouble.GetVorgabewert("txtFaschingsdienstag"))
            MySqlCommand.Parameters.AddWithValue("@FronleichnamIsFeiertag", VorgabeBool.GetVorgabewert("chkFronleichnam"))
            MySqlCommand.Parameters.AddWithValue("@Fronleichnam", feiertage.dtmFronleichnam)
            MySqlCommand.Parameters.AddWithValue("@FronleichnamStunden", VorgabeDouble.GetVorgabewert("txtFronleichnam"))
            MySqlCommand.Parameters.AddWithValue("@MariaHimmelfahrtIsFeiertag", VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt"))
            MySqlCommand.Parameters.AddWithValue("@MariaHimmelfahrt", feiertage.dtmMariaHimmelfahrt)
            MySqlCommand.Parameters.AddWithValue("@MariaHimmelfahrtStunden", VorgabeDouble.GetVorgabewert("txtMariaHimmelfahrt"))
            MySqlCommand.Parameters.AddWithValue("@WeltkindertagIsFeiertag", VorgabeBool.GetVorgabewert("chkWeltkindertag"))
            MySqlCommand.Parameters.AddWithValue("@Weltkindertag", feiertage.dtmWeltkindertag)
            MySqlCommand.Parameters.AddWithValue("@WeltkindertagStunden", VorgabeDouble.GetVorgabewert("txtWeltkindertag"))
            MySqlCommand.Parameters.AddWithValue("@ReformationstagIsFeiertag", VorgabeBool.GetVorgabewert("chkReformationstag"))
            MySqlCommand.Parameters.AddWithValue("@Reformationstag", feiertage.dtmReformationstag)
            MySqlCommand.Parameters.AddWithValue("@ReformationstagStunden", VorgabeDouble.GetVorgabewert("txtReformationstag"))
            MySqlCommand.Parameters.AddWithValue("@AllerheiligenIsFeiertag", VorgabeBool.GetVorgabewert("chkAllerheiligen"))
            MySqlCommand.Parameters.AddWithValue("@Allerheiligen", feiertage.dtmAllerheiligen)
            MySqlCommand.Parameters.AddWithValue("@AllerheiligenStunden", VorgabeDouble.GetVorgabewert("txtAllerheiligen"))
            MySqlCommand.Parameters.AddWithValue("@BußUndBettagIsFeiertag", VorgabeBool.GetVorgabewert("chkBußUndBettag"))
            MySqlCommand.Parameters.AddWithValue("@BußUndBettag", feiertage.dtmBußUndBettag)
            MySqlCommand.Parameters.AddWithValue("@BußUndBettagStunden", VorgabeDouble.GetVorgabewert("txtBußUndBettag"))
            MySqlCommand.Parameters.AddWithValue("@HeiligabendIsFeiertag", VorgabeBool.GetVorgabewert("chkHeiligabend"))
            MySqlCommand.Parameters.AddWithValue("@Heiligabend", feiertage.dtmHeiligabend)
            MySqlCommand.Parameters.AddWithValue("@HeiligabendStunden", VorgabeDouble.GetVorgabewert("txtHeiligabend"))
            MySqlCommand.Parameters.AddWithValue("@SylvesterIsFeiertag", VorgabeBool.GetVorgabewert("chkSylvester"))
            MySqlCommand.Parameters.AddWithValue("@Sylvester", feiertage.dtmSylvester)
            MySqlCommand.Parameters.AddWithValue("@SylvesterStunden", VorgabeDouble.GetVorgabewert("txtSylvester"))

            ' GetData runs the procedure on the connection set above, and its table is returned
            ' unchanged.
            Dim reader As DataTable = ZeitErfConnect.SqlConnector.GetData(MySqlCommand)
            Return reader
        Catch ex As Exception
            ' Any failure, including in the default lookups, the parameter setup or the database
            ' call, returns Nothing, so callers must check for Nothing.
            Return Nothing
        End Try
    End Function

End Class
