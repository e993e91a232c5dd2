' Lists the rows of Kolonnen_Definition with KolonneArt = 1 in a grid. It lets the user add or
' delete these rows and shows the clicked row in a subform. Load and every add or delete go
' through loadKolonnen, which binds a fresh editable result (kept in SqlRe) to BSKolonne and the
' grid. Adding and deleting run SQL directly, then AddDelKolonne drops the subform and reloads. A
' grid click builds a new ZeitErfKonfKolonneAnlegenData owned by this form.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports System.Data.SqlClient
Imports Quatero.Adressen

Public Class ZeitErfKonfKolonnenAnlegen
    Inherits VorgabeForm

    Dim SqlRe As SqlConnectResult
    Private DatenForm As ZeitErfKonfKolonneAnlegenData

    Private Sub ZeitErfKonfKolonnenAnlegen_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadKolonnen()
        Dim VersionsID As Integer
        ' Uses 10 as the default when the preset is not numeric. The value 10 passes False to
        ' FelderEinAusBlenden, and any other value passes True.
        VersionsID = UtilInt.NZ(Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        If VersionsID = 10 Then
            MyBase.FelderEinAusBlenden("ZeitErfKonfKolonnenAnlegen", False)
        Else
            MyBase.FelderEinAusBlenden("ZeitErfKonfKolonnenAnlegen", True)
        End If

    End Sub

    Private Sub loadKolonnen()
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandText = "SELECT  KolonneID, KolonneName As Kolonne, TomTomID As 'TomTom ID' From Kolonnen_Definition WHERE KolonneArt = 1"
            SqlRe = SqlConnector.GetDataEdit(cmd)
            BSKolonne.DataSource = SqlRe.DataTable
            grdvKolonnen.DataSource = BSKolonne
            ' The ID stays in the bound data because the delete handler reads
            ' row.Cells("KolonneID").
            grdvKolonnen.Columns("KolonneID").Visible = False
        Catch ex As Exception
            MsgBox("Message:" & ex.Message)
        End Try
    End Sub

    Private Sub cmdAddKolonne_Click(sender As Object, e As EventArgs) Handles cmdAddKolonne.Click
        Dim EingabeBoxEingabetext As String
        Dim EingabeResult As IEvrovanEingabeBoxResult
        EingabeBoxEingabetext = "KolonnenName"
        EingabeResult = EvrovanEingabeBox.Show_ResultDetailed("Geben Sie einen Namen für die neue Kolonne ein.", "Neue Kolonne anlegen", "KolonnenName")
        ' Any result other than OK keeps the default name, so only an OK with empty text skips the
        ' insert below.
        If EingabeResult.DialogResult = Windows.Forms.DialogResult.Abort Or EingabeResult.DialogResult = Windows.Forms.DialogResult.Cancel Then
            EingabeBoxEingabetext = "KolonnenName"
        ElseIf EingabeResult.DialogResult = Windows.Forms.DialogResult.OK Then
            EingabeBoxEingabetext = EingabeResult.ResultText
        End If
        If EingabeBoxEingabetext.Length > 0 Then
            ' Single quotes are doubled so the name stays inside the SQL string literal.
            SqlConnector.RunSql("INSERT INTO Kolonnen_Definition (KolonneName, KolonneArt) VALUES ('" & Replace(EingabeBoxEingabetext, "'", "''") & "', 1)")
            ' Updates every row, not only the new one, so that each TomTomID is the negated
            ' KolonneID. For example, ID 7 gets -7.
            SqlConnector.RunSql("UPDATE Kolonnen_Definition SET TomTomID = (KolonneID * -1)") 'TomTomID erstellen
            AddDelKolonne()
        End If
    End Sub

    Private Sub grdvKolonnen_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdvKolonnen.CellMouseClick
        'Neues Kolonnen-Setup-Formular laden
        loadKolonnenDaten()
    End Sub

    Private Sub loadKolonnenDaten()
        ' Each click creates a fresh subform. It is attached to SFHKolonne before
        ' loadCurrentKolonne runs.
        DatenForm = New ZeitErfKonfKolonneAnlegenData(Me)
        Me.SFHKolonne.SubForm = DatenForm
        DatenForm.loadCurrentKolonne()

    End Sub

    ''' <summary>
    ''' Reloads the grid first, so that the rebuilt subform sees the refreshed data.
    ''' </summary>
    Public Sub UpdateKolonnen()
        loadKolonnen()
        loadKolonnenDaten()
    End Sub

    Private Sub AddDelKolonne()
        ' The subform is dropped because the row it showed may no longer exist after the insert or
        ' delete.
        DatenForm = Nothing
        Me.SFHKolonne.SubForm = Nothing
        loadKolonnen()
    End Sub

    Private Sub cmdDelKolonne_Click(sender As Object, e As EventArgs) Handles cmdDelKolonne.Click
        If grdvKolonnen.SelectedRows.Count > 0 Then
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Wollen Sie wirklich alle ausgewählten Kolonnen löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Ausgewählte Kolonnen löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                Dim liste As String = ""
                Dim liste2 As String = ""
                ' For IDs 3 and 5 this builds "KolonneID = 3 OR KolonneID = 5" and " FID_KolonneID
                ' = 3 OR FID_KolonneID = 5".
                For Each row As DataGridViewRow In grdvKolonnen.SelectedRows
                    Dim wert As String = row.Cells("KolonneID").Value
                    If liste <> "" Then
                        liste &= " OR KolonneID = " & wert
                    Else
                        liste &= "KolonneID = " & wert
                    End If
                    If liste2 <> "" Then
                        liste2 &= " OR FID_KolonneID = " & wert
                    Else
                        liste2 &= " FID_KolonneID = " & wert
                    End If

                Next

                SqlConnector.RunSql("DELETE FROM Kolonnen_Definition WHERE " & liste)
                ' Removes the Kolonnen_Zusammenstellung rows that point to the deleted definitions
                ' through FID_KolonneID.
                SqlConnector.RunSql("DELETE FROM Kolonnen_Zusammenstellung WHERE " & liste2)
                AddDelKolonne()
            End If
        End If
    End Sub
End Class
