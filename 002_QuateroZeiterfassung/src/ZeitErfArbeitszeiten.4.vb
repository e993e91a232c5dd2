' Prompts for a name, stores a new flexible working-time model through a stored procedure, then
' reloads the model grid and loads its last row into the week-model subform with fields locked.
' The subform is created only once and reused on later clicks. PruefenObFlexModell passes the
' selected row's FlexModell flag to that subform. PruefeLoeschenKnopf sets each delete button from
' its grid's row count.
Option Explicit On
Option Infer Off
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung.ZeitErfConnect
Imports System.Data.SqlClient

Partial Public Class ZeitErfArbeitszeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Flex. AZ-Modell"
    Private Sub tsbtnFlexModell_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnFlexModell.Click
        Dim Name As String = "Flexibles AZ-Modell"
        Dim DialogResult As IEvrovanEingabeBoxResult
        DialogResult = EvrovanEingabeBox.Show_ResultDetailed("Bitte geben Sie einen Namen für das flexible Arbeitszeitmodell ein.", "Flexibles Arbeitszeitmodell", Name)
        ' Abort or Cancel ends the click with nothing saved; any result other than these and OK
        ' keeps the default name.
        If DialogResult.DialogResult = Windows.Forms.DialogResult.Abort Or DialogResult.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        ElseIf DialogResult.DialogResult = Windows.Forms.DialogResult.OK Then
            Name = DialogResult.ResultText
        End If
        ' An empty name skips the insert and every following step.
        If Name <> "" Then
            ' Sprocketcommand abfeuern
            Dim sqlcUpdateModell As New SqlCommand
            sqlcUpdateModell.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            sqlcUpdateModell.CommandType = CommandType.StoredProcedure
            sqlcUpdateModell.CommandText = "ZeitErf_FlexAZModellHinzufuegen"
            sqlcUpdateModell.Parameters.AddWithValue("@Name", Name)
            sqlcUpdateModell.ExecuteNonQuery()
            ' Selektieren des neuen Flexiblen AZ-Modells
            NachFlexModellPruefen()
            LoadModelle()
            ' The subform is created and attached once and then reused.
            If objZFWochenmodell Is Nothing Then
                objZFWochenmodell = New ZeitErfWochenModellForm(Me)
                SubFormWochenModell.SubForm = objZFWochenmodell
            End If

            ' Neu selektierten Datensatz in Felder laden
            GridArbZeitModell.SelectRow(GridArbZeitModell.RowCount - 1)

            ' Reads SelectedRows(0), so it must follow the row selection.
            PruefenObFlexModell()

            objZFWochenmodell.LoadModellInFelder(CType(GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value, Integer),
            CType(GridArbZeitModell.SelectedRows(0).Cells("Bezeichnung").Value, String))

            objZFWochenmodell.FelderSperren()
        End If
    End Sub

    'Feststellen ob die Zeiten zusammengehören(Flex Modell) Feinheitsgrad 1 Woche
    Private Sub PruefenObFlexModell()
        ' False is passed as the fallback for the FlexModell cell value.
        Dim FlexModell As Boolean = UtilBool.NZ(GridArbZeitModell.SelectedRows(0).Cells("FlexModell").Value, False)

        If objZFWochenmodell IsNot Nothing Then
            objZFWochenmodell.FlexModell = FlexModell
        End If
    End Sub
#End Region

    Private Sub PruefeLoeschenKnopf()
        ' Each delete button is enabled only while its grid has at least one row.
        cmdAZLöschen.Enabled = GridArbZeitModell.Rows.Count > 0
        cmdWochenintLoeschen.Enabled = dgvIntervall.Rows.Count > 0
        cmdTagesabwLoeschen.Enabled = dgvTagesInterv.Rows.Count > 0
    End Sub
End Class
