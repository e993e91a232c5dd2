' Loads statistic definitions, runs an evaluation and shows its result as a formatted grid and a
' grouped bar chart. StatistikAuswahlDropSetzen fills the selection combo from the statistics
' table, filtered by per-desk registry switches. AuswertungBerechnen resolves the period and
' process-type defaults and gets a DataTable from the stored procedure Chef_Umsatz. The grid, the
' column checklist and the chart all read one SpaltenFormat string from
' Chef_Statistiken_Überschriften, in which character k belongs to grid column k+3. Run
' GridSpaltenFormatieren before Statistik_ListBox_formatieren, because the list only takes visible
' columns, and CreateGraph reads that list back by position.
Imports System.Data.SqlTypes
Imports System.Drawing.Color
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports ZedGraph

''' <summary>
''' Holds only Shared members and keeps no state between calls; all data goes through
''' StatistikConnect.SqlConnector and the controls passed in.
''' </summary>
Public Class StatistikFunktionen


    '-------------  Parameter
    Public Const cnstMitRegieAlleVorgänge = 255
    ''' <summary>
    ''' Upper limit of the search for the first value column in CreateGraph; positions past it mean
    ''' no value column was found.
    ''' </summary>
    Public Const cnstAnzahlSpalten = 15
    ''' <summary>
    ''' Limits CreateGraph to twelve data rows, one bar series and one point list each, and is also
    ''' the number of format characters GridSpaltenFormatieren applies.
    ''' </summary>
    Public Const cnstAnzahlZeilen = 12
    Public Const cnstMitRechnungAlleVorgänge = 2047
    ''' <summary>
    ''' Period codes are distinct bits; the same numbers appear as Zeitraum values in
    ''' Chef_Statistiken, which StatistikAuswahlDropSetzen filters on.
    ''' </summary>
    Public Const cnstDatum_Alles = 64
    Public Const cnstDatum_AktWoche = 1
    Public Const cnstDatum_AktMonat = 2
    Public Const cnstDatum_AktJahr = 4
    Public Const cnstDatum_LetzteWoche = 8
    Public Const cnstDatum_LetzterMonat = 16
    Public Const cnstDatum_LetztesJahr = 32

    ''' <summary>
    ''' Sets VonDatum and BisDatum for one period code; any other code leaves both unchanged. It
    ''' relies on DateSerial carrying day and month values that are out of range into the
    ''' neighbouring month or year.
    ''' </summary>
    Private Shared Sub DatumBasteln(ByRef VonDatum As Date, ByRef BisDatum As Date, ByVal DatumArt As Integer)
        Dim jahr As Integer = Now.Year
        Dim monat As Integer = Now.Month
        Dim tag As Integer = Now.Day
        ' Monday gives 0 and Sunday 6, so subtracting it from the day of the month reaches the
        ' Monday of the same week.
        Dim wochentag As Integer = Weekday(Now, FirstDayOfWeek.Monday) - 1


        Select Case DatumArt
            Case cnstDatum_AktWoche  '----------------- aktuelle Woche
                ' Wednesday the 3rd gives wochentag 2 and tag 1; Sunday the 2nd gives tag -4,
                ' which DateSerial moves into the previous month. BisDatum is the following
                ' Monday, seven days later.
                tag = tag - wochentag
                VonDatum = DateSerial(jahr, monat, tag)
                BisDatum = DateSerial(jahr, monat, tag + 7)
            Case cnstDatum_AktMonat  '---------------- aktueller Monat
                VonDatum = DateSerial(jahr, monat, 1)
                ' Day 0 of the next month is the last day of this month; for December, month 13
                ' rolls into January of the next year, so day 0 is the 31st of December.
                BisDatum = DateSerial(jahr, monat + 1, 0)
            Case cnstDatum_AktJahr   '-------------aktuelles Jahr
                VonDatum = DateSerial(jahr, 1, 1)
                BisDatum = DateSerial(jahr, 12, 31)
            Case cnstDatum_LetzteWoche  '----------------- vorige Woche
                ' Year, month and day are taken from the date one week back, so a week that
                ' crosses a month or year boundary is resolved from that date.
                Dim Dat As Date = DateAdd(DateInterval.WeekOfYear, -1, Now)  '1 Woche zurückgehen

                jahr = Dat.Year
                monat = Dat.Month
                tag = Dat.Day
                wochentag = Weekday(Dat, FirstDayOfWeek.Monday) - 1
                tag = tag - wochentag
                VonDatum = DateSerial(jahr, monat, tag)
                ' As for the current week, the end is the Monday after the start.
                BisDatum = DateAdd(DateInterval.WeekOfYear, 1, VonDatum)
            Case cnstDatum_LetzterMonat  '----------------- voriger Monat
                monat = monat - 1
                ' January steps back to December of the previous year before the month bounds are
                ' built.
                If monat = 0 Then
                    jahr = jahr - 1
                    monat = 12
                End If
                VonDatum = DateSerial(jahr, monat, 1)
                BisDatum = DateSerial(jahr, monat + 1, 0)
            Case cnstDatum_LetztesJahr  '----------------- voriges Jahr
                VonDatum = DateSerial(jahr - 1, 1, 1)
                BisDatum = DateSerial(jahr - 1, 12, 31)
            Case cnstDatum_Alles  '----------------- alles
                ' Fixed start in 1980 up to today's date.
                VonDatum = DateSerial(1980, 1, 1)
                BisDatum = DateSerial(jahr, monat, tag)

        End Select

    End Sub

    ''' <summary>
    ''' Fills the statistics combo from Chef_Statistiken and preselects the standard evaluation
    ''' stored for this desk.
    ''' </summary>
    Public Shared Sub StatistikAuswahlDropSetzen(ByVal drp As EvrovanMCComboBox)

        Dim fieldnames() As String = {"Bezeichnung", "ID"}
        Dim reg As RegistryStr = New RegistryStr(RegistrySection.user)
        Dim appName As String
        ' The last two characters of the control name choose the desk, so each combo reads its own
        ' Chef_Desk<desk>_ registry keys.
        Dim desk As String = UtilString.Right(drp.Name, 2)
        Dim SqlText As String

        ' "(1=2" is always false, so the list matches nothing until an enabled area adds an OR; SP
        ' and AD are always added before the parenthesis closes.
        SqlText = "(1=2"
        appName = "Chef_Desk" & desk & "_MitRegie"
        ' Each switch is read with the default "1", so a key that is not set counts as switched
        ' on.
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='RG'"
        appName = "Chef_Desk" & desk & "_MitProjekt"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='AB'"
        appName = "Chef_Desk" & desk & "_MitKasse"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='KA'"
        appName = "Chef_Desk" & desk & "_MitArtikel"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='AT'"
        appName = "Chef_Desk" & desk & "_MitDebitoren"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='DB'"
        appName = "Chef_Desk" & desk & "_MitKreditoren"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='KR'"
        appName = "Chef_Desk" & desk & "_MitIndividual"
        If reg.GetSetting(appName, "1") Then SqlText = SqlText & " OR ProgTeil='IV'"
        SqlText = SqlText & " OR ProgTeil='SP'"
        SqlText = SqlText & " OR ProgTeil='AD'"
        SqlText = SqlText & ")"

        ' When Zeit_Alles is set, no period filter is added; otherwise each set switch adds its
        ' own AND, so setting week and month together requires Zeitraum to be in both pairs and
        ' matches no row.
        appName = "Chef_Desk" & desk & "_Zeit_Alles"
        If reg.GetSetting(appName, "1") Then
        Else
            appName = "Chef_Desk" & desk & "_Zeit_aktuelleWoche"
            If reg.GetSetting(appName, "1") Then
                ' The week filter accepts the current-week and last-week codes (1 and 8); month
                ' takes 2 and 16, and year takes 4, 32 and the all-time 64.
                SqlText = SqlText & " AND (Zeitraum=1 OR Zeitraum=8)"
            End If
            appName = "Chef_Desk" & desk & "_Zeit_aktuellerMonat"
            If reg.GetSetting(appName, "1") Then
                SqlText = SqlText & " AND (Zeitraum=2 OR Zeitraum=16)"
            End If
            appName = "Chef_Desk" & desk & "_Zeit_aktuellesJahr"
            If reg.GetSetting(appName, "1") Then
                SqlText = SqlText & " AND (Zeitraum=4 OR Zeitraum=32 OR Zeitraum=64)"
            End If

        End If

        appName = "Chef_Desk" & desk & "_StandardAuswertung"
        ' Val followed by CLng turns the setting into a plain number, 1000 when it is unset and 0
        ' for non-numeric text, so only digits reach the SQL text.
        Dim i As String = CStr(CLng(Val(reg.GetSetting(appName, "1000"))))
        ' The OR sits outside the parentheses, so the standard evaluation is listed even when the
        ' area or period filters exclude it.
        SqlText = "(" & SqlText & ") OR ID=" & i

        drp.MehrspaltigeComboBoxSetzen("SELECT Bezeichnung, ID " & _
             " FROM Chef_Statistiken WHERE " & SqlText & " Order By Bezeichnung", 2, fieldnames, "200;0", False)

        ' Shows the name of the standard evaluation, or an empty text when no row has that ID.
        drp.Text = UtilString.NZ(StatistikConnect.SqlConnector.DLookUp("Bezeichnung", "Chef_Statistiken", "ID=" & i), "")

    End Sub

    ''' <summary>
    ''' Removes the earlier head and detail result rows of one ProgID; single quotes are doubled so
    ''' the value stays one SQL string literal.
    ''' </summary>
    Public Shared Sub StatistikDatenInit(ByVal ProgID As String)
        Dim strCmd As String
        strCmd = "DELETE FROM Chef_Desk_Kopf WHERE ProgID='" & Replace(ProgID, "'", "''") & "'"
        StatistikConnect.SqlConnector.RunSql(strCmd)
        strCmd = "DELETE FROM Chef_Desk_Detail WHERE ProgID='" & Replace(ProgID, "'", "''") & "'"
        StatistikConnect.SqlConnector.RunSql(strCmd)
    End Sub

    ''' <summary>
    ''' Resolves the period and process type for a statistic and returns the evaluation table
    ''' produced by Get_Umsatz_DataTable.
    ''' </summary>
    Public Shared Function AuswertungBerechnen(ByVal AuswertungNr As Integer,
                                               ByVal StatistikID As Integer,
                                      Optional ByVal FesteZeitspanne As Integer = 0,
                                      Optional ByVal VorgangsArt As Integer = 0) As DataTable

        ' Fallback order: the argument, then Zeitraum of the statistic row, then the current year.
        If NumLeer(FesteZeitspanne) Then
            ' Str puts a leading space before non-negative numbers, which the SQL text accepts.
            FesteZeitspanne = CInt(StatistikConnect.SqlConnector.DLookUp("Zeitraum", "Chef_Statistiken", "ID=" & Str(StatistikID)))
            If NumLeer(FesteZeitspanne) Then
                FesteZeitspanne = cnstDatum_AktJahr
            End If
        End If

        ' Same fallback for the process type, ending at the constant 255.
        If NumLeer(VorgangsArt) Then
            VorgangsArt = CInt(StatistikConnect.SqlConnector.DLookUp("VorgangsArt", "Chef_Statistiken", "ID=" & Str(StatistikID)))
            If NumLeer(VorgangsArt) Then
                VorgangsArt = cnstMitRegieAlleVorgänge
            End If
        End If

        '---------------------- original Daten zusammensetzen
        Dim GruppierenNach As String
        GruppierenNach = StatistikConnect.SqlConnector.DLookUp("GruppierenNach", "Chef_Statistiken", "ID=" & Str(StatistikID))

        ' #12:00:00 AM# equals an unset Date (midnight of the first day of year 1).
        Return Get_Umsatz_DataTable(AuswertungNr, VorgangsArt, StatistikID, #12:00:00 AM#, #12:00:00 AM#, FesteZeitspanne, GruppierenNach)

    End Function

    ''' <summary>
    ''' Runs the stored procedure Chef_Umsatz with the ProgID from a new Globals, AuswertungNr and
    ''' StatistikId, and returns the table that GetData reads from it.
    ''' </summary>
    Private Shared Function Get_Umsatz_DataTable(ByVal AuswertungNr As Integer,
                                           ByVal UmsatzArt As Integer,
                                           ByVal StatistikID As Integer,
                                  Optional ByVal VonDatum As Date = Nothing,
                                  Optional ByVal BisDatum As Date = Nothing,
                                  Optional ByVal FesteZeitspanne As Integer = 0,
                                  Optional ByVal GruppierenNach As String = "ART") As DataTable

        Dim ProgID As String
        Dim glo As Globals
        glo = New Globals
        ProgID = glo.ProgID

        Dim scm As New SqlClient.SqlCommand

        scm.Connection = StatistikConnect.SqlConnector.GetSqlCon
        scm.CommandType = System.Data.CommandType.StoredProcedure
        scm.CommandText = "Chef_Umsatz"
        ' The timeout is 3600 seconds, so one evaluation may run for up to an hour.
        scm.CommandTimeout = 3600
        scm.Parameters.AddWithValue("@ProgID", ProgID)
        scm.Parameters.AddWithValue("@AuswertungNr", AuswertungNr)
        scm.Parameters.AddWithValue("@StatistikId", StatistikID)
        Return StatistikConnect.SqlConnector.GetData(scm)
    End Function

    'Erzeugt die Werte für ein Balkendiagramm aus den Summen-Datensätzen, die vorher vorgegeben werden
    Private Shared Sub BarWerteSetzen_NachSpalten(ByVal BarPoints As PointPairList,
                                        ByRef dt As DataTable,
                                        ByVal SpaltenNummer As Integer,
                                        ByVal ZeilenNummer As Integer,
                                        ByRef myPane As GraphPane,
                                        ByVal GrafikSpalte As Integer)
        ' The names are swapped: y holds the horizontal position and x the bar height, matching
        ' the (x, y, tag) order of PointPairList.Add.
        Dim x, y As Double
        ' Chart columns are 10 units apart; GrafikSpalte 3 places the point at 30.
        y = CInt(GrafikSpalte * 10)

        ' A DBNull or zero cell gives a bar height of 0.
        If UtilDouble.NZ(dt(ZeilenNummer)(dt.Columns.Item(SpaltenNummer).ColumnName), 0) <> 0 Then
            x = UtilDouble.NZ(dt(ZeilenNummer)(dt.Columns.Item(SpaltenNummer).ColumnName), 0)
        Else
            x = 0
        End If

        ' The column name goes with the point as its tag.
        BarPoints.Add(y, x, dt.Columns.Item(SpaltenNummer).ColumnName)

        '-------------------------- Spaltennamen beschriften (Reihenfolge wie bei Areapoints oder Barpoints!!!!!)
        If ZeilenNummer = 0 Then
            ' Only the first row writes the column caption, placed on the base line (y 0) at the
            ' same horizontal position as the bars of that column.
            Dim txtObj As New TextObj(dt.Columns.Item(SpaltenNummer).ColumnName, CDbl(GrafikSpalte * 10), 0, CoordType.AxisXYScale)
            txtObj.FontSpec.Size = 6
            myPane.GraphObjList.Add(txtObj)
        End If

    End Sub
    ''' <summary>
    ''' Turns one data row into one point list with x positions 0, 1, 2 and so on, one for each
    ''' numeric column.
    ''' </summary>
    Private Shared Sub BarWerteSetzen(ByVal BarPoints As PointPairList,
                                        ByRef Row As DataRow,
                                        ByRef col As DataColumnCollection)

        '********************************************************   Normalfall --> Ausgabe nebeneinander
        Dim x As Integer = 0
        For Each column As DataColumn In col
            ' String columns and the key columns are skipped by Caption, while the value is read
            ' by ColumnName; And evaluates every comparison.
            If column.DataType.Name <> "String" And column.Caption <> "ID" And column.Caption <> "AuswertungNr" And column.Caption <> "LfdNr" And column.Caption <> "StatisitkID" Then
                Dim xVal, yVal As Double
                xVal = x
                yVal = UtilDouble.NZ(Row(column.ColumnName), 0)
                BarPoints.Add(xVal, yVal, column.ColumnName)
                x = x + 1
            End If
        Next

    End Sub

    Private Shared Sub BarStyleSetzen(ByVal MyBar As BarItem, ByRef Colors() As Color)

    End Sub
    Private Shared Sub SpalteFormatieren(ByVal grd As EvrovanDataGridView, ByVal footer As DataGridViewFooter, ByVal Spalte As Integer, ByVal FormatString As String)


        ' Any other character, such as the empty string that Mid returns past the end of the
        ' format, leaves the column unchanged.
        Select Case FormatString
            Case "X"
                grd.Columns.Item(Spalte).Visible = False
            Case "T"
                grd.Columns.Item(Spalte).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                grd.Columns.Item(Spalte).DefaultCellStyle.Format = "d"
            Case "W"
                ' The numeric formats also pass the column name to the footer's
                ' SetFooterColumnBetragFormat.
                footer.SetFooterColumnBetragFormat(grd.Columns(Spalte).Name)
                grd.Columns.Item(Spalte).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns.Item(Spalte).DefaultCellStyle.Format = "#####0.00 €"
            Case "I"
                footer.SetFooterColumnBetragFormat(grd.Columns(Spalte).Name)
                grd.Columns.Item(Spalte).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns.Item(Spalte).DefaultCellStyle.Format = "#####0"
            Case "D"
                footer.SetFooterColumnBetragFormat(grd.Columns(Spalte).Name)
                grd.Columns.Item(Spalte).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns.Item(Spalte).DefaultCellStyle.Format = "#####0.00"
            Case "S"
                grd.Columns.Item(Spalte).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                grd.Columns.Item(Spalte).DefaultCellStyle.Format = ""
        End Select

    End Sub

    ''' <summary>
    ''' Lists grid columns 8 to 15 in the column checklist, stops at the first column without a
    ''' name, skips hidden ones and checks only the first two (i 1 and 2).
    ''' </summary>
    Public Shared Sub Statistik_ListBox_formatieren(ByVal grd As EvrovanDataGridView, ByVal SpaltenListe As CheckedListBox)
        For i = 1 To 8
            If UtilString.NZ(grd.Columns.Item(7 + i).Name, "") <> "" Then
                If grd.Columns.Item(7 + i).Visible Then
                    ' CreateGraph reads item SpNamen-8, so item k stands for grid column 8+k only
                    ' while no column in that range was skipped as hidden.
                    SpaltenListe.Items.Add(grd.Columns.Item(7 + i).Name, i < 3)
                End If
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides the key columns and formats grid columns 4 to 15 from the SpaltenFormat of the
    ''' statistic's header row.
    ''' </summary>
    Public Shared Sub GridSpaltenFormatieren(ByVal grd As EvrovanDataGridView, ByVal footer As DataGridViewFooter, ByVal ID As Integer)

        Try

            ' Tables with fewer than three columns are left as they are.
            If grd.ColumnCount < 3 Then
            Else
                grd.Columns.Item("ID").Visible = False
                grd.Columns.Item("ProgID").Visible = False
                grd.Columns.Item("AuswertungNr").Visible = False
                grd.Columns.Item("LfdNr").Visible = False
                ' The statistic's Überschrift field joins to Chef_ID of the header table, which
                ' holds the format string.
                Dim FormatTabelle As DataTable = StatistikConnect.SqlConnector.GetData("Select SpaltenFormat From Chef_Statistiken_Überschriften INNER JOIN Chef_Statistiken ON (Chef_Statistiken_Überschriften.Chef_ID = Chef_Statistiken.Überschrift)  " & _
                                                             "WHERE Chef_Statistiken.ID=" & Str(ID))
                ' Rows(0) needs a matching header row; without one the exception is shown by the
                ' Catch below.
                Dim SpaltenFormat As String = CStr(FormatTabelle.Rows(0)("SpaltenFormat"))
                If IsStringLeer(SpaltenFormat) Then
                    ' An empty format is replaced by a placeholder of twelve x characters.
                    SpaltenFormat = "xxxxxxxxxxxx"
                End If

                For SpNr = 1 To cnstAnzahlZeilen
                    ' Character SpNr formats grid column 3+SpNr, so position 1 belongs to column 4
                    ' and position 12 to column 15.
                    SpalteFormatieren(grd, footer, 3 + SpNr, Mid(SpaltenFormat, SpNr, 1))
                Next
                footer.Refresh()
            End If
        Catch ex As Exception
            ' Every failure, such as a missing column name or header row, ends in a message box
            ' and not in an exception for the caller.
            MsgBox(ex.Message, , "Spaltenformatieren")
        End Try

    End Sub
    ''' <summary>
    ''' Draws one bar series per data row and one group of bars per value column chosen by the
    ''' format string and the checklist.
    ''' </summary>
    Public Shared Sub CreateGraph(ByVal StatistkID As Integer,
                            ByVal z1 As ZedGraphControl,
                            ByVal dt As DataTable,
                             ByVal Überschrift As String,
                             ByVal X_Bez As String,
                             ByVal y_Bez As String,
                             Optional ByVal MaxWert As Double = 0,
                             Optional ByVal SpaltenListe As CheckedListBox = Nothing,
                             Optional ByVal ZahlenAnzeigen As Boolean = False)

        Dim myPane As GraphPane = z1.GraphPane
        z1.Refresh()
        z1.Invalidate()
        ' Curves and text labels from the previous drawing are removed first, so an empty table
        ' leaves an empty chart.
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()


        If dt.Rows.Count > 0 Then
            ' With more than twelve rows the title shows a notice and no bars are built, because
            ' the condition before the column loop fails.
            If dt.Rows.Count > cnstAnzahlZeilen Then
                myPane.Title.Text = "Darstellung von mehr als 12 Zeilen nicht möglich"
            Else
                myPane.Title.Text = Überschrift
            End If
            myPane.XAxis.Title.Text = X_Bez
            myPane.YAxis.Title.Text = y_Bez
            ' The numeric x axis is hidden; the column captions come from the TextObj labels set
            ' in BarWerteSetzen_NachSpalten.
            myPane.XAxis.IsVisible = False

            ' List r collects the points of data row r, so there are at most twelve series.
            Dim BarPoints0 As New PointPairList
            Dim BarPoints1 As New PointPairList
            Dim BarPoints2 As New PointPairList
            Dim BarPoints3 As New PointPairList
            Dim BarPoints4 As New PointPairList
            Dim BarPoints5 As New PointPairList
            Dim BarPoints6 As New PointPairList
            Dim BarPoints7 As New PointPairList
            Dim BarPoints8 As New PointPairList
            Dim BarPoints9 As New PointPairList
            Dim BarPoints10 As New PointPairList
            Dim BarPoints11 As New PointPairList


            ' The Colors array only goes to BarStyleSetzen; each series gets its colour in its
            ' AddBar call.
            Dim Colors(3) As Color
            Colors(0) = System.Drawing.Color.Blue
            Colors(1) = Color.Red
            Colors(2) = Color.Green
            Colors(3) = Color.Yellow
            Dim n As Integer

            '----------------------- Nach den Spaltenüberschriften suchen; um das erste D herum liegt der erste Bezeichner
            Dim EuroTabelle As DataTable = StatistikConnect.SqlConnector.GetData("Select SpaltenFormat From Chef_Statistiken_Überschriften INNER JOIN Chef_Statistiken ON (Chef_Statistiken_Überschriften.Chef_ID = Chef_Statistiken.Überschrift)  " & _
                                                             "WHERE Chef_Statistiken.ID=" & Str(StatistkID))
            Dim SpaltenFormat As String = CStr(EuroTabelle.Rows(0)("SpaltenFormat"))
            If IsStringLeer(SpaltenFormat) Then
                SpaltenFormat = "xxxxxxxxxxxx"
            End If

            ' Finds the first D or W; for the format "TSDW..." the search stops at position 3.
            ' When there is none, the loop ends with PosBez 16.
            Dim PosBez As Integer = 1
            Do
                If Mid(SpaltenFormat, PosBez, 1) = "D" Or Mid(SpaltenFormat, PosBez, 1) = "W" Then
                    Exit Do
                Else
                    PosBez = PosBez + 1
                End If
            Loop While PosBez <= cnstAnzahlSpalten

            ' Converts the format position into a grid column index (3 becomes 6); with no value
            ' column it becomes 19, and no bars are drawn.
            PosBez = PosBez + 3
            '---------------------------------------------------------------------------------------------
            n = 1
            Dim DatenVorhanden As Boolean = False
            Dim SpNamen As Integer
            Dim ColNummer As Integer = 1
            Dim LastSp As Integer

            If SpaltenListe Is Nothing Then
                LastSp = 8
            Else
                LastSp = SpaltenListe.CheckedItems.Count()
            End If


            If dt.Rows.Count <= cnstAnzahlZeilen And PosBez <= cnstAnzahlSpalten Then
                ' Columns from the first value column up to 14 are candidates.
                For SpNamen = PosBez To 14
                    ' Columns with format X (hidden) or T (date) are not drawn.
                    If Mid(SpaltenFormat, SpNamen - 3, 1) <> "X" And Mid(SpaltenFormat, SpNamen - 3, 1) <> "T" Then
                        ' Without a checklist every candidate is drawn; otherwise the item at
                        ' SpNamen-8 decides.
                        If SpaltenListe Is Nothing OrElse SpaltenListe.GetItemChecked(SpNamen - 8) Then '---> alle Spalten
                            DatenVorhanden = True
                            ' After each column n holds the index of the last row, which later
                            ' decides how many series are added.
                            n = 0
                            BarWerteSetzen_NachSpalten(BarPoints0, dt, SpNamen, n, myPane, ColNummer)
                            If dt.Rows.Count > 1 Then
                                n = 1
                                BarWerteSetzen_NachSpalten(BarPoints1, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 2 Then
                                n = 2
                                BarWerteSetzen_NachSpalten(BarPoints2, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 3 Then
                                n = 3
                                BarWerteSetzen_NachSpalten(BarPoints3, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 4 Then
                                n = 4
                                BarWerteSetzen_NachSpalten(BarPoints4, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 5 Then
                                n = 5
                                BarWerteSetzen_NachSpalten(BarPoints5, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 6 Then
                                n = 6
                                BarWerteSetzen_NachSpalten(BarPoints6, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 7 Then
                                n = 7
                                BarWerteSetzen_NachSpalten(BarPoints7, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 8 Then
                                n = 8
                                BarWerteSetzen_NachSpalten(BarPoints8, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 9 Then
                                n = 9
                                BarWerteSetzen_NachSpalten(BarPoints9, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 10 Then
                                n = 10
                                BarWerteSetzen_NachSpalten(BarPoints10, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            If dt.Rows.Count > 11 Then
                                n = 11
                                BarWerteSetzen_NachSpalten(BarPoints11, dt, SpNamen, n, myPane, ColNummer)
                            End If
                            ' Only drawn columns advance ColNummer, so they sit at 10, 20, 30 with
                            ' no gaps for skipped ones.
                            ColNummer = ColNummer + 1
                        End If
                    End If
                Next

                ' Series r is added when n >= r, that is when row r exists: three rows give n 2
                ' and Bar0 to Bar2. The legend text is column 4 of that row.
                If DatenVorhanden Then
                    Dim Bar0 As BarItem = myPane.AddBar(CStr(dt.Rows(0).Item(4)), BarPoints0, Color.Blue)
                    BarStyleSetzen(Bar0, Colors)
                    If n > 0 Then
                        Dim Bar1 As BarItem = myPane.AddBar(CStr(dt.Rows(1).Item(4)),
                                                     BarPoints1, Color.Black)
                        BarStyleSetzen(Bar1, Colors)
                    End If
                    If n > 1 Then
                        Dim Bar2 As BarItem = myPane.AddBar(CStr(dt.Rows(2).Item(4)),
                                                   BarPoints2, Color.Green)
                        BarStyleSetzen(Bar2, Colors)
                    End If
                    If n > 2 Then
                        Dim Bar3 As BarItem = myPane.AddBar(CStr(dt.Rows(3).Item(4)),
                                                    BarPoints3, Color.Red)
                        BarStyleSetzen(Bar3, Colors)
                    End If
                    If n > 3 Then
                        Dim Bar4 As BarItem = myPane.AddBar(CStr(dt.Rows(4).Item(4)),
                                                      BarPoints4, Color.Beige)
                        BarStyleSetzen(Bar4, Colors)
                    End If
                    If n > 4 Then
                        Dim Bar5 As BarItem = myPane.AddBar(CStr(dt.Rows(5).Item(4)),
                                                         BarPoints5, Color.Brown)
                        BarStyleSetzen(Bar5, Colors)
                    End If
                    If n > 5 Then
                        Dim Bar6 As BarItem = myPane.AddBar(CStr(dt.Rows(6).Item(4)),
                                                         BarPoints6, Color.DarkOrange)
                        BarStyleSetzen(Bar6, Colors)
                    End If
                    If n > 6 Then
                        Dim Bar7 As BarItem = myPane.AddBar(CStr(dt.Rows(7).Item(4)),
                                                         BarPoints7, Color.DeepPink)
                        BarStyleSetzen(Bar7, Colors)
                    End If
                    If n > 7 Then
                        Dim Bar8 As BarItem = myPane.AddBar(CStr(dt.Rows(8).Item(4)),
                                                         BarPoints8, Color.BlueViolet)
                        BarStyleSetzen(Bar8, Colors)
                    End If
                    If n > 8 Then
                        Dim Bar9 As BarItem = myPane.AddBar(CStr(dt.Rows(9).Item(4)),
                                                        BarPoints9, Color.Aquamarine)
                        BarStyleSetzen(Bar9, Colors)
                    End If
                    If n > 9 Then
                        Dim Bar10 As BarItem = myPane.AddBar(CStr(dt.Rows(10).Item(4)),
                                                        BarPoints10, Color.AliceBlue)
                        BarStyleSetzen(Bar10, Colors)
                    End If
                    If n > 10 Then
                        Dim Bar11 As BarItem = myPane.AddBar(CStr(dt.Rows(11).Item(4)),
                                                        BarPoints11, Color.Black)
                        BarStyleSetzen(Bar11, Colors)
                    End If
                End If
            End If
            ' The constant 255 serves here as a full colour component in the gradient fills.
            myPane.Chart.Fill = New Fill(Color.White, Color.FromArgb(220, 220, cnstMitRegieAlleVorgänge), 45.0F)
            myPane.Fill = New Fill(Color.White, Color.FromArgb(cnstMitRegieAlleVorgänge, cnstMitRegieAlleVorgänge, 225), 45.0F)

            ' A positive MaxWert fixes the Y range from 0 up to that value.
            If MaxWert > 0 Then
                myPane.YAxis.Scale.Min = 0
                myPane.YAxis.Scale.Max = MaxWert
            End If

            ' Shows point values when the mouse hovers over a bar.
            z1.IsShowPointValues = True
            z1.AxisChange()
            myPane.XAxis.Scale.MajorStepAuto = True
            myPane.XAxis.Scale.MinorStepAuto = True
            z1.RestoreScale(z1.GraphPane)

            ' Adds one major step above the scale maximum, which leaves space over the highest bar
            ' for its value label.
            myPane.YAxis.Scale.Max = myPane.YAxis.Scale.Max + myPane.YAxis.Scale.MajorStep

            '-------------------------------oberhalb der Balken Zahlenpiegel setzen
            If ZahlenAnzeigen Then

                ' Writes each bar's value above it using the pattern "###,###.##" in Arial 8,
                ' black.
                BarItem.CreateBarLabels(myPane, False, "###,###.##", "Arial", "8", Color.Black, False, False, False)
            End If
            z1.Invalidate()
        End If
    End Sub

End Class
