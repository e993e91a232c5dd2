' Lets the user pick working-time models from a grid loaded from
' ZF_Modelle_SollMonatsArbeitszeiten and returns them in the public SelectedAZModelle table. The
' constructor sets up that table and loads the grid. OK, or a double-click with a selection,
' copies the selected rows into the table and closes the form; cancel closes it and leaves the
' table empty.
Imports Quatero.Basis.Datenbank

Public Class AZModellAdd
    ''' <summary>
    ''' Only Fertig adds rows here, so callers should read it after the form closes.
    ''' </summary>
    Public SelectedAZModelle As New DataTable

#Region "Konstruktor und Ladeprozedur"
    Public Sub New()

        InitializeComponent()
        SelectedAZModelle.Columns.Add("ModellID")
        SelectedAZModelle.Columns.Add("Bezeichnung")

        ' Daten laden 
        LoadZFModelle()

    End Sub

    Private Sub LoadZFModelle()
        Dim cn As New SqlConnector
        Dim dt As New DataTable

        dt.Columns.Add("ModellID")
        dt.Columns.Add("Bezeichnung")
        dt.Columns.Add("StandardWochenModellID")
        dt.Columns.Add("FlexModell", GetType(Boolean))

        dt = cn.GetData( _
"SELECT ModellID, Bezeichnung, StandardWochenModellID, FlexModell FROM ZF_Modelle_SollMonatsArbeitszeiten")

        bsAZMErgebnis.DataSource = dt
        bnAZMErgebnis.BindingSource = bsAZMErgebnis

        ' Clearing the source first makes the grid rebuild its columns from the new binding.
        GridAZModelle.DataSource = Nothing
        GridAZModelle.DataSource = bsAZMErgebnis

        ' Columns are looked up by the query's field names, so renaming a field in the SELECT
        ' breaks these lines and Fertig.
        GridAZModelle.Columns("ModellID").Visible = False
        GridAZModelle.Columns("StandardWochenModellID").Visible = False
        GridAZModelle.Columns("FlexModell").HeaderText = "Flexmodell"

    End Sub
#End Region

#Region "Events für Buttons "
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Fertig()

    End Sub

    Private Sub GridAZModelle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAZModelle.DoubleClick

        ' Alternativ-OK-Button: Doppelklick auf Ergebnistabelle
        If GridAZModelle.SelectedRows.Count > 0 Then Fertig()

    End Sub
#End Region

#Region "Sonstige Funktionen "
    Private Sub Fertig()
        ' Die ausgewählten ZFModelle in die Tabelle 
        ' SelectedAZModelle übertragen
        For Each row As DataGridViewRow In GridAZModelle.SelectedRows
            ' CInt throws if the ModellID cell holds DBNull.
            Dim ModelID As Integer = CInt(row.Cells("ModellID").Value)
            Dim Bez As String = CStr(row.Cells("Bezeichnung").Value)
            SelectedAZModelle.Rows.Add(ModelID, Bez)
        Next

        ' Fenster beenden
        Me.Close()

    End Sub
#End Region


End Class
