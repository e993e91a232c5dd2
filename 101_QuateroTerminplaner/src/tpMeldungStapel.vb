' Shows a single reminder window listing due appointment reminders and lets the user dismiss them,
' snooze them or open the linked appointment in the main planner. ShowTermine queries the
' reminders, rebinds the grid and makes the window flash when more rows appear than before. The
' label panel, the action buttons and the snooze menu all read the selected grid row, so they
' depend on the column aliases from the query. Callers get the window through Create, and the
' FormClosed handler resets the shared field so that a closed window is never handed out again.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Public Class tpMeldungStapel

    ''' <summary>
    ''' Holds the one open instance. It is set by Create and cleared in FormClosed.
    ''' </summary>
    Private Shared m_FormMeldungStapel As tpMeldungStapel = Nothing

    ''' <summary>
    ''' The first call only constructs the form, which fills itself later in Shown. Later calls
    ''' reuse the open window and requery it immediately, so new reminders appear without opening a
    ''' second window. Showing the form is left to the caller.
    ''' </summary>
    Public Shared Function Create() As tpMeldungStapel
        If m_FormMeldungStapel Is Nothing Then
            m_FormMeldungStapel = New tpMeldungStapel
        Else
            'Calendar aktualisieren
            m_FormMeldungStapel.ShowTermine()
        End If

        Return m_FormMeldungStapel

    End Function

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Clearing the shared field lets the next Create build a fresh form instead of returning a
    ''' disposed one.
    ''' </summary>
    Private Sub tpMeldungStapel_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_FormMeldungStapel = Nothing
    End Sub

    Private Sub tpMeldungStapel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The first load happens here rather than in the constructor, so the window handle exists when
    ''' EnableBlink may run.
    ''' </summary>
    Private Sub tpMeldungStapel_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ShowTermine()
    End Sub

    ''' <summary>
    ''' Makes the window flash to draw attention to new reminders. It stays active until one of the
    ''' user actions below calls DisableBlink.
    ''' </summary>
    Public Sub EnableBlink()
        FormBlinkProvider.FlashWindow(Me.Handle, FormBlinkProvider.FLASHMODE.FLASHW_ALL, 999, 1000)
    End Sub

    Private Sub DisableBlink()
        FormBlinkProvider.FlashWindow(Me.Handle, FormBlinkProvider.FLASHMODE.FLASHW_STOP, 0, 0)
    End Sub

    ''' <summary>
    ''' Requeries the reminders and rebinds the grid while keeping the user's selection and scroll
    ''' position. It flashes when the row count grew, so on the first call any row at all triggers
    ''' it because the old count is 0.
    ''' </summary>
    Public Sub ShowTermine()

        Dim strSql As String
        Dim intOldRows As Integer
        Dim tbMeldungen As System.Data.DataTable

        ' Fällig is a readable relative time computed on SQL Server. For example, a start 150
        ' minutes ago gives "seit 2 Stunden" (integer 150/60 = 2), 75 minutes ago gives "seit
        ' einer Stunde", a start 30 minutes ahead gives "in 30 Minuten", and 130 minutes ahead
        ' gives "in 2 Stunden". The order of the WHEN branches matters because the first match
        ' wins.
        strSql = _
            " SELECT m.ID, t.ProjektID, t.LfdNr, m.Meldung As Beschreibung, t.Anfang, t.Ende, " _
                & "DATEDIFF(minute, t.Anfang, GETDATE()) As FälligWert, "
        strSql = strSql _
                & " CASE " _
                & "      WHEN DATEDIFF(minute, t.Anfang, GETDATE()) >= 120 THEN 'seit ' + CONVERT(varchar(10), FLOOR(DATEDIFF(minute, t.Anfang, GETDATE()) / 60)) + ' Stunden'" _
                & "    WHEN DATEDIFF(minute, t.Anfang, GETDATE()) >= 60 THEN 'seit einer Stunde'" _
                & "    WHEN DATEDIFF(minute, t.Anfang, GETDATE()) >= 0 THEN 'seit ' +  CONVERT(varchar(10), DATEDIFF(minute, t.Anfang, GETDATE())) + ' Minuten'" _
                & "    WHEN DATEDIFF(minute, t.Anfang, GETDATE()) <= -120 THEN 'in ' + CONVERT(varchar(10), FLOOR((DATEDIFF(minute, t.Anfang, GETDATE()) * -1) / 60)) + ' Stunden'" _
                & "    WHEN DATEDIFF(minute, t.Anfang, GETDATE()) <= -60 THEN 'in einer Stunde'" _
                & "    WHEN DATEDIFF(minute, t.Anfang, GETDATE()) < 0 THEN 'in ' +  CONVERT(varchar(10), (DATEDIFF(minute, t.Anfang, GETDATE()) * -1)) + ' Minuten'" _
                & vbTab & "  END As Fällig, "
        ' A reminder is listed once its start plus Zeitabstand hours has passed. With a start of
        ' 14:00 and Zeitabstand -1 it shows from 13:00 on. The left join leaves KdNummer and
        ' KdName null when no address exists, and EXISTS limits the list to subtasks that have a
        ' resource booking.
        strSql = strSql _
                & " kv.KundenNr As KdNummer, kv.Name1 As KdName  " _
                & " FROM pm_TeilaufgabenMeldungen As m  " _
                & " INNER JOIN pm_ProjektTeilaufgaben As t ON t.ProjektId=m.ProjektId AND t.LfdNr=m.LfdNr " _
                & " LEFT OUTER JOIN TpAdressenView As kv ON kv.ProjektID=m.ProjektID AND kv.LfdNr=m.LfdNr  " _
                & " WHERE DATEADD(minute, (m.Zeitabstand * 60), t.Anfang) <= GETDATE() " _
                & "  AND EXISTS (SELECT * FROM pm_RessourcenBelegung WHERE pm_RessourcenBelegung.ProjektID=m.ProjektID AND pm_RessourcenBelegung.TeilaufgabeNr=m.LfdNr) "

        ' Unless the preset shows reminders to everyone, the list is limited to the current user's
        ' reminders, with 0 given as the fallback id.
        If Not VorgabeBool.GetVorgabewert("TerminErinnerungFürAlle", False) Then
            strSql = strSql _
                & " AND m.UserId=" & UtilInt.NZ(ZugriffRecht.GetCurrentUserID, 0)
        End If
        strSql = strSql _
                & " ORDER BY t.Anfang"

        tbMeldungen = tpConnect.SqlConnector.GetData(strSql)

        ' The count is taken before rebinding so that it can be compared with the new result
        ' afterwards.
        intOldRows = grdTermine.RowCount

        grdTermine.SaveSelectedRowAndScrollposition()

        ' Grid column names come from the SQL aliases, so renaming an alias breaks the
        ' Columns(...) lookups below and the cell reads in GetSelectedTermin.
        grdTermine.DataSource = tbMeldungen
        With grdTermine

            ' The columns are hidden, not removed, because GetSelectedTermin and
            ' GetSelectedErinnerung still read these cells by name.
            .Columns("ID").Visible = False
            .Columns("LfdNr").Visible = False
            .Columns("ProjektID").Visible = False
            .Columns("Anfang").Visible = False
            .Columns("Ende").Visible = False

            .Columns("FälligWert").Visible = False

            .Columns("KdNummer").Visible = False
            .Columns("KdName").Visible = False

            .Columns("Beschreibung").Width = 280
            .Columns("Fällig").Width = 290

        End With

        grdTermine.LoadSelectedRowAndScrollposition()

        If intOldRows < grdTermine.RowCount Then
            EnableBlink()
        End If

        ' Dismissing all is offered only when there is more than one row, since a single reminder
        ' is handled by btnGelesen.
        btnAlleGelesen.Visible = grdTermine.RowCount > 1

        TerminInfosAnzeigen()

    End Sub

    ''' <summary>
    ''' Fills the detail labels from the selected row, or clears them when no row is selected. It
    ''' runs after every requery and on each selection change.
    ''' </summary>
    Private Sub TerminInfosAnzeigen()

        Dim Termin As tpTermin = GetSelectedTermin()

        If Termin IsNot Nothing Then

            lblBeginn.Text = Termin.Anfang.ToLongDateString() & " " & Termin.Anfang.ToShortTimeString()
            lblEnde.Text = Termin.Ende.ToLongDateString() & " " & Termin.Ende.ToShortTimeString()

            lblKundenName.Text = Termin.KdName
            ' A customer number of 0 is shown as blank.
            lblKundenNr.Text = IIf(Termin.KdNr = 0, "", CStr(Termin.KdNr))

        Else

            lblBeginn.Text = ""
            lblEnde.Text = ""
            lblKundenName.Text = ""
            lblKundenNr.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Any click in the grid counts as acknowledgement and stops the flashing.
    ''' </summary>
    Private Sub grdTermine_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles grdTermine.MouseDown
        DisableBlink()
    End Sub
    Private Sub grdTermine_CellMouseDown(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdTermine.CellMouseDown
        DisableBlink()
    End Sub

    Private Sub grdTermine_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles grdTermine.SelectionChanged
        TerminInfosAnzeigen()
    End Sub

    Private Sub btnGelesen_Click(sender As System.Object, e As System.EventArgs) Handles btnGelesen.Click

        Dim Erinnerung As tpErinnerung

        DisableBlink()

        Erinnerung = GetSelectedErinnerung()

        If Erinnerung IsNot Nothing Then

            Erinnerung.Löschen()

            ' RowCount is still the count before the deletion. With one row left, that row was
            ' just deleted, so the window closes instead of showing an empty list.
            If grdTermine.RowCount > 1 Then
                Me.ShowTermine()
            Else
                Me.Close()
            End If

        End If
    End Sub

    Private Sub btnAlleGelesen_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleGelesen.Click

        DisableBlink()

        ' Only the Yes result goes on to delete anything.
        If EvrovanMsgBox.Show("Wirklich alle Erinnerungen ausblenden?", EvrovanMsgBoxStyle.ButtonYesNo, "Alle ausblenden", "Abbrechen", "TerminErin", "AlleErinAusb", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then

            Dim tb As DataTable = TryCast(grdTermine.DataSource, DataTable)
            If tb IsNot Nothing Then

                ' The loop walks the bound DataTable rather than the grid, so every reminder from
                ' the last query is deleted, selected or not.
                For Each row As DataRow In tb.Rows

                    Dim Erinnerung As New tpErinnerung(UtilInt.NZ(row.Item("ID")))
                    Erinnerung.Löschen()

                Next

                ' The window closes only when a table was bound. Otherwise it stays open and
                ' nothing is deleted.
                Me.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds an appointment from the hidden and visible cells of the first selected row. Only the
    ''' fields shown here are filled, so any other data must come from the database.
    ''' </summary>
    Private Function GetSelectedTermin() As tpTermin

        Dim Termin As tpTermin

        If grdTermine.SelectedRows.Count > 0 Then

            Termin = New tpTermin
            Termin.ProjektId = UtilInt.NZ(grdTermine.SelectedRows(0).Cells("ProjektID").Value)
            Termin.LfdNr = UtilInt.NZ(grdTermine.SelectedRows(0).Cells("LfdNr").Value)
            Termin.Anfang = UtilDate.NZ(grdTermine.SelectedRows(0).Cells("Anfang").Value)
            Termin.Ende = UtilDate.NZ(grdTermine.SelectedRows(0).Cells("Ende").Value)

            Termin.KdNr = UtilInt.NZ(grdTermine.SelectedRows(0).Cells("KdNummer").Value)
            Termin.KdName = UtilString.NZ(grdTermine.SelectedRows(0).Cells("KdName").Value)

            Return Termin

        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Only the reminder ID from the first selected row is used to build the object.
    ''' </summary>
    Private Function GetSelectedErinnerung() As tpErinnerung

        Dim Erinnerung As tpErinnerung

        If grdTermine.SelectedRows.Count > 0 Then
            Erinnerung = New tpErinnerung(UtilInt.NZ(grdTermine.SelectedRows(0).Cells("ID").Value))
            Return Erinnerung
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Snoozes the selected reminder relative to the appointment start by MinutenAbJetzt minutes.
    ''' Both the appointment and the reminder come from the same selected row. Afterwards it
    ''' requeries the list, or closes the window if that row was the last one.
    ''' </summary>
    Private Sub ErneutErinnern(MinutenAbJetzt As Integer)

        Dim Erinnerung As tpErinnerung

        DisableBlink()
        Dim Termin As tpTermin = GetSelectedTermin()

        If Termin IsNot Nothing Then

            Erinnerung = GetSelectedErinnerung()

            If Erinnerung IsNot Nothing Then

                Erinnerung.ErneutErinnern(Termin.Anfang, MinutenAbJetzt)

                If grdTermine.RowCount > 1 Then
                    Me.ShowTermine()
                Else
                    Me.Close()
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' The split button's main part uses the same 5-minute snooze as the first menu entry.
    ''' </summary>
    Private Sub btnErneut_ButtonClick(sender As System.Object, e As System.EventArgs) Handles btnErneut.ButtonClick
        ErneutErinnern(5)
    End Sub
    Private Sub In5MinutenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In5MinutenToolStripMenuItem.Click
        ErneutErinnern(5)
    End Sub
    Private Sub In10MinutenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In10MinutenToolStripMenuItem.Click
        ErneutErinnern(10)
    End Sub
    Private Sub In15MinutenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In15MinutenToolStripMenuItem.Click
        ErneutErinnern(15)
    End Sub
    Private Sub In30MinutenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In30MinutenToolStripMenuItem.Click
        ErneutErinnern(30)
    End Sub
    Private Sub InEinerStundeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InEinerStundeToolStripMenuItem.Click
        ErneutErinnern(60)
    End Sub
    Private Sub In2StundenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In2StundenToolStripMenuItem.Click
        ErneutErinnern(120)
    End Sub
    Private Sub In4StundenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In4StundenToolStripMenuItem.Click
        ErneutErinnern(240)
    End Sub
    Private Sub In6StundenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In6StundenToolStripMenuItem.Click
        ErneutErinnern(360)
    End Sub
    Private Sub In12StundenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In12StundenToolStripMenuItem.Click
        ErneutErinnern(720)
    End Sub
    Private Sub In24StundenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles In24StundenToolStripMenuItem.Click
        ErneutErinnern(1440)
    End Sub

    Private Sub btnBearbeiten_Click(sender As System.Object, e As System.EventArgs) Handles btnBearbeiten.Click
        TerminBearbeiten()
    End Sub
    Private Sub grdTermine_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTermine.CellDoubleClick
        TerminBearbeiten()
    End Sub

    ''' <summary>
    ''' Opens the selected appointment for editing in the main planner window, which is obtained or
    ''' opened through tpConnect.
    ''' </summary>
    Private Sub TerminBearbeiten()

        DisableBlink()

        Dim Termin As tpTermin = GetSelectedTermin()

        If Termin IsNot Nothing Then

            Dim tpMain As tpMain = tpConnect.OpenTerminplaner

            ' The edit call is handed to the main form as a delegate. The object array must match
            ' DelTerminBearbeiten's parameters in order and type (form, ProjektId, LfdNr).
            Dim FormMgrMain As New Forms.FormManagerInvoke(tpMain)
            FormMgrMain.RunInFormThread(New DelTerminBearbeiten(AddressOf TerminBearbeiten_MessageLoop), New Object() {tpMain, Termin.ProjektId, Termin.LfdNr})

        End If

    End Sub

    Private Sub TerminBearbeiten_MessageLoop(frmMain As tpMain, ProjektId As Integer, LfdNr As Integer)

        frmMain.TerminBearbeiten(ProjektId, LfdNr)

    End Sub

    Private Sub btnKalender_Click(sender As System.Object, e As System.EventArgs) Handles btnKalender.Click

        DisableBlink()

        Dim Termin As tpTermin = GetSelectedTermin()

        If Termin IsNot Nothing Then

            ' The appointment is reloaded from the database because the grid row fills only a few
            ' fields. If no record is found, nothing is opened.
            Dim DbTermin As tpTermin = tpConnect.GetTermin(Termin.ProjektId, Termin.LfdNr)

            If DbTermin IsNot Nothing Then

                'Kalender öffnen

                Dim tpMain As tpMain = tpConnect.OpenTerminplaner

                Dim FormMgrMain As New Forms.FormManagerInvoke(tpMain)
                FormMgrMain.RunInFormThread(New DelShowTermin(AddressOf ShowTermin_MessageLoop), New Object() {tpMain, DbTermin})
            End If

        End If

    End Sub

    Private Sub ShowTermin_MessageLoop(frmMain As tpMain, tm As tpTermin)
        frmMain.ShowTermin(tm)
    End Sub
    ''' <summary>
    ''' These delegates define the argument lists passed through RunInFormThread, and the object
    ''' arrays above must match them.
    ''' </summary>
    Private Delegate Sub DelShowTermin(frmMain As tpMain, tm As tpTermin)
    Private Delegate Sub DelTerminBearbeiten(frmMain As tpMain, ProjektId As Integer, LfdNr As Integer)
End Class
