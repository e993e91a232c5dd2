''' <summary>
''' Form for editing short-letter signatures. A grid lists rows from KurzBriefSignaturen, and the
''' BindingSource BS_Signatur feeds the name, RTF text and user ID controls from the chosen or newly
''' added row.
''' </summary>
Public Class frmKurzBriefSignatur
    ''' <summary>
    ''' Result of the latest GetDataEdit call. Grid, DatenInSignaturFelder and DatenIn all overwrite
    ''' it. Before SaveChanges, speichern puts the BindingSource's table into it, so the save goes
    ''' through whichever call set it last.
    ''' </summary>
    Private SqlRe2 As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Becomes True the first time DatenIn rebinds BS_Signatur, and then stays True.
    ''' </summary>
    Private Gebunden As Boolean = False
    Private StrSql2 As String
    ''' <summary>
    ''' ID of the row to reselect after the grid reloads. It is set when a row is loaded, or after a
    ''' first save through IDENT_CURRENT, and stays Nothing until then.
    ''' </summary>
    Private SuchWertGridNeu As String
    Private RTFEditor As frmEditor
    ''' <summary>
    ''' Row under the last mouse click, or -1 when the click missed all rows. Löschen deletes the
    ''' row at this index.
    ''' </summary>
    Private rowIndex As Integer
    ''' <summary>
    ''' Set to False after each AddNew and to True after speichern. cmdNeu_Click and AddSignatur
    ''' read it to decide whether to offer saving first.
    ''' </summary>
    Private gespeichert As Boolean = False
    Private UserID As String

    Sub New(ByVal _UserID As String)
        InitializeComponent()
        UserID = _UserID
    End Sub
    ''' <summary>
    ''' The order matters. The editor must exist before VorlageFelderBinden binds its RTBEditor. The
    ''' bindings come before AddNew so the new row belongs to the bound table. txtUserID is set last
    ''' so the new row's bound UserID field takes the passed value.
    ''' </summary>
    Private Sub frmKurzBriefSignatur_Load(sender As Object, e As EventArgs) Handles Me.Load


        RTFEditor = New frmEditor(Me)
        Me.SFH_Signatur.SubForm = RTFEditor

        VorlageFelderBinden()

        BS_Signatur.AddNew()

        Me.Grid()

        Me.txtUserID.Text = UserID

    End Sub
    ''' <summary>
    ''' Reloads the grid with rows whose UserID equals the current login ID, or 0 if there is none.
    ''' It then reselects the row held in SuchWertGridNeu.
    ''' </summary>
    Private Sub Grid()
        StrSql2 = ""
        strsql2 = "SELECT * FROM KurzBriefSignaturen " & _
            "WHERE UserID = " & Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.ZugriffRecht.GetCurrentUserID, 0)
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(strsql2)
        Me.BelletraDGVSignatur.DataSource = SqlRe2.DataTable

        ZeileSuchenMakieren(SuchWertGridNeu)
    End Sub
    ''' <summary>
    ''' Compares the text of each row's ID cell to SuchWert, then selects each matching row and
    ''' scrolls it to the top of the grid. Any exception is only shown in a message box.
    ''' </summary>
    Private Sub ZeileSuchenMakieren(ByRef SuchWert As String)
        Try
            Dim i As Integer

            For i = 0 To Me.BelletraDGVSignatur.Rows.Count - 1

                If Me.BelletraDGVSignatur.Rows(i).Cells("ID").Value.ToString = SuchWert Then
                    Me.BelletraDGVSignatur.Rows(i).Selected = True
                    Me.BelletraDGVSignatur.FirstDisplayedScrollingRowIndex = i
                End If
            Next i


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' The ID = -1 query gives a table with the columns of KurzBriefSignaturen to bind against.
    ''' These bindings are added only here. Later changes of BS_Signatur.DataSource keep them, so
    ''' the controls follow the new table.
    ''' </summary>
    Private Sub VorlageFelderBinden()
        StrSql2 = "SELECT * FROM KurzBriefSignaturen WHERE ID = -1"
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)
        BS_Signatur.DataSource = SqlRe2.DataTable

        Me.SignaturBezeichnung.DataBindings.Add("Text", BS_Signatur, "Bezeichnung")
        Me.RTFEditor.RTBEditor.DataBindings.Add("RTF", BS_Signatur, "Signaturtext")
        Me.txtUserID.DataBindings.Add("Text", BS_Signatur, "UserID")

    End Sub

    ''' <summary>
    ''' Loads the selected grid row into the edit fields. It stops when nothing is selected or when
    ''' the ID is DBNull or empty. It also stores the ID so the row can be reselected after a
    ''' reload.
    ''' </summary>
    Private Sub DatenInSignaturFelder()
        StrSql2 = ""
        If Me.BelletraDGVSignatur.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        If IsDBNull(Me.BelletraDGVSignatur.SelectedRows(0).Cells("ID").Value) Then

            Exit Sub
        Else
            If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Me.BelletraDGVSignatur.SelectedRows(0).Cells("ID").Value) = False Then

                strsql2 = "SELECT * FROM KurzBriefSignaturen " & _
                          "WHERE ID = '" & Me.BelletraDGVSignatur.SelectedRows(0).Cells("ID").Value & "'"

                SuchWertGridNeu = Me.BelletraDGVSignatur.SelectedRows(0).Cells("ID").Value
            Else
                Exit Sub
            End If
        End If

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(strsql2)

        DatenIn(strsql2)
    End Sub
    ''' <summary>
    ''' Rebinds BS_Signatur to a fresh table from the given SQL, so the bound controls show that
    ''' table's current row.
    ''' </summary>
    Public Sub DatenIn(strsql2 As String)
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(strsql2)
        BS_Signatur.DataSource = SqlRe2.DataTable
        If Gebunden = False Then Gebunden = True
    End Sub
    ''' <summary>
    ''' A left click loads the clicked row. Any other button selects the row under the cursor and
    ''' opens the context menu, but only when the click hit a row.
    ''' </summary>
    Private Sub BelletraDGVSignatur_MouseClick(sender As Object, e As MouseEventArgs) Handles BelletraDGVSignatur.MouseClick
        rowIndex = Me.BelletraDGVSignatur.HitTest(e.X, e.Y).RowIndex
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                DatenInSignaturFelder()
            Else
                If rowIndex >= 0 Then
                    Me.BelletraDGVSignatur.Rows(rowIndex).Selected = True

                    Call CreatePopUpMenue()

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub CreatePopUpMenue()
        Dim PopUp As New Quatero.Basis.Forms.PopUp(Me)
        PopUp.AddItem("Anlegen", "neu", AddressOf cmdNeu_Click)
        PopUp.AddItem("Speichern", "speichern", AddressOf cmdSpeichern_Click)
        PopUp.AddItem("Löschen", "loeschen", AddressOf Löschen)
        PopUp.Show()
    End Sub


    ''' <summary>
    ''' When the current row is unsaved, a Yes answer saves it and a No answer discards it. In both
    ''' cases a fresh empty row is then added.
    ''' </summary>
    Private Sub cmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        If Not gespeichert Then

            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?",
                Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo) = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                BS_Signatur.RemoveCurrent()
            End If
        End If
        BS_Signatur.AddNew()
        gespeichert = False
    End Sub
    Private Sub AddSignatur()
        If Not gespeichert Then

            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?",
                Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo) = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                BS_Signatur.RemoveCurrent()
            End If
        End If
        BS_Signatur.AddNew()
        gespeichert = False
    End Sub

    Private Sub cmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click

        speichern()
    End Sub
    ''' <summary>
    ''' An empty name stops the method before anything is written. UserID is overwritten with the
    ''' current login before EndEdit, so the committed row carries it.
    ''' </summary>
    Private Sub speichern()
        If Me.SignaturBezeichnung.Text = "" Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Bitte eine Bezeichnung eingeben!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        Me.txtUserID.Text = Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.ZugriffRecht.GetCurrentUserID, 0)

        Me.BS_Signatur.EndEdit()
        SqlRe2.DataTable = CType(Me.BS_Signatur.DataSource, DataTable)

        SqlRe2.SaveChanges()
        gespeichert = True

        Dim SQL_comm3 As New SqlClient.SqlCommand
        ' With no ID known yet, IDENT_CURRENT returns the table's last identity value so Grid can
        ' reselect the row just inserted.
        If SuchWertGridNeu Is Nothing Then
            SQL_comm3.Connection = BriefConnect.SqlConnector.GetSqlCon
            SQL_comm3.CommandText = "SELECT IDENT_CURRENT('KurzBriefSignaturen') as ID"
            SuchWertGridNeu = SQL_comm3.ExecuteScalar
        End If
        Me.Grid()
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the database row whose ID is in the grid row at rowIndex, then
    ''' reloads the grid. An ID that NumLeer treats as empty aborts the delete.
    ''' </summary>
    Private Sub Löschen()
        Try
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Aktuelle Signatur löschen",
                                              CType(21114, Quatero.Basis.Forms.EvrovanMsgBoxStyle),
                                              "Löschen",
                                              "Nicht löschen",
                                              "KurzBriefSignatur",
                                              "Signatur löschen") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

                Dim id As Long = Me.BelletraDGVSignatur.Rows(rowIndex).Cells("ID").Value

                If Quatero.Basis.Datentypen.UtilInt.NumLeer(id) Then Exit Sub

                Dim SQL_comm3 As New SqlClient.SqlCommand
                SQL_comm3.Connection = BriefConnect.SqlConnector.GetSqlCon
                SQL_comm3.CommandText = "DELETE FROM KurzBriefSignaturen WHERE ID = " & id
                SQL_comm3.ExecuteNonQuery()

                Me.Grid()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAddSignatur_Click(sender As Object, e As EventArgs) Handles cmdAddSignatur.Click
        Me.AddSignatur()
    End Sub
End Class
