' A dialog that deletes, copies or creates sets of standard texts keyed by a short code, each
' through a stored procedure. One of the three Set methods must be called before the form is
' shown. It wires the OK button's click to Löschen or AnlegenKopieren, builds the matching command
' in objCmd and fills the code lists from Auftrag_StandardTexte. The click handler fills the
' parameters, runs the command and closes the form, and FormClosing unhooks the handler. Text
' comparison is case-insensitive, so the SDE checks also match lower case.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class frmEingabeDruckStandardTextBez

    ''' <summary>
    ''' Command prepared by the active mode. Each handler looks up parameters by name, so it only
    ''' works with the command its own mode built.
    ''' </summary>
    Private objCmd As SqlCommand

    Public Sub SetLöschmodus()
        AddHandler cmdOK.Click, AddressOf Löschen
        cmdOK.EvrovanImageKey = "Minus"
        ' FormClosing reads this caption to decide which handler to remove, so it must stay in
        ' step with the handler added above.
        cmdOK.Text = "Löschen"
        Me.SplitContainer1.Panel1Collapsed = True
        strLöschLKZ.Visible = True
        strZielLKZ.Visible = False
        Me.Label1.Text = "Löschen"
        objCmd = New SqlClient.SqlCommand
        objCmd.CommandType = CommandType.StoredProcedure
        objCmd.CommandText = "NETAuftragDrucken_DeleteVorgabeStrings"
        objCmd.Parameters.Add("@LKZ", SqlDbType.NVarChar, 5)
        BestehendeTexteLaden()
    End Sub

    Public Sub SetKopierenModus()
        AddHandler cmdOK.Click, AddressOf AnlegenKopieren
        cmdOK.EvrovanImageKey = "OK"
        Me.SplitContainer1.Panel1Collapsed = False
        strZielLKZ.Visible = True
        strLöschLKZ.Visible = False
        CopyCommandAnlegen()
        BestehendeTexteLaden()
    End Sub

    Public Sub SetAnlegenModus()
        AddHandler cmdOK.Click, AddressOf AnlegenKopieren
        cmdOK.EvrovanImageKey = "OK"
        ' Create mode always copies from SDE, and the source panel is collapsed, so the user
        ' cannot change it.
        strQuellLKZ.Text = "SDE"
        Me.SplitContainer1.Panel1Collapsed = True
        CopyCommandAnlegen()
        BestehendeTexteLaden()
    End Sub

    Private Sub CopyCommandAnlegen()
        objCmd = New SqlClient.SqlCommand
        objCmd.CommandText = "NETAuftragDrucken_CopyVorgabeStrings"
        objCmd.CommandType = CommandType.StoredProcedure
        objCmd.Parameters.Add("@QuellLKZ", SqlDbType.NVarChar, 5)
        objCmd.Parameters.Add("@ZielLKZ", SqlDbType.NVarChar, 5)
        objCmd.Parameters.Add("@ZielBez", SqlDbType.NVarChar, 50)
    End Sub

    Private Sub BestehendeTexteLaden()
        Dim oDs As DataSet = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu(), "SELECT * FROM Auftrag_StandardTexte WHERE ID<>'SDE'")
        strQuellLKZ.Items.Clear()
        strLöschLKZ.Items.Clear()
        ' SDE is excluded from the query and added only to the source list, so it can be copied
        ' but is never offered for deletion.
        strQuellLKZ.Items.Add("SDE")

        Dim Row As DataRow
        For Each Row In oDs.Tables(0).Rows
            strLöschLKZ.Items.Add(Row.Item("ID"))
            strQuellLKZ.Items.Add(Row.Item("ID"))
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub Löschen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strLöschLKZ.Text <> "SDE" Then
            ' An empty selection does nothing and leaves the form open.
            If strLöschLKZ.Text <> "" Then
                objCmd.Connection = SqlConnect.GetSqlConNeu()
                objCmd.Parameters("@LKZ").Value = strLöschLKZ.Text
                objCmd.ExecuteNonQuery()
                Me.Close()
            End If
        Else
            MsgBox("Die quatero Standardtexte können nicht gelöscht werden!")
        End If
    End Sub

    Private Sub AnlegenKopieren(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strQuellLKZ.Text = "" Then
            MsgBox("Bitte wählen Sie Standardtexte die kopiert werden sollen!")
            Exit Sub
        End If

        If strZielLKZ.Text = "" Then
            MsgBox("Bitte geben Sie ein Zielkürzel an!")
            Exit Sub
        End If
        Try
            objCmd.Connection = SqlConnect.GetSqlConNeu()
            objCmd.Parameters("@QuellLKZ").Value = strQuellLKZ.Text
            objCmd.Parameters("@ZielLKZ").Value = strZielLKZ.Text
            objCmd.Parameters("@ZielBez").Value = strZielBez.Text
            objCmd.ExecuteNonQuery()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmEingabeDruckStandardTextBez_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If cmdOK.Text = "Löschen" Then
            RemoveHandler cmdOK.Click, AddressOf Löschen
        Else
            RemoveHandler cmdOK.Click, AddressOf AnlegenKopieren
        End If
    End Sub
End Class
