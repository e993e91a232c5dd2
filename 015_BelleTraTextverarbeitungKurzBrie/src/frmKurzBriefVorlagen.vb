' Maintains short-letter templates stored in KurzBriefVorlageTexte: a grid lists every row, while
' the binding source BS_Vorlagen holds the record being edited and feeds the name, subject, sort
' and RTF editor fields. On load the fields are bound to an empty query result and a blank row is
' added before the grid is filled. A left click in the grid reloads the binding source with that
' row's record, and saving writes the bound edits back before refreshing the grid. SqlRe2 is
' reassigned by every query, so saving writes through whichever result it holds last.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Log

Public Class frmKurzBriefVorlagen

    Dim SqlRe2 As SqlConnectResult
    Dim Gebunden As Boolean = False
    Dim StrSql2 As String
    Dim rowIndex As Integer
    Private gespeichert As Boolean = False
    Private SuchWertGridNeu As String
    Dim RTFEditor As frmEditor
    Private m_MouseDown As Boolean
    Dim Schriftvorlage As String

    Private Sub frmKurzBriefVorlagen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The editor must exist before VorlageFelderBinden, because its RTF box gets bound there.
        RTFEditor = New frmEditor(Me)
        SFH_Vorlagen.SubForm = RTFEditor

        VorlageFelderBinden()
        ' Adds a blank row, so the form opens ready for a new template.
        BS_Vorlagen.AddNew()

        Grid()
    End Sub


    Private Sub Grid()
        StrSql2 = ""
        StrSql2 = "SELECT * FROM KurzBriefVorlageTexte"

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)
        BelletraDGVorlage.DataSource = SqlRe2.DataTable

        ZeileSuchenMakieren(SuchWertGridNeu)

    End Sub
    ' 1.Daten an das DatenSet binden
    Private Sub VorlageFelderBinden()
        ' The ID = -1 filter fetches the table's columns, usually with no rows, so the bindings
        ' below have a schema to attach to.
        StrSql2 = "SELECT * FROM KurzBriefVorlageTexte WHERE ID = -1"
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)

        BS_Vorlagen.DataSource = SqlRe2.DataTable

        ' Bindings are added only once here; later loads just swap the DataSource, and the
        ' controls follow it.
        VorlageBezeichnung.DataBindings.Add("Text", BS_Vorlagen, "Bezeichnung")
        RTFEditor.RTBEditor.DataBindings.Add("RTF", BS_Vorlagen, "Vorlagetexte")
        txtBetreff.DataBindings.Add("Text", BS_Vorlagen, "Betreff")
        txtSort.DataBindings.Add("Text", BS_Vorlagen, "Sort")


    End Sub

    ' 2. Bei Änderung des Grid wird das Ereignis aufgerufen und die Felder befüllt
    Private Sub DatenInVorlageFelder()
        StrSql2 = ""
        ' Leaves without loading when no row is selected or the ID is null or empty.
        If BelletraDGVorlage.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        If IsDBNull(BelletraDGVorlage.SelectedRows(0).Cells("ID").Value) Then
            Exit Sub
        End If
        If Not UtilString.IsStringLeer(BelletraDGVorlage.SelectedRows(0).Cells("ID").Value) Then
            StrSql2 = "SELECT * FROM KurzBriefVorlageTexte WHERE ID = " & CLng(BelletraDGVorlage.SelectedRows(0).Cells("ID").Value)
            ' Remembered so that Grid can reselect this row after a save.
            SuchWertGridNeu = BelletraDGVorlage.SelectedRows(0).Cells("ID").Value
        Else
            Exit Sub
        End If
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)
        DatenInVorlage(StrSql2)
    End Sub
    ' 3. Das BindingSource wird neu mit Daten gefüllt
    Public Sub DatenInVorlage(ByVal strsql2 As String)

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(strsql2)

        BS_Vorlagen.DataSource = SqlRe2.DataTable

        If Not Gebunden Then
            Gebunden = True
        End If
    End Sub

    Private Sub BelletraDGVorlage_MouseClick(sender As Object, e As MouseEventArgs) Handles BelletraDGVorlage.MouseClick
        ' HitTest yields -1 off the rows. A left click loads the selected row; any other button
        ' selects the hit row and opens the context menu.
        rowIndex = BelletraDGVorlage.HitTest(e.X, e.Y).RowIndex
        Try

            If e.Button = MouseButtons.Left Then
                DatenInVorlageFelder()

            Else
                If rowIndex >= 0 Then
                    BelletraDGVorlage.Rows(rowIndex).Selected = True
                    CreatePopUpMenue()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub CreatePopUpMenue()

        Dim p As New Quatero.Basis.Forms.PopUp(Me)
        p.AddItem("Anlegen", "neu", AddressOf cmdAnlegen_Click)
        p.AddItem("Speichern", "speichern", AddressOf cmdSpeichern_Click)
        p.AddItem("Löschen", "loeschen", Sub() Löschen())
        p.Show()

    End Sub
    Private Sub cmdAnlegen_Click(sender As Object, e As EventArgs) Handles cmdAnlegen.Click

        ' ist die aktuelle Vorlage  irgendwie verändert worden oder neu, kann es passieren das Sie nicht gespeichert wurde?
        If Not gespeichert Then
            If EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?",
                            EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                Me.BS_Vorlagen.RemoveCurrent()
            End If
        End If


        Me.BS_Vorlagen.AddNew()
        gespeichert = False

    End Sub
    Private Sub AddVorlage()

        'ist die aktuelle Vorlage  irgendwie verändert worden oder neu, kann es passieren das Sie nicht gespeichert wurde?
        If Not gespeichert Then
            If EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?",
                            EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                Me.BS_Vorlagen.RemoveCurrent()
            End If
        End If

        Me.BS_Vorlagen.AddNew()
        gespeichert = False

    End Sub
    Private Sub cmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click

        speichern()

    End Sub
    Private Sub speichern()

        ' An empty name stops the save before anything is written.
        If VorlageBezeichnung.Text = "" Then
            EvrovanMsgBox.Show("Bitte eine Bezeichnung eingeben!")
            Exit Sub
        End If
        'zuerst alles schon in den Feldern eingegebenen Eingaben in die Datenbank speichern
        Me.BS_Vorlagen.EndEdit()
        SqlRe2.DataTable = Me.BS_Vorlagen.DataSource
        SqlRe2.SaveChanges()
        ' Schriftvorlage als String zusammenstellen und übergeben
        Schriftvorlage = RTFEditor.ComboBoxFont.Text & ";" & RTFEditor.ComboBoxSize.Text & ";" & RTFEditor.ComboBoxColor.Text & ";"

        gespeichert = True


        Dim cmdIdent5 As New SqlClient.SqlCommand
        ' With no remembered ID (a new template), IDENT_CURRENT returns the table's last identity
        ' value, so Grid can highlight the newly inserted row.
        If SuchWertGridNeu Is Nothing Then
            cmdIdent5.Connection = BriefConnect.SqlConnector.GetSqlCon
            cmdIdent5.CommandText = "SELECT IDENT_CURRENT('KurzBriefVorlageTexte') as ID"
            SuchWertGridNeu = cmdIdent5.ExecuteScalar
        End If
        Grid()
    End Sub
    Private Sub Löschen()

        Try
            ' Uses rowIndex from the last mouse click in the grid, not the row shown in the
            ' fields.
            If EvrovanMsgBox.Show("Aktuellen Brief löschen",
                 CType(21114, EvrovanMsgBoxStyle),
                 "Löschen", "Nicht löschen", "KurzBrief", "KurzBrief löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                Dim x As Long = BelletraDGVorlage.Rows(rowIndex).Cells("ID").Value
                If UtilInt.NumLeer(x) Then
                    Exit Sub
                End If
                Dim cmdDelete As New SqlClient.SqlCommand
                cmdDelete.Connection = BriefConnect.SqlConnector.GetSqlCon
                ' The ID is passed as a parameter rather than joined into the SQL text.
                cmdDelete.CommandText = "DELETE FROM KurzBriefVorlageTexte WHERE ID = @ID"
                cmdDelete.Parameters.AddWithValue("@ID", x)
                cmdDelete.ExecuteNonQuery()

                Grid()

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Compares each row's ID text with SuchWert, then selects every match and scrolls it to the
    ''' top. When SuchWert is Nothing, as on first load, no row matches.
    ''' </summary>
    Private Sub ZeileSuchenMakieren(ByRef SuchWert As String)
        Dim anzahlzeilen As Integer

        Try

            anzahlzeilen = BelletraDGVorlage.Rows.Count - 1

            For y = 0 To anzahlzeilen

                If BelletraDGVorlage.Rows(y).Cells("ID").Value.ToString = SuchWert Then

                    BelletraDGVorlage.Rows(y).Selected = True
                    BelletraDGVorlage.FirstDisplayedScrollingRowIndex = y
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub cmdAddVorlage_Click(sender As Object, e As EventArgs) Handles cmdAddVorlage.Click

        ' Runs the same unsaved check as cmdAnlegen_Click, then adds a blank row.
        AddVorlage()

    End Sub

End Class
