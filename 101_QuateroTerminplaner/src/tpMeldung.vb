' Shows one reminder row from pm_TeilaufgabenMeldungen, chosen by the ID passed to the
' constructor, and lets the user change its assignee, lead time and text, dismiss it or snooze it.
' The constructor fills the two combo boxes first. The Load handler then reads the row into SqlRe,
' binds it through bs and looks up the related appointment by ProjektId and LfdNr. Saving,
' dismissing and snoozing all close the form, and snoozing rewrites Zeitabstand before saving.
' Editing the appointment or showing it in the calendar opens the main planner form and passes the
' call to it through FormManagerInvoke, using one of the two private delegates.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein
Imports System.Data.SqlClient
Public Class tpMeldung
  ''' <summary>
  ''' Editable query result kept from Load, so Speichern can write the bound changes back through
  ''' SaveChanges.
  ''' </summary>
  Private SqlRe As SqlConnectResult
  ''' <summary>
  ''' Delegate signatures that match the argument lists passed to RunInFormThread for the calendar
  ''' and edit actions.
  ''' </summary>
  Private Delegate Sub DelShowTermin(ByVal frmMain As tpMain, ByVal tm As tpTermin)
  Private Delegate Sub DelTerminBearbeiten(ByVal frmMain As tpMain, ByVal ProjektId As Integer, ByVal LfdNr As Integer)
  ''' <summary>
  ''' Keys of the related appointment, read from the reminder row in Load; they stay 0 if that row
  ''' is not found.
  ''' </summary>
  Private m_ProjektId As Integer
  Private m_LfdNr As Integer
  ''' <summary>
  ''' Key of the reminder row, used by the load query and by the DELETE.
  ''' </summary>
  Private m_ID As Integer

  Public Sub New(ByVal ErinnerungId As Integer)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    m_ID = ErinnerungId
    ' Runs before Load, so the combo boxes already have their data sources when Load binds
    ' SelectedValue to the row.
    LoadFormular()
    'Add any initialization after the InitializeComponent() call.
  End Sub

  Private Sub tpMeldung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SqlRe = tpConnect.SqlConnector.GetDataEdit("SELECT * FROM pm_TeilaufgabenMeldungen WHERE ID=" & m_ID)
    ' Only the first row is used, because the query selects one reminder by its ID.
    If SqlRe.DataTable.Rows.Count > 0 Then
      m_ProjektId = SqlRe.DataTable.Rows(0)("ProjektId")
      m_LfdNr = SqlRe.DataTable.Rows(0)("LfdNr")
      Dim Termin As tpTermin = tpConnect.GetTermin(m_ProjektId, m_LfdNr)
      ' A reminder whose appointment no longer exists is deleted, and the form closes instead of
      ' showing it.
      If Termin Is Nothing Then
        ErinnerungLöschen()
        Me.Close()
        Return
      End If
      Me.Text &= " - " & Termin.GetTextOneLine

      bs.DataSource = SqlRe.DataTable

      cmbSachbearbeiter.DataBindings.Add("SelectedValue", bs, "UserId")
      ' The start time is read directly rather than bound, so it is never saved; ErinnerungErneut
      ' uses it as the reference point.
      dtpZeitpunkt.Value = tpConnect.SqlConnector.DLookUp("Anfang", "pm_ProjektTeilaufgaben", "ProjektId=" & m_ProjektId & " AND LfdNr=" & m_LfdNr)
      cmbErinnerung.DataBindings.Add("SelectedValue", bs, "Zeitabstand")
      txtMeldung.DataBindings.Add("Text", bs, "Meldung")
    Else
      ' In this case the form stays open with no bindings and no row in bs.
      MsgBox("#tpMeldung.New# Meldung " & m_ID & " nicht gefunden!")
    End If
  End Sub

  Private Sub LoadFormular()
    Dim dt As DataTable = tpConnect.SqlConnector.GetData("SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung " & _
                                                         " FROM pm_Ressourcen " & _
                                                         " WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle')) " & _
                                                         " ORDER BY pm_Ressourcen.Bezeichnung")
    cmbSachbearbeiter.DataSource = dt
    cmbSachbearbeiter.DisplayMember = "Bezeichnung"
    cmbSachbearbeiter.ValueMember = "RessourceID"


    ' The string alternates value and label separated by semicolons, with comma decimals. The
    ' values are negative hours, for example -0,25 for 15 minutes, on the same scale as the
    ' Zeitabstand column bound in Load.
    cmbErinnerung.DataSource = ComboBoxWert.GetComboBoxWerte("-0,25;15 Minuten" & _
                                                             ";-0,5;1/2 Stunde" & _
                                                             ";-1;1 Stunde" & _
                                                             ";-2;2 Stunden" & _
                                                             ";-4;4 Stunden" & _
                                                             ";-8;8 Stunden" & _
                                                             ";-24;1 Tag" & _
                                                             ";-48;2 Tage" & _
                                                             ";-72;3 Tage" & _
                                                             ";-96;4 Tage" & _
                                                             ";-120;5 Tage" & _
                                                             ";-144;6 Tage" & _
                                                             ";-168;7 Tage")
    cmbErinnerung.DisplayMember = "Display"
    cmbErinnerung.ValueMember = "ValueDouble"
  End Sub

  Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
    Speichern()
  End Sub

  Private Sub Speichern()
    ' EndEdit commits pending control edits into the DataTable before SaveChanges writes them;
    ' without it the field being edited could be left out.
    bs.EndEdit()
    SqlRe.DataTable = bs.DataSource
    SqlRe.SaveChanges()
    Me.Close()
  End Sub

  Private Sub btnGelesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGelesen.Click
    ErinnerungLöschen()
    Me.Close()
  End Sub

  ''' <summary>
  ''' Deletes the row at once on the connection from GetSqlCon, separately from SqlRe and the bound
  ''' table.
  ''' </summary>
  Private Sub ErinnerungLöschen()
    Dim cmd As New SqlCommand
    cmd.Connection = tpConnect.SqlConnector.GetSqlCon
    cmd.CommandText = "DELETE FROM pm_TeilaufgabenMeldungen WHERE ID=" & m_ID
    cmd.ExecuteNonQuery()
  End Sub

  Private Sub ErinnerungErneut(ByVal MinutenAbJetzt As Integer)
    Dim dtpTermin As Date = dtpZeitpunkt.Value
    ' DateDiff(Minute, start, now) is negative while the appointment is still ahead and positive
    ' once it has passed.
    Dim MinutenBisTermin As Integer = DateDiff(DateInterval.Minute, dtpTermin, Date.Now)
    Dim MinutenNeu As Integer = MinutenBisTermin + MinutenAbJetzt
    ' Converts minutes to hours, the unit of Zeitabstand. Example: appointment 60 minutes ahead,
    ' snooze 5, so -60 + 5 = -55, and -55 / 60 rounds to -0.92. Appointment 30 minutes past,
    ' snooze 5, so 35 / 60 gives 0.58.
    Dim Prozent As Double = Math.Round(100 / 60 * MinutenNeu / 100, 2)
    ' Row 0 is the reminder loaded in Load; Speichern then stores the value and closes the form.
    CType(bs.DataSource, DataTable).Rows(0)("Zeitabstand") = Prozent
    Speichern()
  End Sub

  ''' <summary>
  ''' The main part of the split button snoozes for 5 minutes, the same as the first menu entry.
  ''' </summary>
  Private Sub btnErneut_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErneut.ButtonClick
    ErinnerungErneut(5)
  End Sub

  Private Sub In5MinutenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In5MinutenToolStripMenuItem.Click
    ErinnerungErneut(5)
  End Sub

  Private Sub In10MinutenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In10MinutenToolStripMenuItem.Click
    ErinnerungErneut(10)
  End Sub

  Private Sub In15MinutenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In15MinutenToolStripMenuItem.Click
    ErinnerungErneut(15)
  End Sub

  Private Sub In30MinutenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In30MinutenToolStripMenuItem.Click
    ErinnerungErneut(30)
  End Sub

  Private Sub InEinerStundeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InEinerStundeToolStripMenuItem.Click
    ErinnerungErneut(60)
  End Sub

  Private Sub In2StundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In2StundenToolStripMenuItem.Click
    ErinnerungErneut(120)
  End Sub

  Private Sub In4StundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In4StundenToolStripMenuItem.Click
    ErinnerungErneut(240)
  End Sub

  Private Sub In6StundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In6StundenToolStripMenuItem.Click
    ErinnerungErneut(360)
  End Sub

  Private Sub In12StundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In12StundenToolStripMenuItem.Click
    ErinnerungErneut(720)
  End Sub

  Private Sub In24StundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In24StundenToolStripMenuItem.Click
    ErinnerungErneut(1440)
  End Sub

  Private Sub btnBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBearbeiten.Click
    ' The planner form is opened or fetched first, then TerminBearbeiten is handed to it through
    ' FormManagerInvoke with the project key and sequence number.
    Dim frmMain As tpMain = tpConnect.OpenTerminplaner
    Dim inv As New FormManagerInvoke(frmMain)
    inv.RunInFormThread(New DelTerminBearbeiten(AddressOf TerminBearbeiten_MessageLoop), frmMain, _
                        m_ProjektId, m_LfdNr)
  End Sub

  Private Sub TerminBearbeiten_MessageLoop(ByVal frmMain As tpMain, ByVal ProjektId As Integer, ByVal LfdNr As Integer)
    frmMain.TerminBearbeiten(ProjektId, LfdNr)
  End Sub

  Private Sub btnKalender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalender.Click
    ' The appointment is fetched again at click time; if it no longer exists, the click does
    ' nothing.
    Dim Termin As tpTermin = tpConnect.GetTermin(m_ProjektId, m_LfdNr)
    If Not Termin Is Nothing Then
      Dim frmMain As tpMain = tpConnect.OpenTerminplaner
      Dim inv As New FormManagerInvoke(frmMain)
      inv.RunInFormThread(New DelShowTermin(AddressOf ShowTermin_MessageLoop), frmMain, _
                          Termin)
    End If
  End Sub

  Private Sub ShowTermin_MessageLoop(ByVal frmMain As tpMain, ByVal tm As tpTermin)
    frmMain.ShowTermin(tm)
  End Sub

End Class
