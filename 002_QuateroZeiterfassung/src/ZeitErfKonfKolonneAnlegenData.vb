''' <summary>
''' A WinForms editor for one Kolonne (the row selected in the parent form's grdvKolonnen). It shows
''' group-4 addresses that can be added on the left and the current members from
''' Kolonnen_Zusammenstellung on the right. Add and delete buttons write straight to the database
''' and then call loadCurrentKolonne, which re-reads name, TomTom ID and member list from the
''' parent's selected row. The Kolonne name is edited in place: a double-click popup switches the
''' text box between read-only and editable, and saving updates Kolonnen_Definition and refreshes
''' the parent.
''' </summary>
Public Class ZeitErfKonfKolonneAnlegenData

    Private popup As Basis.Forms.PopUp
    Private SqlRe As Basis.Datenbank.SqlConnectResult
    Private ParentForm As ZeitErfKonfKolonnenAnlegen

    Public Sub New(ByVal Form As ZeitErfKonfKolonnenAnlegen)

        MyBase.New()
        InitializeComponent()
        ' The parent reference must be set before anything reads ParentForm.grdvKolonnen.
        ParentForm = Form
        loadKolonnenAuswahl()

        Dim VergleichsBildschirmauflösung As Integer

        ' A missing or non-numeric setting falls back to 10. For example, an unset value gives
        ' "10", then 10, so the fields are shown with False; any other number passes True.
        VergleichsBildschirmauflösung = Basis.Datentypen.UtilInt.NZ(Basis.Vorgaben.Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)

        If VergleichsBildschirmauflösung = 10 Then

            FelderEinAusBlenden("ZeitErfKonfKolonneAnlegenData", False)

        Else

            FelderEinAusBlenden("ZeitErfKonfKolonneAnlegenData", True)

        End If

    End Sub

    ''' <summary>
    ''' Fills the left grid with every group-4 address, narrowed by the extra condition from
    ''' GetMitarbeiterWhere, which is appended directly after "Gruppe = 4".
    ''' </summary>
    Private Sub loadKolonnenAuswahl()

        Try

            Dim Sql As New SqlClient.SqlCommand

            Sql.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            Sql.CommandText = "SELECT Nummer, SuchName As Monteur From Adressen WHERE Gruppe = 4" & _
                ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)

            ' SqlRe is shared with loadKolonnenAusgewaehlt and is replaced by whichever load ran
            ' last.
            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(Sql)

            BSAuswahl.DataSource = SqlRe.DataTable

            grdvZurAuswahl.DataSource = BSAuswahl
            grdvZurAuswahl.Columns("Nummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            grdvZurAuswahl.Columns("Monteur").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        Catch ex As Exception
            MsgBox("Message:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the members of the given Kolonne; only addresses still in group 4 appear, because of
    ''' the inner join.
    ''' </summary>
    Private Sub loadKolonnenAusgewaehlt(ByVal intKolonnenID As Integer)

        Try

            Dim Sql As New SqlClient.SqlCommand

            Sql.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            Sql.CommandText = "SELECT ID, kol.FID_AdressNr As Nummer, ad.SuchName As Monteur From Kolonnen_Zusammenstellung As Kol INNER JOIN Adressen As Ad On kol.FID_AdressNr = ad.Nummer WHERE ad.Gruppe = 4 AND FID_KolonneID = " & intKolonnenID

            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(Sql)

            BSAusgewaehlt.DataSource = SqlRe.DataTable

            grdvAusgewählt.DataSource = BSAusgewaehlt
            ' The hidden ID is the Kolonnen_Zusammenstellung key that DelMonteuere deletes by.
            grdvAusgewählt.Columns("ID").Visible = False
            grdvAusgewählt.Columns("Nummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            grdvAusgewählt.Columns("Monteur").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


        Catch ex As Exception
            MsgBox("Message:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Acts as the refresh after every change. With no selected parent row nothing happens, and any
    ''' error is silently ignored.
    ''' </summary>
    Public Sub loadCurrentKolonne()

        Try

            If ParentForm.grdvKolonnen.SelectedRows.Count > 0 Then

                With ParentForm.grdvKolonnen.SelectedRows(0)
                    tbKolonnenName.Text = .Cells("Kolonne").Value
                    tbTomTomID.Text = .Cells("TomTom ID").Value
                    loadKolonnenAusgewaehlt(.Cells("KolonneID").Value)
                End With

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub KolonnenNameSpeichern()

        tbKolonnenName.ReadOnly = True

        ' Doubling apostrophes keeps a name such as O'Neil inside the SQL string literal.
        ZeitErfConnect.SqlConnector.RunSql("UPDATE Kolonnen_Definition SET KolonneName = '" & Replace(tbKolonnenName.Text, "'", "''") & "' WHERE KolonneID = " & ParentForm.grdvKolonnen.SelectedRows(0).Cells("KolonneID").Value)
        ' The parent grid is reloaded so it shows the new name.
        ParentForm.UpdateKolonnen()

    End Sub

    Private Sub KolonnenNameAbbrechen()

        tbKolonnenName.ReadOnly = True
        ' Reloading from the parent row discards whatever was typed.
        loadCurrentKolonne()

    End Sub

    Private Sub KolonnenNameBearbeiten()

        tbKolonnenName.ReadOnly = False

    End Sub

    Private Sub tbKolonnenName_MouseDoubleClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbKolonnenName.MouseDoubleClick

        ' The popup offers Speichern/Abbrechen while editing and Bearbeiten otherwise, so a
        ' double-click toggles edit mode.
        If tbKolonnenName.ReadOnly = False Then

            popup = New Basis.Forms.PopUp(Me)
            popup.AddItem("Speichern", "Speichern", AddressOf KolonnenNameSpeichern)
            popup.AddItem("Abbrechen", "Leer", AddressOf KolonnenNameAbbrechen)
            popup.Show()

        Else

            popup = New Basis.Forms.PopUp(Me)
            popup.AddItem("Bearbeiten", "Bearbeiten", AddressOf KolonnenNameBearbeiten)
            popup.Show()

        End If

    End Sub

    Private Sub btnAddAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAuswahl.Click

        If grdvZurAuswahl.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In grdvZurAuswahl.SelectedRows
                AddMonteure(row)
            Next
        End If

        ' Reloading rebuilds the right grid so the new members appear.
        loadCurrentKolonne()

    End Sub

    Private Sub btnAddAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAlle.Click

        ' Rows already in the Kolonne are skipped by the duplicate check in AddMonteure.
        For Each row As DataGridViewRow In grdvZurAuswahl.Rows
            AddMonteure(row)
        Next

        loadCurrentKolonne()

    End Sub

    Private Sub AddMonteure(ByVal row As DataGridViewRow)
        ' An insert happens only when this address, group 4 and the Kolonne have no row yet, so
        ' adding twice creates no duplicate. This relies on the parent having a selected row.
        If ZeitErfConnect.SqlConnector.DCount("FID_AdressNr", "Kolonnen_Zusammenstellung", "FID_AdressNr = " & row.Cells("Nummer").Value & " AND FID_AdressGrp = 4 AND FID_KolonneID = " & ParentForm.grdvKolonnen.SelectedRows(0).Cells("KolonneID").Value) = 0 Then
            ZeitErfConnect.SqlConnector.RunSql("INSERT INTO Kolonnen_Zusammenstellung (FID_AdressNr, FID_AdressGrp, FID_KolonneID) VALUES (" & row.Cells("Nummer").Value & ", 4, " & ParentForm.grdvKolonnen.SelectedRows(0).Cells("KolonneID").Value & ")")
        End If

    End Sub

    Private Sub btnDelAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAuswahl.Click
        ' Each selected member row is deleted separately by its ID before the list is refreshed.
        If grdvAusgewählt.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In grdvAusgewählt.SelectedRows
                DelMonteuere(row)
            Next
        End If

        loadCurrentKolonne()
    End Sub

    Private Sub btnDelAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAlle.Click
        For Each row As DataGridViewRow In grdvAusgewählt.Rows
            DelMonteuere(row)
        Next

        loadCurrentKolonne()
    End Sub

    Private Sub DelMonteuere(ByVal row As DataGridViewRow)
        ' Only the assignment row is removed; the address stays available on the left.
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM Kolonnen_Zusammenstellung WHERE ID = " & row.Cells("ID").Value)
    End Sub
End Class
