' Lets a user record and maintain the working-time entries of one order and appointment in a grid,
' with start and end times picked from combo boxes in Zeitraster minute steps. Load fills the time
' and fitter lists, loads the grid and proposes the next time slot. The three type buttons set
' m_Typ and then call StundenAnlegen, which saves pending grid edits, writes a new record and
' reloads the grid. Edited rows are written back when the grid loses focus and when the form
' closes. Option Compare Text makes string comparisons here case-insensitive, including the
' button-name checks in btnArbeit_Click.
Option Compare Text
#Region "Imports..."
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.RegieDaten
Imports Quatero.Regie_Utilities
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.WebService.TelbeNia.WarenkorbXML

#End Region

Public Class frmStunden

   Public Property VorgangNummer As String
   Public Property LfdNr_Termin_Auftrag As String
    ''' <summary>
    ''' Minute step as text; GetZeitenDT converts it with CInt, and ZeitFormatieren handles only
    ''' "1", "5", "10", "15" and "30", leaving the minutes at 0 for any other value.
    ''' </summary>
    Public Property Zeitraster As String = "15"
   Public Property MonteurNummer As Integer

#Region "s Zeiten"

   ''' <summary>
   ''' Builds one row per step across the day, e.g. step 15 gives 96 rows from 00:00 to 23:45.
   ''' </summary>
   Private Function GetZeitenDT() As DataTable
      'Gibt die Zeiten für die Datagridviews zurück
      Dim Zeit As String = ""
      Dim Zeiten As New DataTable
      Zeiten.Columns.Add("Zeit", GetType(String))
      For h As Integer = 0 To 23
         For m As Integer = 0 To 59 Step CInt(Zeitraster)
            Zeit = Format(h, "00") & ":" & Format(m, "00")
            Zeiten.Rows.Add(Zeit)
         Next
      Next
      Return Zeiten
   End Function

   ''' <summary>
   ''' Rounds the current minute up to the next raster slot, even when it already sits on one: at
   ''' 10:14 or 10:15 with step 15 it returns 10:15 or 10:30. At 10:50 the result is 60 minutes, so
   ''' the hour is raised, giving 11:00. PlusStunden shifts the hour, and Load uses it for the end
   ''' time.
   ''' </summary>
   Private Function ZeitFormatieren(Optional ByVal PlusStunden As Integer = 0) As String
      ' Für Anfang und Ende der Stunden. Anfang immer aktuelle Uhrzeit, Ende + 1 Stunde
      Dim Stunden As String = CStr(TimeOfDay.Hour + PlusStunden)
      Dim Minuten As Integer
      Select Case Zeitraster
         Case "1"
            Minuten = TimeOfDay.Minute
         Case "5"
            Minuten = (Fix(TimeOfDay.Minute / 5) + 1) * 5
         Case "10"
            Minuten = (Fix(TimeOfDay.Minute / 10) + 1) * 10
         Case "15"
            Minuten = (Fix(TimeOfDay.Minute / 15) + 1) * 15
         Case "30"
            If TimeOfDay.Minute <= 30 Then
               Minuten = 30
            Else
               Minuten = 60
            End If
      End Select
      ' Carries a full hour over so that no value such as 10:60 is produced.
      If Minuten >= 60 Then
         Stunden = CStr(CInt(Stunden) + 1)
         Minuten = 0
      End If
      ZeitFormatieren = Format(CInt(UtilString.NZ(Stunden)), "00") & ":" & Format(CInt(UtilString.NZ(Minuten.ToString)), "00")
   End Function
#End Region

#Region "Combobox"
   Private Sub cbxAnfangEndeSetzen()
      'Setzt die Anfangs- und Endezeiten in die ComboBoxen
      cbxAnfang.DataSource = GetZeitenDT()
      cbxAnfang.DisplayMember = "Zeit"
      cbxAnfang.ValueMember = "Zeit"

      ' Each combo gets its own table from a separate call, because two combos bound to the same
      ' source would share one position and move together.
      cbxEnde.DataSource = GetZeitenDT()
      cbxEnde.DisplayMember = "Zeit"
      cbxEnde.ValueMember = "Zeit"
   End Sub

   Private Sub cbxMonteurSetzen()
      ' Kombofelder besetzen
      Dim ControlsBesetzen As New Quatero.Regie_Utilities.ControlsBesetzen
      ControlsBesetzen.CmbxMonteurBesetzen(cbxMonteurZeit, False)
   End Sub
#End Region

#Region "Memorys-Variable"
   Private m_LfdNr As Integer
   Private m_ID As Integer

#End Region

   Private m_Typ As Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp
    Private m_StandOrt As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp

#Region "Grid-Source"
   ''' <summary>
   ''' Caches the LfdNr of the first grid row; callers invoke it only when the grid has rows.
   ''' </summary>
   Private Sub grdStunden_MemVarSetzen()
      'Nach dem Lesen oder anlegen von Datensätzen im Grid diese Memory-Vars setzen.
      m_LfdNr = 0
      If grdStunden IsNot Nothing Then
         m_LfdNr = UtilInt.NZ(grdStunden.Rows(0).Cells("Lfdnr").Value, 0)
      End If
   End Sub

   ''' <summary>
   ''' Writes a placeholder entry with Von and Bis set to now, zero duration and type 0, then
   ''' reloads the grid with the new LfdNr selected.
   ''' </summary>
   Private Sub grdStundenAnlegen()
      ' Neuen Satz anlegen und Termin speichern
      Dim objStunden As New RegieDaten.Stunden
      ' Commits the cell being edited before the grid is reloaded.
      grdStunden.EndEdit()  ' Geänderte Werte, die noch nicht ins Grid zurückgegeben wurden
      grdStunden.Refresh()
      objStunden.VorgangNummer = VorgangNummer
      objStunden.LfdNr_Termin = LfdNr_Termin_Auftrag
      objStunden.Von = Now
      objStunden.Bis = Now
      objStunden.Dauer = 0.0
      objStunden.Typ = 0
      objStunden.DatenSchreiben(RegieDaten.Stunden.Schreibart.Anlegen)
      grdStundenSetzen(objStunden.LfdNr)
   End Sub

   Private Sub grdStundenLöschen()
      ' Alle selektierten Zeilen löschen
      If grdStunden IsNot Nothing Then
         grdStunden.Refresh()
         grdStunden.EndEdit()
         ' Deletes each selected row by its ID only after the user confirms; the grid is reloaded
         ' whichever answer is given.
         If EvrovanMsgBox.Show("Möchten Sie alle markierten Stunden löschen", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Stunden löschen", "nicht löschen", "Stunden löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            For Each Zeile As DataGridViewRow In grdStunden.SelectedRows
               Quatero.RegieDaten.RegieAuftrag.SqlConnector.RunSql("DELETE FROM KT_ABA_Online_Stunden WHERE ID=" & UtilInt.NZ(Zeile.Cells("ID").Value, 0))
            Next
         End If
         grdStundenSetzen()
      End If
   End Sub

   ''' <summary>
   ''' Writes Von, Bis, Monteur and Dauer of each row back by ID; rows without an ID are skipped. An
   ''' error is shown for its row and the loop goes on with the next one.
   ''' </summary>
   Private Sub grdStundenSpeichern()
      ' Neue Stunden speichern
      If grdStunden IsNot Nothing Then
         grdStunden.Refresh()
         grdStunden.EndEdit()
         For Each Zeile As DataGridViewRow In grdStunden.Rows
            'Benötigte Felder sollten gefüllt sein
            Try
               If UtilInt.NumLeer(Zeile.Cells("ID").Value) = False AndAlso IsStringLeer(VorgangNummer) = False Then
                  Dim objStundenupdate As New SqlShortUpdate("KT_ABA_Online_Stunden", "ID=" & UtilInt.NZ(Zeile.Cells("ID").Value, 0))
                  objStundenupdate.AddFeldWithValue("Von", Zeile.Cells("Von").Value)
                  objStundenupdate.AddFeldWithValue("Bis", Zeile.Cells("Bis").Value)
                  objStundenupdate.AddFeldWithValue("Monteur", Zeile.Cells("Monteur").Value)
                  objStundenupdate.AddFeldWithValue("Dauer", Zeile.Cells("Dauer").Value)
                  objStundenupdate.Execute()
               End If
            Catch ex As Exception
               MsgBox(ex.ToString)
            End Try
         Next
      End If
   End Sub

   ' Die Stunden eines Auftrages setzen
   ' wird auch von der freigabeForm aus aufgerufen !
   Public Sub grdStundenSetzen(Optional ByVal aktLfdNr As Integer = 0)
      ' Needs both the order number and the appointment number; if either is empty the grid is
      ' cleared. The ZeitTyp combo column and the other grid combos are filled before the rows are
      ' loaded, and aktLfdNr selects the row to mark.
      If IsStringLeer(VorgangNummer) = False AndAlso IsStringLeer(LfdNr_Termin_Auftrag) = False Then

         Dim ControlsBesetzen As New ControlsBesetzen
         ControlsBesetzen.grdCmbxZeitTypBesetzen(CType(grdStunden.Columns("ZeitTyp"), DataGridViewComboBoxColumn), grdStunden)
         ControlsBesetzen.GrdStundenCombosSetzen(grdStunden)
         ControlsBesetzen.grdStundenSetzen(VorgangNummer, LfdNr_Termin_Auftrag, grdStunden, bNavStunden, aktLfdNr)

         If grdStunden.RowCount > 0 Then
            'meistens nach dem ersten Setzen
            ControlsBesetzen.ZeileInGridMarkieren(grdStunden, "LfdNr", aktLfdNr)
            grdStunden_MemVarSetzen()
         End If
      Else
         'es ist kein VorgangNummer übergeben worden, Grid löschen
         grdStunden.DataSource = Nothing
      End If
   End Sub
#End Region

#Region "Form"

   ''' <summary>
   ''' Stores the keys before Load runs, because Load reads them to fill the grid and the fitter
   ''' combo.
   ''' </summary>
   Public Sub New(ByVal Vorgang As String, ByVal LfdNr_Termin As String, ByVal Monteur As Integer, ByVal Standort As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp)
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
     m_StandOrt = Standort
      ' Add any initialization after the InitializeComponent() call.
      LfdNr_Termin_Auftrag = LfdNr_Termin
   VorgangNummer = Vorgang
   MonteurNummer = Monteur
   End Sub

   Private Sub frmStunden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
   ' The combos must have their data sources before the Text and SelectedValue assignments below
   ' can select entries.
   cbxAnfangEndeSetzen()
   grdStundenSetzen()
   cbxMonteurSetzen()
   datTermin.Text = FormatDateTime(Now(), DateFormat.ShortDate)
      ' ComboBoxen mit Werten belegen
   cbxAnfang.Text = ZeitFormatieren()
   cbxEnde.Text = ZeitFormatieren(1)
   cbxMonteurZeit.SelectedValue = UtilInt.NZ(MonteurNummer)
  End Sub

   Private Sub StundenDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      'Hinzu klick. Neues Datum in die Datagrid einfügen
      grdStundenAnlegen()
   End Sub

   Private Sub grdStunden_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStunden.Leave
      grdStundenSpeichern()
   End Sub

   Private Sub frmStunden_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
Handles MyBase.FormClosing
      grdStundenSpeichern()
   End Sub

   Private Sub StundenWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StundenWeg.Click
      'Die Zeile Löschen aus Grid und Tab
      grdStundenLöschen()
   End Sub

   ''' <summary>
   ''' Relies on m_Typ having been set by the button handler. The entry date is built from the date
   ''' field plus the chosen time strings and converted to Date, so 08:00 to 09:15 gives a duration
   ''' of 75 minutes.
   ''' </summary>
   Private Sub StundenAnlegen()
      If IsStringLeer(VorgangNummer) = True OrElse IsStringLeer(LfdNr_Termin_Auftrag) = True Then
         EvrovanMsgBox.Show("Es wurde keine Vorgangs- / LfdNr-Nummer übergeben", EvrovanMsgBoxStyle.PictureInformation)
      Else
         If UtilInt.NumLeer(cbxMonteurZeit.SelectedValue) = True Then
            EvrovanMsgBox.Show("Es wurde keine Monteur ausgewählt", EvrovanMsgBoxStyle.PictureInformation)
            cbxMonteurZeit.Focus()
         Else
            'Bisherige Eingaben speichern
            grdStundenSpeichern()
            Dim objStunden As New RegieDaten.Stunden
            objStunden.VorgangNummer = VorgangNummer
            objStunden.LfdNr_Termin = LfdNr_Termin_Auftrag
            objStunden.Typ = m_Typ
      ' Neuen Eintrag in der Grid anlegen
      Dim DatumWert As Date = UtilDate.NZ(datTermin.Text, Now)
      Dim Datum As String = DatumWert.Day & "." & DatumWert.Month & "." & DatumWert.Year
      Datum = Datum & " " & cbxAnfang.SelectedValue
      Dim DatumAkt As Date = Datum
               objStunden.Von = DatumAkt
      Datum = DatumWert.Day & "." & DatumWert.Month & "." & DatumWert.Year
      Datum = Datum & " " & cbxEnde.SelectedValue
      DatumAkt = Datum
               objStunden.Bis = DatumAkt
               objStunden.Monteur = CType(cbxMonteurZeit.SelectedValue, Integer)
               objStunden.Kostenstelle = ""
               objStunden.Pause = 0
               'Anfangs- und Endezeit in Minuten umrechnen
               objStunden.Dauer = DateDiff(DateInterval.Minute, objStunden.Von, objStunden.Bis)
               objStunden.DatenSchreiben(RegieDaten.Stunden.Schreibart.Anlegen)
               grdStundenSetzen()

         End If
      End If
   End Sub

   ''' <summary>
   ''' Shared handler for three buttons; it maps the sender's name to the entry type (Arbeit 0,
   ''' Pause 1, Anfahrt 2) before creating the entry.
   ''' </summary>
   Private Sub btnArbeit_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnArbeit.Click, btnPause.Click, btnAnfahrt.Click
      'Unabdingbar VorgangNummer und Monteur
      If sender.name = "btnPause" Then
         m_Typ = 1
      ElseIf sender.name = "btnArbeit" Then
         m_Typ = 0
      ElseIf sender.name = "btnAnfahrt" Then
         m_Typ = 2
      Else
         m_Typ = 0
      End If
      StundenAnlegen()
   End Sub
#End Region

   Private Sub frmStunden_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
      ' The flag passed for "btnZeit;" is True for every location type except Montage.
      FelderEnabledSetzen("btnZeit;", m_StandOrt <> WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Montage)
   End Sub


    ''' <summary>
    ''' Copies the start time to the end so the user only has to move the end forward.
    ''' SelectionChangeCommitted fires only on user selection, so the assignments in Load do not
    ''' trigger it.
    ''' </summary>
    Private Sub cbxAnfang_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnfang.SelectionChangeCommitted
        cbxEnde.SelectedValue = cbxAnfang.SelectedValue
    End Sub

    Private Sub cbxEnde_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEnde.SelectionChangeCommitted
        ' Only warns and moves focus back; the chosen end time stays selected.
        If UtilDate.NZ(cbxEnde.SelectedValue) < UtilDate.NZ(cbxAnfang.SelectedValue) Then
            EvrovanMsgBox.Show("Anfangszeit muss größer sein als Endezeit", EvrovanMsgBoxStyle.ButtonOKOnly)
            cbxEnde.Focus()
        End If
    End Sub
End Class
