' Fills status drop-downs: a grid combo column from a status table built for a given order type,
' and a standalone combo box from the distinct local status names.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.RegieDaten.RegieAuftrag

Public Class Form_Funktionen
    Public Shared Sub drpStatusBesetzen(ByVal grd As EvrovanDataGridView, ByVal col As String, ByVal Standort As AuftragsTyp)
        Dim cboStatusTyp As DataGridViewComboBoxColumn
        Dim clsBes As New ControlsBesetzen()
        Dim dtStatus As New DataTable()
        clsBes.Standort = Standort

        clsBes.MakeStatusDT_FürDropDown(dtStatus, 0)
        ' The named column must be a DataGridViewComboBoxColumn, otherwise CType throws.
        cboStatusTyp = CType(grd.Columns(col), DataGridViewComboBoxColumn)
        cboStatusTyp.DataSource = dtStatus
        cboStatusTyp.DisplayMember = "Bezeichnung"
        cboStatusTyp.ValueMember = "Nummer"
    End Sub

    Public Shared Sub drpLokalenStatusBesetzen(ByVal cbo As EvrovanComboBox)
        Dim dtStatus As New DataTable()
        dtStatus = SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")

        cbo.DataSource = dtStatus
        cbo.DisplayMember = "Bezeichnung"
        ' The display and the value are both the name, so the selected value is the status text
        ' itself.
        cbo.ValueMember = "Bezeichnung"

    End Sub

End Class
