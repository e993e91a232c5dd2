' Loads a whole database table, named at runtime, into an editable grid with a navigator and
' writes the edits back. Callers set TabellenName, and optionally Sortierung, before calling
' DatenAnzeigen. The result kept in SqlRe is reused when saving, so saving relies on an earlier
' successful load.
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class TabellenBearbeitenAllgemein
    Inherits EvrovanForm


    Public Property TabellenName As String
    Public Property Sortierung As String

    Private SqlRe As SqlConnectResult

    Public Sub DatenAnzeigen()
        Try
            Dim strSql As String = "SELECT * FROM " & TabellenName & ""
            ' The ORDER BY clause is added only when Sortierung is not empty.
            If Not (UtilString.IsStringLeer(Sortierung)) Then strSql &= " ORDER BY " & Sortierung
            SqlRe = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit(strSql)

            BSTabelle.DataSource = SqlRe.DataTable
            grdTabelle.DataSource = BSTabelle.DataSource
            bNav.BindingSource = BSTabelle
            grdTabelle.Refresh()
        Catch ae As Exception
            ' On failure the full exception text is shown and the grid keeps its previous binding.
            MsgBox(ae.ToString)
        End Try
    End Sub



    Private Sub Datenspeichern()

        ' Commits the pending grid edit into the table before the changes are written.
        BSTabelle.EndEdit()
        If BSTabelle.DataSource IsNot Nothing Then
            SqlRe.DataTable = BSTabelle.DataSource
            SqlRe.SaveChanges()
        End If
        Me.Close()
    End Sub

    Private Sub Init()
        ' The grid stays unbound until DatenAnzeigen runs.
        grdTabelle.DataSource = Nothing
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        BSTabelle.CancelEdit()
        Me.Close()

    End Sub

    Private Sub btnSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles btnSpeichern.Click
        Datenspeichern()
    End Sub


End Class
