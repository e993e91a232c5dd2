' Imports mobile time bookings, manages groups, their technicians and project assignments, and
' shows a filterable history of bookings with GPS positions. ImportBuchen writes one booking row
' and one matching history row for each start/end pair. The history grid is loaded by
' FillGridHistory, the two popup filters and the date filter button. All of them refill the shared
' SqlReHistory and BS_History and then rebind GridHistory the same way. Clicking the map cell of a
' history row writes a small HTML page with marker positions and opens it. The functions class
' holds helpers for digit filtering, project search and labor cost lookup.
Imports System.IO
Imports System.Text
Imports System.Windows
Imports System.Data.SqlClient
Imports Quatero.Projektauftrag
Imports Quatero.Zeiterfassung
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports SqlConnector = Quatero.Basis.Datenbank.SqlConnect


Partial Public Class frmMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Delegate Sub ProgressBarIncrementValue(ByVal nValue As Integer)
    Private Delegate Sub ProgressBarVisible(ByVal nValue As Boolean)
    ''' <summary>
    ''' Row under the last mouse click in GridHistory, taken from HitTest; it is -1 when the click
    ''' is not on a data row.
    ''' </summary>
    Dim rowIndex As Integer

    ''' <summary>
    ''' Drawn centered in the map column by GridHistory_CellPainting for rows with any GPS value; it
    ''' must be assigned before such rows paint, because its Width is read there.
    ''' </summary>
    Private m_AbgleichImage As Image
    ''' <summary>
    ''' When True, project deletion and reload use the fixed key "Digi" instead of the selected
    ''' group's Nr.
    ''' </summary>
    Private Digiaktiv As Boolean

    Friend WithEvents cbMonteur As Controls.EvrovanComboBox
    Friend WithEvents dtpDatumBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDatumVon As System.Windows.Forms.DateTimePicker


    ''' <summary>
    ''' Importieren der Buchungen aus der Quatero MobileZeiterfassung
    ''' </summary>
    Private Function ImportBuchen(ByVal AnfangsItem As Import, ByVal EndZeit As DateTime) As Boolean
        ' Writes one row to ZeitErf_TOMTOMBuchungen and one to MZeitHistory for the span from
        ' AnfangsItem.Datum to EndZeit. The result is True on every path, including after an
        ' exception in any step.
        Try

            Dim Zeiten As ZeitenAufbereiten
            Zeiten = New ZeitenAufbereiten(AnfangsItem.MonteurID, 4, AnfangsItem.Datum, EndZeit)

            Dim Stunden As TimeSpan = New TimeSpan
            ' Example: a start at 07:30 and an end at 12:00 give a TotalHours of 4.5. A span
            ' across midnight still counts in full here, although ZeitVon and ZeitBis below keep
            ' only the time of day.
            Stunden = EndZeit.Subtract(AnfangsItem.Datum)

            Dim TotalStd As Double = Stunden.TotalHours
            Dim cmd As New SqlCommand
            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.Text

            ' ProjektNr is expected as one type character, one separator character, then the
            ' number. For example, "P-1234" gives Art "P" and VorgangsNr "1234". A string shorter
            ' than two characters throws, and the Catch still returns True.
            Dim ArtTeil As String = AnfangsItem.ProjektNr.Substring(0, 1)
            Dim ProjNrTeil As String = AnfangsItem.ProjektNr.Substring(2, AnfangsItem.ProjektNr.Length - 2)
            Dim ZeitErfName As String = ZugriffRecht.GetCurrentUserName
            ' The date and the time of day are stored in separate columns, so the time part is cut
            ' off here.
            Dim Datum As Date = New Date(AnfangsItem.Datum.Year, AnfangsItem.Datum.Month, AnfangsItem.Datum.Day)
            Dim Lohnkosten As Double = _helperFunctions.GetLohnkosten(AnfangsItem.MonteurID)
            Dim KostSt As String = ""
            ' A cost center of "Info" is stored as an empty string.
            If AnfangsItem.Kostenstelle <> "Info" Then
                KostSt = AnfangsItem.Kostenstelle
            End If
            Dim Bemerkung As String = ""
            ' Start and end times are placed on one fixed base date, so only the time of day
            ' differs between rows. Milliseconds are dropped.
            Dim ZeitVon As Date = New Date(1899, 12, 30, AnfangsItem.Datum.Hour, AnfangsItem.Datum.Minute, AnfangsItem.Datum.Second)
            Dim ZeitBis As Date = New Date(1899, 12, 30, EndZeit.Hour, EndZeit.Minute, EndZeit.Second)

            cmd.CommandText = "INSERT INTO ZeitErf_TOMTOMBuchungen (Art,VorgangsNr,MonteurNr,Datum,ZeitVon,ZeitBis,Lohnkosten,Stunden,Kostenstelle,Bemerkung,RechnerID)VALUES (@Art,@VorgangsNr,@MonteurNr,@Datum,@ZeitVon,@ZeitBis,@Lohnkosten,@Stunden,@Kostenstelle,@Bemerkung,@RechnerID)"
            cmd.Parameters.AddWithValue("@Art", ArtTeil)
            cmd.Parameters.AddWithValue("@VorgangsNr", ProjNrTeil)
            cmd.Parameters.AddWithValue("@MonteurNr", AnfangsItem.MonteurID)
            cmd.Parameters.AddWithValue("@Datum", Datum)
            cmd.Parameters.AddWithValue("@ZeitVon", ZeitVon)
            cmd.Parameters.AddWithValue("@ZeitBis", ZeitBis)
            cmd.Parameters.AddWithValue("@Lohnkosten", Lohnkosten)
            cmd.Parameters.AddWithValue("@Stunden", TotalStd)
            cmd.Parameters.AddWithValue("@Kostenstelle", KostSt)
            cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung)
            cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)
            cmd.ExecuteNonQuery()

            ' Mirrors the booking into the history table read by the history grid. Only the start
            ' GPS position is written at this point.
            Dim sin As New SqlShortInsert
            sin.TableName = "MZeitHistory"
            sin.AddFeldWithValue("Art", ArtTeil)
            sin.AddFeldWithValue("AuftragsNr", ProjNrTeil)
            sin.AddFeldWithValue("Zeit_Start", ZeitVon)
            sin.AddFeldWithValue("Zeit_Ende", ZeitBis)
            sin.AddFeldWithValue("GPS_Start", AnfangsItem.GPS)
            sin.Execute()


        Catch ex As Exception
            Return True
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Inserts one message row into MZeitLog for a project, a technician and a time. It returns 1
    ''' once the insert has run.
    ''' </summary>
    Private Function writeLog(ByVal ProjektNr As String, ByVal MonteurNr As String, ByVal Datum As DateTime, ByVal Meldung As String)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "INSERT INTO MZeitLog (ProjektNr,MontuerNr,Datum,Meldung) VALUES (@ProjektNr,@MonteurNr,@Datum,@Meldung)"
        cmd.Parameters.AddWithValue("@ProjektNr", ProjektNr)
        cmd.Parameters.AddWithValue("@MonteurNr", MonteurNr)
        cmd.Parameters.AddWithValue("@Datum", Datum)
        cmd.Parameters.AddWithValue("@Meldung", Meldung)
        cmd.ExecuteNonQuery()

        Return 1
    End Function

    ''' <summary>
    ''' Reads the whole file line by line and ends every line, including the last, with CRLF. Mixed
    ''' LF/CRLF input therefore comes out uniform, and an empty file gives "".
    ''' </summary>
    Private Function readFile(ByVal DateiPfad As String) As String
        Dim gesamt As String = ""
        Dim stream As New StreamReader(DateiPfad)
        stream.BaseStream.Seek(0, SeekOrigin.Begin)
        Dim index As Integer = 0

        Do While stream.Peek() > -1
            gesamt += stream.ReadLine + vbCrLf
            index += 1
        Loop
        stream.Close()
        stream = Nothing

        Return gesamt
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        runImport()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        import()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d1 As New DateTime(599264568000000000)
        Dim d2 As New DateTime(599265108000000000)
        Dim zeit As New ZeitenAufbereiten(3, 4, d1, d2)
        Dim c As New ZeitenCollection
        c = zeit.GetZeitenCollection
        Dim a As Integer = 1
    End Sub

    ''' <summary>
    ''' Deletes the selected group and then all technician assignments with that group number, and
    ''' reloads the group grid. Group Nr 0 is never deleted. A row must be selected, because
    ''' SelectedRows(0) is read directly.
    ''' </summary>
    Private Sub DelGruppe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DelGruppe.Click
        Dim ID As Integer = CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value)
        If ID = 0 Then Exit Sub

        'löschen der monteure
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM MZeitGruppe WHERE Nr = " & ID
        cmd.ExecuteNonQuery()

        cmd = New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM MZeitMonteur WHERE MZGruppe = " & ID
        cmd.ExecuteNonQuery()

        GridGruppeLaden()
    End Sub

    Private Sub DelProjekt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DelProjekt.Click
        ' Project assignments in MZeiterfVerProj are keyed by MonteurNr, which holds either "Digi"
        ' or the selected group's Nr as text. Example: with group 5 selected and project 1234
        ' selected, the rows with MonteurNr '5' and Nummer '1234' are deleted.
        If GridProjekte.Rows.Count = 0 Then Exit Sub

        Dim GrNr As String
        If Digiaktiv Then GrNr = "Digi" Else GrNr = CStr(GridGruppe.SelectedRows(0).Cells("Nr").Value)


        If GrNr = "0" Then Exit Sub

        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM MZeiterfVerProj WHERE MonteurNr = @MonteurNr AND Nummer = @Nummer"
        cmd.Parameters.AddWithValue("@MonteurNr", GrNr)
        ' Appending "" turns a DBNull cell into an empty string, so the parameter always gets a
        ' value.
        cmd.Parameters.AddWithValue("@Nummer", GridProjekte.SelectedRows(0).Cells("Nummer").Value & "")
        cmd.ExecuteNonQuery()


        ' Reloads with the same key that was used for the delete, so the grid shows the list that
        ' was just changed.
        If Digiaktiv Then
            loadProjekteToGrid("Digi")
        Else
            loadProjekteToGrid(CStr(GridGruppe.SelectedRows(0).Cells("Nr").Value))
        End If
    End Sub

    ''' <summary>
    ''' Removes only the selected technician from the selected group, then reloads that group's
    ''' technician list. Group Nr 0 is left untouched.
    ''' </summary>
    Private Sub DelMonteur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DelMonteur.Click
        Dim ID As Integer = CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value)
        If ID = 0 Then Exit Sub

        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM MZeitMonteur WHERE MZGruppe = " & ID & " AND MonteurNr = @MonteurNr"
        cmd.Parameters.AddWithValue("@MonteurNr", GridMonteur.SelectedRows(0).Cells("Nummer").Value)
        cmd.ExecuteNonQuery()

        loadGridMonteur(CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value))

    End Sub

    ''' <summary>
    ''' For group Nr 0, the project grid follows the clicked technician and uses the technician's
    ''' Handy value as the MonteurNr key.
    ''' </summary>
    Private Sub GridMonteur_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMonteur.MouseClick
        If GridGruppe.SelectedRows(0).Cells("Nr").Value = 0 Then
            loadProjekteToGrid(CStr(GridMonteur.SelectedRows(0).Cells("Handy").Value))
        End If
    End Sub

    ''' <summary>
    ''' Änderung der History-Darstellung
    ''' </summary>
    Private Sub HistoryRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryRefresh.Click
        FillGridHistory()
    End Sub

    ''' <summary>
    ''' Unfiltered history built as a union of two parts. 'P' rows take the customer address through
    ''' Projekte.AdrKunde into Adressen with Gruppe 1. 'R' rows take it from the B_ fields of
    ''' KleinteilKopf. Rows with any other Art are not shown. The technician name comes from
    ''' Adressen with Gruppe 4.
    ''' </summary>
    Private Sub FillGridHistory()
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text

        ' In a UNION the column names come from the first SELECT, so the unaliased B_Ort of the
        ' second part appears as Ort. The correlated subquery must return at most one AdrKunde for
        ' each ProjektNr.
        cmd.CommandText = "SELECT Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,a2.Name1 as Name1, a2.Straße as Strasse,a2.PLZ as PLZ, a2.Ort as Ort " & _
            "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
            "LEFT JOIN Adressen as a2 ON (a2.Nummer = (SELECT pa.AdrKunde FROM Projekte as pa WHERE ProjektNr = H.AuftragsNr) AND a2.Gruppe = 1) " & _
            "WHERE H.Art = 'P' " & _
            "UNION ALL " & _
            "SELECT H.Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,ktk.B_Name1 as Name1, ktk.B_Strasse as Strasse, ktk.B_PLZ as PLZ, ktk.B_Ort " & _
            "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
            "LEFT JOIN KleinteilKopf as ktk ON (ktk.Nummer = AuftragsNr) " & _
            "WHERE H.Art = 'R' "

        SqlReHistory = SqlConnector.GetDataEdit(cmd)

        BS_History.DataSource = SqlReHistory.DataTable
        ' Clearing DataSource first makes the grid rebind, even though BS_History is the same
        ' object each time.
        GridHistory.DataSource = Nothing
        GridHistory.DataSource = BS_History
    End Sub

    ''' <summary>
    ''' Acts only on the map column of an existing row that has at least one GPS value. It writes an
    ''' HTML page with a static map image showing markers for start (A), end (E) and the order
    ''' address (S), then opens it with the default program. Any error is shown in a message box.
    ''' </summary>
    Private Sub GridHistory_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridHistory.CellContentClick
        If e.RowIndex >= 0 Then
            If Not GridHistory.Rows(e.RowIndex).IsNewRow Then
                If e.ColumnIndex = GridHistory.Columns("Map").Index Then
                    'IsDBNull
                    If Not IsDBNull(GridHistory("GPS_Start", e.RowIndex).Value) Or Not IsDBNull(GridHistory("GPS_Ende", e.RowIndex).Value) Then
                        Try
                            Dim startGPS As String = ""
                            If Not IsDBNull(GridHistory.Rows(e.RowIndex).Cells("GPS_Start").Value) Then
                                startGPS = CStr(GridHistory.Rows(e.RowIndex).Cells("GPS_Start").Value)
                            End If
                            Dim endGPS As String = ""
                            If Not IsDBNull(GridHistory.Rows(e.RowIndex).Cells("GPS_Ende").Value) Then
                                endGPS = CStr(GridHistory.Rows(e.RowIndex).Cells("GPS_Ende").Value)
                            End If
                            Dim projektGPS As String = GetProjektAdresse(CStr(GridHistory.Rows(e.RowIndex).Cells("Art").Value), CStr(GridHistory.Rows(e.RowIndex).Cells("AuftragsNr").Value))
                            Dim htmlContent As String = "<html><head><title>Quatero</title></head><body><table><tr><td><img src='http://maps.google.com/maps/api/staticmap?size=600x600&markers=color:blue|label:A|" & startGPS & "&markers=color:red|label:E|" & endGPS & "&markers=color:green|label:S|" & projektGPS & "&sensor=false'></td><td>A= Anfang<br>E= Ende<br>S= Auftrag</td></tr></body></html>"

                            ' Overwrites map.html in the application folder on each click, so only
                            ' the last opened map is kept.
                            Dim stream As New StreamWriter(App.ProgPfad.AnwendungsPfad & "\map.html", False, Encoding.UTF8)
                            stream.Write(htmlContent)
                            stream.Close()

                            System.Diagnostics.Process.Start(App.ProgPfad.AnwendungsPfad & "\map.html")
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an address text as "Strasse,PLZ" for a 'P' project or an 'R' order; any other Art
    ''' gives just ",". A 'P' lookup costs three queries: the customer number, then the street and
    ''' the postcode. Missing values leave their part empty.
    ''' </summary>
    Private Function GetProjektAdresse(ByVal Art As String, ByVal Nummer As String) As String
        Dim Kunde As String = ""
        Dim Strasse As String = ""
        Dim PLZ As String = ""
        If Art = "P" Then
            Kunde = LookUpWert("SELECT AdrKunde FROM Projekte WHERE ProjektNr = @Nummer", Nummer)
            Strasse = LookUpWert("SELECT Straße FROM Adressen WHERE Nummer = @Nummer AND Gruppe = 1", Kunde)
            PLZ = LookUpWert("SELECT PLZ FROM Adressen WHERE Nummer = @Nummer AND Gruppe = 1", Kunde)
        ElseIf Art = "R" Then
            Strasse = LookUpWert("SELECT Strasse FROM Kleinteilkopf WHERE Nummer = @Nummer", Nummer)
            PLZ = LookUpWert("SELECT PLZ FROM Kleinteilkopf WHERE Nummer = @Nummer", Nummer)
        End If

        Return Strasse & "," & PLZ
    End Function

    Private Function LookUpWert(ByVal Abfrage As String, ByVal Nummer As String) As String
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = Abfrage
        cmd.Parameters.AddWithValue("@Nummer", If(Nummer, ""))
        Dim wert As Object = cmd.ExecuteScalar()
        If wert Is Nothing OrElse IsDBNull(wert) Then Return ""
        Return CStr(wert)
    End Function

    ''' <summary>
    ''' Click ins Grid History
    ''' </summary>
    Private Sub GridHistory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridHistory.MouseClick
        ' On a right click over a data row, the row is selected before the popup opens. The popup
        ' actions read SelectedRows(0), so this order matters.
        Dim ht = GridHistory.HitTest(e.X, e.Y)
        rowIndex = ht.RowIndex
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If rowIndex >= 0 Then
                GridHistory.SelectRow(rowIndex)
                CreatePopUp()
            End If

        End If
    End Sub

    Private Sub CreatePopUp()

        ' Adds three entries; "Filter zurück setzen" simply reloads the unfiltered history through
        ' FillGridHistory.
        Dim f As New Basis.Forms.PopUp(Me)

        f.AddItem("Nach Monteur filtern", AddressOf PopUpMonteurFilter)
        f.AddItem("Nach AuftragsNr filtern", AddressOf PopUpAuftragFilter)
        f.AddItem("Filter zurück setzen", AddressOf FillGridHistory)
        f.Show()

    End Sub

    ''' <summary>
    ''' Same union as FillGridHistory, limited to the technician of the selected row. A row with no
    ''' MonteurID leaves the grid unchanged.
    ''' </summary>
    Private Sub PopUpMonteurFilter()
        Dim MonteurID As Integer = 0
        If Not IsDBNull(GridHistory.SelectedRows(0).Cells("MonteurID").Value) Then
            MonteurID = CInt(GridHistory.SelectedRows(0).Cells("MonteurID").Value)
        Else
            Exit Sub
        End If

        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text

        cmd.CommandText = "SELECT Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,a2.Name1 as Name1, a2.Straße as Strasse,a2.PLZ as PLZ, a2.Ort as Ort " & _
            "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
            "LEFT JOIN Adressen as a2 ON (a2.Nummer = (SELECT pa.AdrKunde FROM Projekte as pa WHERE ProjektNr = H.AuftragsNr) AND a2.Gruppe = 1) " & _
            "WHERE H.Art = 'P' AND MonteurID = " & MonteurID & " " & _
            "UNION ALL " & _
            "SELECT H.Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,ktk.B_Name1 as Name1, ktk.B_Strasse as Strasse, ktk.B_PLZ as PLZ, ktk.B_Ort " & _
            "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
            "LEFT JOIN KleinteilKopf as ktk ON (ktk.Nummer = AuftragsNr) " & _
            "WHERE H.Art = 'R' AND MonteurID = " & MonteurID

        SqlReHistory = SqlConnector.GetDataEdit(cmd)

        BS_History.DataSource = SqlReHistory.DataTable
        GridHistory.DataSource = Nothing
        GridHistory.DataSource = BS_History
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one queries only the half of the union that matches the
    ''' selected row's Art. An Art other than "R" or "P" leaves the command text unset.
    ''' </summary>
    Private Sub PopUpAuftragFilter()
        Dim Art As String = ""
        Dim Auftrag As String = ""
        If Not IsDBNull(GridHistory.SelectedRows(0).Cells("Art").Value) AndAlso Not IsDBNull(GridHistory.SelectedRows(0).Cells("AuftragsNr").Value) Then
            Art = CStr(GridHistory.SelectedRows(0).Cells("Art").Value)
            Auftrag = CStr(GridHistory.SelectedRows(0).Cells("AuftragsNr").Value)
        Else
            Exit Sub
        End If

        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text
        If Art = "R" Then
            cmd.CommandText = "SELECT H.Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,ktk.B_Name1 as Name1, ktk.B_Strasse as Strasse, ktk.B_PLZ as PLZ, ktk.B_Ort " & _
                  "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
                  "LEFT JOIN KleinteilKopf as ktk ON (ktk.Nummer = AuftragsNr) " & _
                  "WHERE H.Art = 'R' AND AuftragsNr = @AuftragsNr"
        ElseIf Art = "P" Then
            cmd.CommandText = "SELECT Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,a2.Name1 as Name1, a2.Straße as Strasse,a2.PLZ as PLZ, a2.Ort as Ort " & _
                  "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
                  "LEFT JOIN Adressen as a2 ON (a2.Nummer = (SELECT pa.AdrKunde FROM Projekte as pa WHERE ProjektNr = H.AuftragsNr) AND a2.Gruppe = 1) " & _
                  "WHERE H.Art = 'P' AND AuftragsNr = @AuftragsNr"
        End If
        cmd.Parameters.AddWithValue("@AuftragsNr", Auftrag)

        SqlReHistory = SqlConnector.GetDataEdit(cmd)

        BS_History.DataSource = SqlReHistory.DataTable
        GridHistory.DataSource = Nothing
        GridHistory.DataSource = BS_History
    End Sub

    ''' <summary>
    ''' Paints the map cell with its normal background. For rows with a GPS value it then draws the
    ''' image on top, and marks the event handled so the default painting does not run over it.
    ''' </summary>
    Private Sub GridHistory_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles GridHistory.CellPainting
        If e.RowIndex >= 0 Then
            If Not GridHistory.Rows(e.RowIndex).IsNewRow Then
                If e.ColumnIndex = GridHistory.Columns("map").Index Then
                    'Paint the usual.
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                    If Not IsDBNull(GridHistory("GPS_Start", e.RowIndex).Value) Or Not IsDBNull(GridHistory("GPS_Ende", e.RowIndex).Value) Then
                        ' Centers the image horizontally. Example: Left 200, Width 60 and an image
                        ' 16 wide give 200 + (30 - 8) = 222. With Width 61 the result is 222.5,
                        ' which CInt rounds to 222.
                        Dim BildI As Integer = CInt(e.CellBounds.Left + (e.CellBounds.Width / 2 - m_AbgleichImage.Width / 2))
                        'Paint the image on top.
                        e.Graphics.DrawImage(m_AbgleichImage, BildI, e.CellBounds.Top + 3)
                    End If
                    'The replaced cell is set, no further action required.
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Filters history by a date range and an optional technician. The same filter text and
    ''' parameters apply to both halves of the union, since they share one command.
    ''' </summary>
    Private Sub cmdHistoryFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHistoryFilter.Click
        'filter: von datum,bis datum, Monteur
        Dim cmd As New SqlCommand
        ' A row must start on or after DatumVon and end on or before DatumBis; rows with a NULL
        ' Zeit_Ende never pass.
        Dim filter As String = " AND Zeit_Start >= @DatumVon AND Zeit_Ende <= @DatumBis "
        cmd.Parameters.AddWithValue("@DatumVon", dtpDatumVon.Value)
        ' The upper bound is one day after the picked end date. If the picker's time is midnight,
        ' bookings ending at any time on that day are included.
        cmd.Parameters.AddWithValue("@DatumBis", DateAdd(DateInterval.Day, 1, dtpDatumBis.Value))
        ' The technician condition is added only when the combo box has a selection.
        If cbMonteur.SelectedValue IsNot Nothing Then
            filter += " AND MonteurID = @MonteurID "
            cmd.Parameters.AddWithValue("@MonteurID", cbMonteur.SelectedValue)
        End If

        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text

        Dim strr As String
        strr = "SELECT Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,a2.Name1 as Name1, a2.Straße as Strasse,a2.PLZ as PLZ, a2.Ort as Ort " & _
                  "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
                  "LEFT JOIN Adressen as a2 ON (a2.Nummer = (SELECT pa.AdrKunde FROM Projekte as pa WHERE ProjektNr = H.AuftragsNr) AND a2.Gruppe = 1) " & _
                  "WHERE H.Art = 'P' " & filter & _
                  "UNION ALL " & _
                  "SELECT H.Art,AuftragsNr,Zeit_Start,Zeit_Ende,GPS_Start,GPS_Ende,H.MonteurID as MonteurID,a.Name1 as Monteur,ktk.B_Name1 as Name1, ktk.B_Strasse as Strasse, ktk.B_PLZ as PLZ, ktk.B_Ort " & _
                  "FROM MZeitHistory as H LEFT JOIN Adressen as a ON (H.MonteurID = a.Nummer AND a.Gruppe = 4) " & _
                  "LEFT JOIN KleinteilKopf as ktk ON (ktk.Nummer = AuftragsNr) " & _
                  "WHERE H.Art = 'R' " & filter

        cmd.CommandText = strr

        SqlReHistory = SqlConnector.GetDataEdit(cmd)

        BS_History.DataSource = SqlReHistory.DataTable
        GridHistory.DataSource = Nothing
        GridHistory.DataSource = BS_History
    End Sub

    ''' <summary>
    ''' Reads ProgID from a new Globals instance. An empty value only triggers a message and is
    ''' still returned.
    ''' </summary>
    Public Shared Function GetProgId() As String
        Dim g As New Globals
        Dim id As String = g.ProgID
        If UtilString.IsStringLeer(id) Then
            MsgBox("ProgID ist leer")
        End If

        Return id
    End Function

End Class

#Region "functions"
Public Class functions
    ''' <summary>
    ''' Keeps only the characters 0 to 9 in their original order. Example: "A-12 3b" gives "123".
    ''' </summary>
    Public Function MakeNumeric(ByVal nr_eingabe As String) As String
        If nr_eingabe.Length = 0 Then
            Return False
        End If

        Dim return_value As String = ""
        For i As Integer = 0 To nr_eingabe.Length - 1
            If "0123456789".Contains(nr_eingabe.Chars(i)) Then
                return_value += nr_eingabe.Chars(i)
            End If
        Next

        Return return_value
    End Function

    ''' <summary>
    ''' Opens the project/order search with switching between order types allowed. On a confirmed
    ''' choice it writes the chosen Art and number to the ByRef arguments and returns True.
    ''' Otherwise the arguments are left unchanged and it returns False.
    ''' </summary>
    Public Function OpenSearch(ByRef VorgangArt As String, ByRef VorgangNr As String) As Boolean
        Dim projSuche As evrovanProjektRegieSuche = New evrovanProjektRegieSuche
        projSuche.ProgID = "1234"

        projSuche.VorgangArtWechselErlauben = True
        If projSuche.SucheStarten("", True, True, "ProjektSuche") Then
            VorgangArt = projSuche.GewählterVorgang_Art
            VorgangNr = projSuche.GewählterVorgang_AuftragNr
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Looks up LohnkostenProStunde of the Adressen row with Gruppe 4 and this number, with 0 as
    ''' the fallback passed to UtilDouble.NZ.
    ''' </summary>
    Public Function GetLohnkosten(ByVal MonteurID As Integer) As Double
        Dim Lohnkosten As Double = UtilDouble.NZ(SqlConnector.DLookUp("LohnkostenProStunde", "Adressen", "Gruppe = 4 AND Nummer = " & MonteurID), 0)
        Return Lohnkosten
    End Function
End Class
#End Region
