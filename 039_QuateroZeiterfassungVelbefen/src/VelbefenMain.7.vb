' Handles grid painting, button clicks and a context menu on the main form. Address, cost-centre
' and personnel data are copied from a table or grid rows into collection objects and passed to
' their export methods. Site records are marked deleted in the remote table. Rows whose
' "Übertragen" value is set count as already transferred: export handlers skip them, and delete
' handlers treat them differently from new rows. After exporting or deleting, each handler reloads
' its grid through GetKST, GetPersonal or GetBaustellendaten, so the flags reflect the new state.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Partial Public Class VelbefenMain
  Inherits Quatero.Basis.Forms.EvrovanForm

  ''' <summary>
  ''' Tints a cost-centre row when its "Übertragen" value equals 1. The header row (RowIndex -1) and
  ''' DBNull values are skipped, and any exception is shown in a message box instead of being
  ''' rethrown.
  ''' </summary>
  Private Sub GridKstAuswahl_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
    Try
      If e.RowIndex >= 0 Then
        If Not IsDBNull(GridKstAuswahl.Item("Übertragen", e.RowIndex).Value) Then
          If GridKstAuswahl.Item("Übertragen", e.RowIndex).Value = 1 Then
            e.CellStyle.BackColor = Color.Cornsilk
          End If
        End If
      End If
    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try
  End Sub

  ''' <summary>
  ''' Returns the Gruppe column of the AdrGruppe row whose Nummer matches, fetched through DLookUp.
  ''' </summary>
  Private Function getGruppenName(ByVal nummer As Integer) As String

    Return ZeitErfConnect.SqlConnector.DLookUp("Gruppe", "AdrGruppe", "Nummer = " & nummer)

  End Function

  Private Sub ExportAdr_Click(sender As Object, e As EventArgs)
    Dim VelbefenAdrCollection As ZeitErfVelbefenAdrCollection
    Dim AdrAddInDaten As ZeitErfVelbefenAdrDaten
    Dim Zaehler As Integer = 0
    Dim rs As DataTable

    ' Only rows marked Auswahl = 1 for this computer's id are read, so each workstation exports
    ' its own selection.
    rs = ZeitErfConnect.SqlConnector.GetData("SELECT * FROM AdrAuswahlStapel WHERE RechnerId = '" & ZeitErfConnect.SqlConnector.GetSqlComputerId & "' AND Auswahl = 1")
    VelbefenAdrCollection = New ZeitErfVelbefenAdrCollection

    ' Each selected row becomes one address object. Its group is taken from UnterGruppeText, not
    ' looked up by number.
    For Each rw In rs.Rows
      AdrAddInDaten = New ZeitErfVelbefenAdrDaten
      With AdrAddInDaten
        .KNr = UtilString.NZ(rw.Item("Nummer"))
        .Anrede = UtilString.NZ(rw.Item("Anrede"))
        .Name1 = UtilString.NZ(rw.Item("Name1"))
        .Name2 = UtilString.NZ(rw.Item("Name2"))
        .Strasse = UtilString.NZ(rw.Item("Straße"))
        .PLZ = UtilString.NZ(rw.Item("PLZ"))
        .Ort = UtilString.NZ(rw.Item("Ort"))
        .Telefon = UtilString.NZ(rw.Item("Telefon"))
        .Fax = UtilString.NZ(rw.Item("Fax"))
        .EMail = UtilString.NZ(rw.Item("eMail"))
        .Mobil = UtilString.NZ(rw.Item("mobil"))
        .Gruppe = UtilString.NZ(rw.Item("UnterGruppeText"))
      End With

      VelbefenAdrCollection.Add(AdrAddInDaten)
    Next

    ' The export runs once, after every row is added. If no rows were selected, the collection is
    ' empty and the confirmation still appears.
    VelbefenAdrCollection.ExportAdrlDaten2()
    EvrovanMsgBox.Show("Adressen wurden exportiert", EvrovanMsgBoxStyle.ButtonOKOnly, "Adressen Export")

  End Sub

  Private Sub BaustellenDatenLoeschen_Click(sender As Object, e As EventArgs) Handles BaustellenDatenLoeschen.Click

    ' The connection is opened before the selection is checked, so the no-selection branch must
    ' close it before leaving.
    Dim conn As SqlClient.SqlConnection = VelbefenConnection.GetConnection
    conn.Open()

    Dim result As EvrovanMsgBoxResult

    ' The prompt's wording depends on whether one or several rows are selected. With no selection,
    ' the handler returns without running any query.
    If GridBaustelle.SelectedRows.Count = 1 Then
      result = EvrovanMsgBox.Show("Sie wollen einen Datensatz aus der EvrovanCloud löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen")
    ElseIf GridBaustelle.SelectedRows.Count > 1 Then
      result = EvrovanMsgBox.Show("Sie wollen mehrere Datensätze aus der EvrovanCloud löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen")
    Else
      conn.Close()
      Exit Sub
    End If

    If result = EvrovanMsgBoxResult.EvrovanYes Then

      Dim conn2 As SqlClient.SqlConnection = conn

      For Each row As DataGridViewRow In GridBaustelle.SelectedRows

        ' Only rows already transferred are changed remotely, and selected rows not yet
        ' transferred are ignored. The update keeps each record but sets Geloescht and today's
        ' date. It matches records on Art and Nummer, and each change is logged.
        If row.Cells("Übertragen").Value = True Then

          Dim upd As New SqlClient.SqlCommand
          upd.Connection = conn2
          upd.CommandText = "UPDATE Import_Baustellendaten SET Geloescht = 1, GeloeschtAm = @Datum WHERE VorgangsArt = @Art AND VorgangsNr = @Nr"

          Dim art As String = UtilString.NZ(row.Cells("Art").Value)
          Dim nr As String = UtilString.NZ(row.Cells("Nummer").Value)

          upd.Parameters.AddWithValue("@Datum", DateTime.Now.Date)
          upd.Parameters.AddWithValue("@Art", art)
          upd.Parameters.AddWithValue("@Nr", nr)

          upd.ExecuteNonQuery()
          ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "Es wurde " & art & " " & nr & " aus der Quatero Cloud gelöscht!", ProgLog.Wichtigkeit.unkritisch)

        End If

      Next

      ' The grid is reloaded once, after all updates have run.
      GetBaustellendaten()

    End If

    ' The count runs whether or not deletion was confirmed. When the table is empty, the delete
    ' button is disabled, and this handler never re-enables it.
    Dim cmdcnt As New SqlClient.SqlCommand
    cmdcnt.Connection = conn
    cmdcnt.CommandText = "SELECT COUNT(*) FROM Import_Baustellendaten"

    Dim BaustellenCount As Integer = cmdcnt.ExecuteScalar

    If BaustellenCount = 0 Then
      BaustellenDatenLoeschen.Enabled = False
    End If

    conn.Close()

  End Sub

  ''' <summary>
  ''' Removes the first table row whose KostenStelle equals the selected grid row's, but only if
  ''' that grid row is not yet transferred. Transferred rows get a message instead. With no
  ''' selection, SelectedRows(0) throws and the empty Catch swallows the error, so nothing happens.
  ''' </summary>
  Private Sub DelKST_Click(sender As Object, e As EventArgs) Handles DelKST.Click

    Try
      For idx As Integer = 0 To dt_KstAuswahl.Rows.Count - 1
        If dt_KstAuswahl.Rows(idx).Item("KostenStelle") = GridKstAuswahl.SelectedRows(0).Cells("Kostenstelle").Value Then
          If GridKstAuswahl.SelectedRows(0).Cells("Übertragen").Value = False Then
            dt_KstAuswahl.Rows(idx).Delete()
            Exit For
          End If
        End If
      Next
      If GridKstAuswahl.SelectedRows(0).Cells("Übertragen").Value = True Then
        EvrovanMsgBox.Show("Bereits übertragene Kostenstellen können nur über die EvrovanCloud gelöscht werden!")
      End If
    Catch ex As Exception

    End Try

  End Sub

  Private Sub ExpKostenstelle_Click(sender As Object, e As EventArgs) Handles ExpKostenstelle.Click

    Dim VelbefenKstCollection As ZeitErfVelbefenKstCollection = New ZeitErfVelbefenKstCollection
    Dim KstAddInDaten As ZeitErfVelbefenKstDaten

    ' Only rows not yet transferred are collected, and the grid's Kostenart is stored as LohnArt.
    For Each ro As Object In GridKstAuswahl.Rows
      If ro.Cells("Übertragen").Value = False Then
        KstAddInDaten = New ZeitErfVelbefenKstDaten
        KstAddInDaten.KostenStelle = UtilString.NZ(ro.Cells("KostenStelle").Value)
        KstAddInDaten.Bezeichnung = UtilString.NZ(ro.Cells("Bezeichnung").Value)
        KstAddInDaten.LohnArt = UtilString.NZ(ro.Cells("Kostenart").Value)
        VelbefenKstCollection.Add(KstAddInDaten)
      End If
    Next

    ' The export is skipped when there is nothing new, but GetKST reloads the grid either way.
    If VelbefenKstCollection.Count > 0 Then
      VelbefenKstCollection.ExportKstlDaten(True)
    End If

    GetKST()

  End Sub

  Private Sub ExpPersonal_Click(sender As Object, e As EventArgs) Handles ExpPersonal.Click

    Dim VelbefenPersonalCollection As ZeitErfVelbefenPersonalCollection = New ZeitErfVelbefenPersonalCollection
    Dim PersonalAddInDaten As ZeitErfVelbefenPersonalDaten

    For Each ro As Object In GridPersonal.Rows
      If ro.Cells("Übertragen").Value = False Then

        PersonalAddInDaten = New ZeitErfVelbefenPersonalDaten
        ' Nummer is converted with CInt, so a non-numeric value throws an exception here.
        PersonalAddInDaten.Nummer = CInt(UtilString.NZ(ro.Cells("Nummer").Value))
        PersonalAddInDaten.Anrede = UtilString.NZ(ro.Cells("Anrede").Value)
        PersonalAddInDaten.Name = UtilString.NZ(ro.Cells("Name1").Value)
        PersonalAddInDaten.Vorname = UtilString.NZ(ro.Cells("Name2").Value)
        PersonalAddInDaten.Straße = UtilString.NZ(ro.Cells("Straße").Value)
        PersonalAddInDaten.PLZ = UtilString.NZ(ro.Cells("PLZ").Value)
        PersonalAddInDaten.Ort = UtilString.NZ(ro.Cells("Ort").Value)
        PersonalAddInDaten.Tel = UtilString.NZ(ro.Cells("Tel").Value)
        PersonalAddInDaten.Fax = UtilString.NZ(ro.Cells("Fax").Value)
        PersonalAddInDaten.eMail = UtilString.NZ(ro.Cells("eMail").Value)
        PersonalAddInDaten.Tel = UtilString.NZ(ro.Cells("Tel").Value)
        PersonalAddInDaten.Mobil = UtilString.NZ(ro.Cells("Mobil").Value)
        ' The user is asked for a password once for each employee being exported, and the answer
        ' is stored on that employee's record.
        PersonalAddInDaten.Passwort = InputBox("Bitte geben sie ein Passwort für " & UtilString.NZ(ro.Cells("Name1").Value) & " ein:")

        VelbefenPersonalCollection.Add(PersonalAddInDaten)

      End If
    Next

    If VelbefenPersonalCollection.Count > 0 Then
      VelbefenPersonalCollection.ExportPersonalDaten(True)
    End If

    GetPersonal()

  End Sub

  Private Sub GridBaustelle_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridBaustelle.MouseClick

    ' The menu opens only on a right click with exactly one row selected.
    If e.Button = Windows.Forms.MouseButtons.Right Then

      If GridBaustelle.SelectedRows.Count = 1 Then

        GridBaustelle.SelectRow(GridBaustelle.SelectedRows(GridBaustelle.SelectedRows.Count - 1).Index)

        Dim AusgewaehlteBaustelle As DataGridViewRow = GridBaustelle.SelectedRows(0)

        Dim Art As String = CStr(AusgewaehlteBaustelle.Cells("Art").Value)

        Dim KontextMenue As PopUp = New PopUp(GridBaustelle)
        ' Art "R" adds the Regie entry and "P" adds the project entry. Any other Art shows the
        ' menu with no entries added.
        If Art = "R" Then
          KontextMenue.AddItem("in Regie öffnen", "Regie", Sub() InRegieOeffnen())
        ElseIf Art = "P" Then
          KontextMenue.AddItem("in Projekt öffnen", "Projekt", Sub() InProjektOeffnen())
        End If
        KontextMenue.Show()

      End If

    End If

  End Sub

End Class
