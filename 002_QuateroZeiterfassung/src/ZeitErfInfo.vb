' Shows an employee's time-account figures and optional project details in a tree view. ShowInfo
' copies its arguments into fields, derives the month range, runs the loaders its three flags
' select, and then fills the tree either directly or after a BackgroundWorker has summed target
' and actual hours. Loaders, worker and FillTreeView exchange data only through the private
' fields, so the tree shows whatever those fields hold when it is built. After each build, focus
' returns to the form given to the constructor.
Imports Quatero.Basis.Datentypen

Public Class ZeitErfInfo
    Inherits Basis.Forms.EvrovanForm


    Private parentForm As Basis.Forms.EvrovanForm

    Private intArbNr As Integer
    Private intArbGrp As Integer
    Private strArbName As String
    Private dtDatum As Date
    Private strProjArt As String
    Private strProjNr As String

    ''' <summary>
    ''' First and last day of the shown date's month; every SQL sum limits Buchungsdatum to this
    ''' inclusive range.
    ''' </summary>
    Private dtMinDate As Date
    Private dtMaxDate As Date
    ''' <summary>
    ''' Shown month and previous month as "MM/yyyy" text; strMonat also lets ShowInfo detect a
    ''' repeated month.
    ''' </summary>
    Private strMonat As String
    Private strVormonat As String

    Private strFormCaption As String

    Private blnProjektInfo As Boolean
    Private blnAktZeiten As Boolean
    Private blnletzeMonatsabschl As Boolean


    ' Variablen des Mitarbeiters
    Private dblSollAZ As Double
    Private dblIstAZ As Double
    Private dblÜstd As Double
    Private dblZA As Double
    Private dblBez As Double
    Private dblUrl As Double
    Private dblKrank As Double

    'Variablen Monatsabschluß
    Private dblMAÜstd As Double
    Private dblMAZA As Double
    Private dblMABez As Double
    Private dblMAUrl As Double
    Private dblMAKrank As Double

    'variable projektauftrag || stammdaten
    Private strP_Nr As String
    Private strP_Name As String
    Private strP_Str As String
    Private strP_PLZ As String
    Private strP_Ort As String


    Public Sub New(ByRef parent As Basis.Forms.EvrovanForm)

        InitializeComponent()

        parentForm = parent

    End Sub

    ''' <summary>
    ''' The loaders run on the calling thread in this order: current month, previous closing,
    ''' project. Target and actual sums are reloaded in the background unless the same employee
    ''' number and month are requested again.
    ''' </summary>
    Public Sub ShowInfo(ByVal ArbNr As Integer, _
                         ByVal ArbGrp As Integer, _
                         ByVal ArbName As String, _
                         ByVal Datum As Date, _
                         ByVal ProjArt As String, _
                         ByVal ProjNr As String, _
                         ByVal ProjektInfo As Boolean, _
                         ByVal aktZeiten As Boolean, _
                         ByVal letzeMonatAbschl As Boolean _
                        )

        Dim blnLoadSollIst As Boolean = True

        ' Prüfen ob SollIst neu geladen werden muss

        If ArbNr = intArbNr AndAlso strMonat = Datum.ToString("MM/yyyy") Then
            blnLoadSollIst = False
        End If

        intArbNr = ArbNr
        intArbGrp = intArbGrp
        strArbName = ArbName
        dtDatum = Datum
        strProjArt = ProjArt
        strProjNr = ProjNr

        blnProjektInfo = ProjektInfo
        blnAktZeiten = aktZeiten
        blnletzeMonatsabschl = letzeMonatAbschl

        dtMinDate = EvrovanCalendar.getFirstDateOfMonthByDate(Datum)
        dtMaxDate = EvrovanCalendar.getLastDateOfMonthByDate(Datum)

        ' The tree is cleared on every call because FillTreeView only adds nodes.
        If trvInfo.Nodes.Count > 0 Then
            trvInfo.Nodes.Clear()
        End If

        If ArbNr = 0 And IsDate(Datum) = False Then Exit Sub

        ' "MM/yyyy" puts the current culture's date separator in place of "/", so the SQL use of
        ' strVormonat normalizes it.
        strMonat = dtDatum.ToString("MM/yyyy")
        strVormonat = dtDatum.AddMonths(-1).ToString("MM/yyyy")
        strFormCaption = dtDatum.ToString("ddd dd.MM.yyyy")
        Me.Text = "Info (" & strFormCaption & ")"

        '==================================
        If blnAktZeiten Then
            GetZeitenMonat()
        End If

        '==================================
        If blnletzeMonatsabschl Then
            GetZeitenMonatsabschluss()
        End If

        '==================================
        If blnProjektInfo Then
            GetProjekt()
        End If

        '==================================
        If blnLoadSollIst Then
            ' The worker handler never reads CancellationPending, so cancelling in effect waits
            ' for a running sum to finish.
            CloseBWLoadSollIst()

            Try
                ' RunWorkerAsync throws while the worker is busy. If it still throws, the
                ' exception is discarded and no completion event follows, so the tree stays empty.
                While BWLoadSollIst.IsBusy
                    Application.DoEvents()
                End While
                BWLoadSollIst.RunWorkerAsync()
            Catch ex As Exception

            End Try
        Else
            LoadAndFocus()
        End If

    End Sub


    '######################################################################
#Region "Worker"

    ''' <summary>
    ''' Runs on a thread-pool thread and writes only the two sum fields. For example, rows with
    ''' target hours 8 and 8 and actual hours 7.5 and 9 give 16 and 16.5.
    ''' </summary>
    Private Sub BWLoadSollIst_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadSollIst.DoWork

        'SollIst
        Dim dt As DataTable = ZeitErfSollIstClass.getSollAZ(intArbNr, dtMinDate, dtMaxDate)

        dblSollAZ = 0
        dblIstAZ = 0
        For Each dataRow As DataRow In dt.Rows
            dblSollAZ += UtilDouble.Convert(dataRow("SollAZ"))
            dblIstAZ += UtilDouble.Convert(dataRow("IstAZ"))
        Next


    End Sub

    ''' <summary>
    ''' Raised on the thread that started the worker, so the tree controls can be filled here
    ''' directly.
    ''' </summary>
    Private Sub BWLoadSollist_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadSollIst.RunWorkerCompleted
        LoadAndFocus()
    End Sub

    Private Sub LoadAndFocus()

        FillTreeView()

        Me.Activate()
        parentForm.Focus()

    End Sub

    ''' <summary>
    ''' IsBusy is only reset when the completion is processed on the UI thread, which also raises
    ''' RunWorkerCompleted. DoEvents lets that happen; without it, the loop would never end.
    ''' </summary>
    Private Sub CloseBWLoadSollIst()

        Try
            If BWLoadSollIst.IsBusy Then
                BWLoadSollIst.CancelAsync()
                While BWLoadSollIst.IsBusy
                    Application.DoEvents()
                End While
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

    '######################################################################
#Region "Daten holen"

    ''' <summary>
    ''' Sums Menge of bookings flagged ZA for this employee in address group 4 within the form's
    ''' month range. Dates are concatenated as text in the application's culture format. SUM yields
    ''' NULL when no row matches, and that value goes through UtilDouble.NZ.
    ''' </summary>
    Private Function GetZeitausgleich(ByVal minDate As Date, ByVal maxDate As Date) As Double

        Dim sql As String = _
                    "SELECT SUM(Menge) " & _
                    "FROM ZF_Personal_Zeiten " & _
                    "WHERE ZA = 1 " & _
                    "AND AdrGruppe = 4 " & _
                    "AND AdrNummer = " & intArbNr & " " & _
                    "AND Buchungsdatum >= '" & dtMinDate & "' " & _
                    "AND Buchungsdatum <= '" & dtMaxDate & "'"

        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(sql))

    End Function

    ''' <summary>
    ''' The flag selects plain or Multi-weighted quantities. For example, 2 hours with Multi 1.5
    ''' count as 2 in the first case and 3 in the second.
    ''' </summary>
    Private Function GetBezUeberstunden(ByVal minDate As Date, _
                                        ByVal maxDate As Date, _
                                        ByVal blnUestOhneMulti As Boolean _
                                       ) As Double

        Dim sql As String = ""

        If blnUestOhneMulti Then
            sql = _
               "SELECT SUM(Menge) " & _
               "FROM ZF_Personal_Zeiten " & _
               "WHERE ÜStdBezahlt = 1 " & _
               "AND AdrGruppe = 4 " & _
               "AND AdrNummer = " & intArbNr & " " & _
               "AND Buchungsdatum >= '" & dtMinDate & "' " & _
               "AND Buchungsdatum <= '" & dtMaxDate & "'"
        Else
            sql = _
              "SELECT SUM(Menge * Multi) " & _
              "FROM ZF_Personal_Zeiten " & _
              "WHERE ÜStdBezahlt = 1 " & _
              "AND AdrGruppe = 4 " & _
              "AND AdrNummer = " & intArbNr & " " & _
              "AND Buchungsdatum >= '" & dtMinDate & "' " & _
              "AND Buchungsdatum <= '" & dtMaxDate & "'"
        End If

        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(sql))

    End Function

    ''' <summary>
    ''' Same query shape, filtered on the Urlaub flag.
    ''' </summary>
    Private Function GetGenommenenUrlaub(ByVal minDate As Date, ByVal maxDate As Date) As Double

        Dim sql As String = _
                "SELECT SUM(Menge) " & _
                "FROM ZF_Personal_Zeiten " & _
                "WHERE Urlaub = 1 " & _
                "AND AdrGruppe = 4 " & _
                "AND AdrNummer = " & intArbNr & " " & _
                "AND Buchungsdatum >= '" & dtMinDate & "' " & _
                "AND Buchungsdatum <= '" & dtMaxDate & "'"

        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(sql))

    End Function

    Private Function GetKrankGewesen(ByVal minDate As Date, ByVal maxDate As Date) As Double

        Dim sql As String = _
               "SELECT SUM(Menge) " & _
               "FROM ZF_Personal_Zeiten " & _
               "WHERE Krank = 1 " & _
               "AND AdrGruppe = 4 " & _
               "AND AdrNummer = " & intArbNr & " " & _
               "AND Buchungsdatum >= '" & dtMinDate & "' " & _
               "AND Buchungsdatum <= '" & dtMaxDate & "'"

        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(sql))

    End Function

    ''' <summary>
    ''' Reads the setting with False as its default. It uses dblSollAZ and dblIstAZ as they stand in
    ''' the fields when this runs.
    ''' </summary>
    Private Sub GetZeitenMonat()

        Dim blnUestOhneMulti As Boolean = Basis.Vorgaben.Vorgabe.GetVorgabewert("chkÜStdOhneMulti", False)

        dblZA = GetZeitausgleich(dtMinDate, dtMaxDate)
        ' ZA is removed from the actual hours shown as IstAz and added back in the overtime sum.
        dblIstAZ = dblIstAZ - dblZA
        dblBez = GetBezUeberstunden(dtMinDate, dtMaxDate, blnUestOhneMulti)
        dblUrl = GetGenommenenUrlaub(dtMinDate, dtMaxDate)
        dblKrank = GetKrankGewesen(dtMinDate, dtMaxDate)
        ' ZA cancels out here. For example, target 160, actual 170, ZA 8 and paid 4 make IstAZ 162
        ' and overtime -160 + 162 + 8 + 4 = 14.
        dblÜstd = (-1 * dblSollAZ) + dblIstAZ + dblZA + dblBez + dblUrl + dblKrank

    End Sub

    ''' <summary>
    ''' Copies the previous month's closing figures from the first matching row. If no row exists,
    ''' the fields keep their earlier values.
    ''' </summary>
    Private Sub GetZeitenMonatsabschluss()

        Dim sql As String = _
                    "SELECT * " & _
                    "FROM ZeitErf_Monatsabschluß " & _
                    "WHERE AdrNr = " & intArbNr & " " & _
                    "AND AdrGrp = 4 " & _
                    "AND Monat = '" & strVormonat.Replace(".", "/") & "'"

        Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData(sql)

        If Not dt Is Nothing And dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            dblMAUrl = UtilDouble.NZ(dr("UrlaubRest"))
            dblMAKrank = UtilDouble.NZ(dr("KrankBisher"))
            dblMAZA = UtilDouble.NZ(dr("ÜStdZA"))
            dblMABez = UtilDouble.NZ(dr("ÜStdBez"))
            dblMAÜstd = UtilDouble.NZ(dr("ÜStdRest"))
        End If

    End Sub

    ''' <summary>
    ''' Looks the number up in KleinteilKopf and in Projekte, where the address comes from Adressen
    ''' via AdrAuftragAnschrift. An empty number leaves the previous project fields unchanged.
    ''' </summary>
    Private Sub GetProjekt()


        If strProjNr = "" Then Exit Sub

        ' Single quotes are doubled so the number can sit inside a SQL string literal.
        Dim strProjNrSql As String = strProjNr.Replace("'", "''")

        ' UNION names its columns after the first SELECT, so Projekte rows are also read as
        ' ProjektNr, Name, Strasse, PLZ and Ort. It also drops identical rows.
        Dim sql As String = _
                    " SELECT KK.Nummer AS ProjektNr, KK.Name1 AS Name, KK.Strasse, KK.PLZ, KK.Ort " & _
                    "FROM KleinteilKopf As KK " & _
                    "WHERE KK.Nummer = '" & strProjNrSql & "' " & _
                    "UNION " & _
                    "SELECT P.ProjektNr, " & _
                    "(SELECT TOP 1 Adr.Name1 FROM Adressen as Adr " & _
                    "WHERE Adr.Nummer = P.AdrAuftragAnschrift), " & _
                    "(SELECT TOP 1 Adr.Straße FROM Adressen As Adr " & _
                    "WHERE Adr.Nummer = P.AdrAuftragAnschrift),  " & _
                    "(SELECT TOP 1 Adr.PLZ FROM Adressen as Adr " & _
                    "WHERE Adr.Nummer = P.AdrAuftragAnschrift),  " & _
                    "(SELECT TOP 1 Adr.Ort FROM Adressen as adr " & _
                    "WHERE Adr.Nummer = P.AdrAuftragAnschrift) " & _
                    "FROM Projekte AS P " & _
                    "WHERE ProjektNr = '" & strProjNrSql & "'"

        Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData(sql)

        ' Only the first row is used when both tables match; no match blanks every project field.
        If dt.Rows.Count > 0 Then

            Dim dr As DataRow = dt.Rows(0)
            strP_Nr = UtilString.NZ(dr("ProjektNr"))
            strP_Name = UtilString.NZ(dr("Name"))
            strP_Str = UtilString.NZ(dr("Strasse"))
            strP_PLZ = UtilString.NZ(dr("PLZ"))
            strP_Ort = UtilString.NZ(dr("Ort"))

        Else
            strP_Nr = ""
            strP_Name = ""
            strP_Str = ""
            strP_PLZ = ""
            strP_Ort = ""
        End If

    End Sub

#End Region

    '######################################################################
    Private Sub FillTreeView()

        ' Sections are added in a fixed order: employee, current month, previous closing, project.
        ' Each Add passes key, text, image key and selected image key.
        Dim nd As TreeNode = trvInfo.Nodes.Add("Mitarb", "Mitarbeiter", "OrdnerStehendGross", "OrdnerOffen")
        nd.Nodes.Add("Mitarb.Nr", "Nr: " & intArbNr, "OrdnerStehendKlein", "OrdnerOffen")
        nd.Nodes.Add("Mitarb.Name", "Name: " & strArbName, "OrdnerStehendKlein", "OrdnerOffen")
        nd.Expand()

        ' Target and actual hours go under the employee node. Numbers are turned into text
        ' unrounded.
        If blnAktZeiten Then

            ' Soll/IstAZ Mitarbeiter
            nd.Nodes.Add("Mitarb.SollAZ", "SollAz: " & dblSollAZ, "OrdnerStehendKlein", "OrdnerOffen")
            nd.Nodes.Add("Mitarb.IstAZ", "IstAz: " & dblIstAZ, "OrdnerStehendKlein", "OrdnerOffen")

            ' aktuelle Zeiten
            Dim ndZeit As TreeNode = trvInfo.Nodes.Add("aktZeit", "aktuelle Zeiten (" & strMonat & ")", "OrdnerStehendGross", "OrdnerOffen")
            ndZeit.Nodes.Add("aktZeit.ZA", "Zeitausgleich: " & dblZA, "OrdnerStehendKlein", "OrdnerOffen")
            ndZeit.Nodes.Add("aktZeit.Bez", "bezahlt Üstd: " & dblBez, "OrdnerStehendKlein", "OrdnerOffen")
            ndZeit.Nodes.Add("aktZeit.url", "Urlaub: " & dblUrl, "OrdnerStehendKlein", "OrdnerOffen")
            ndZeit.Nodes.Add("aktZeit.Kra", "Krank: " & dblKrank, "OrdnerStehendKlein", "OrdnerOffen")
            ndZeit.Nodes.Add("aktZeit.Üstd", "Überstunden: " & dblÜstd, "OrdnerStehendKlein", "OrdnerOffen")

            ndZeit.Expand()

        End If

        If blnletzeMonatsabschl Then

            Dim ndMA As TreeNode = trvInfo.Nodes.Add("Monatsabsch", "Monatsabschluss (" & strVormonat & ")", "OrdnerStehendGross", "OrdnerOffen")

            ndMA.Nodes.Add("Monatsabsch.Za", "Zeitausgleich: " & dblMAZA, "OrdnerStehendKlein", "OrdnerOffen")
            ndMA.Nodes.Add("Monatsabsch.Za", "bezahlt Üstd: " & dblMABez, "OrdnerStehendKlein", "OrdnerOffen")
            ndMA.Nodes.Add("Monatsabsch.Za", "Urlaub: " & dblMAUrl, "OrdnerStehendKlein", "OrdnerOffen")
            ndMA.Nodes.Add("Monatsabsch.Za", "Krank: " & dblMAKrank, "OrdnerStehendKlein", "OrdnerOffen")
            ndMA.Nodes.Add("Monatsabsch.Za", "Überstunden: " & dblMAÜstd, "OrdnerStehendKlein", "OrdnerOffen")

            ndMA.Expand()

        End If


        If blnProjektInfo Then
            Dim ndProjekt As TreeNode = trvInfo.Nodes.Add("Projekt", "Projektdetails", "OrdnerStehendGross", "OrdnerOffen")
            ndProjekt.Nodes.Add("Projekt.Nr", strP_Nr, "OrdnerStehendKlein", "OrdnerOffen")
            ndProjekt.Nodes.Add("Projekt.Name", strP_Name, "OrdnerStehendKlein", "OrdnerOffen")
            ndProjekt.Nodes.Add("Projekt.Strasse", strP_Str, "OrdnerStehendKlein", "OrdnerOffen")
            ndProjekt.Nodes.Add("Projekt.Ort", strP_PLZ & " " & strP_Ort, "OrdnerStehendKlein", "OrdnerOffen")
            ndProjekt.Expand()
        End If

    End Sub

End Class
