' Edits the rows of table AdrKalkulationsGruppenDefinition in a grid. On load, the Art combo
' column first gets its fixed list of types. The table is then fetched for editing and bound
' through bsGruppen to the grid and the navigator. Edits stay in the shared result object until
' the form closes. They are written back only if VorgabeFormSaveValues is set.
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein.KDConnect
Imports Quatero.Basis

Public Class AdrVorgabeKalkulationGruppen

    Public Const AdrKalkulationsTyp_FaktorAufEK_Text As String = "Faktor auf EK"
    Public Const AdrKalkulationsTyp_FaktorAufVK_Text As String = "Faktor auf VK"

    Private _SqlReKalkGruppen As SqlConnectResult

    Private Sub AdrVorgabeKalkulationGruppen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormular()
        ShowData()
    End Sub

    Private Sub AdrVorgabeKalkulationGruppen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then Speichern()
    End Sub

    Private Sub LoadFormular()
        Dim cbo As DataGridViewComboBoxColumn
        cbo = Me.grdGruppen.Columns("Art")
        cbo.DataSource = GetTypenDataTable()
        cbo.ValueMember = "Art"
        cbo.DisplayMember = "Beschreibung"
    End Sub

    ''' <summary>
    ''' Code 0 has an empty description, so a row set to 0 shows a blank cell. Codes 1 and 2 map to
    ''' the two factor texts.
    ''' </summary>
    Public Shared Function GetTypenDataTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Art", GetType(Byte))
        dt.Columns.Add("Beschreibung", GetType(String))
        dt.Rows.Add(CByte(0), "")
        dt.Rows.Add(CByte(1), AdrKalkulationsTyp_FaktorAufEK_Text)
        dt.Rows.Add(CByte(2), AdrKalkulationsTyp_FaktorAufVK_Text)
        Return dt
    End Function

    Private Sub ShowData()
        _SqlReKalkGruppen = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM AdrKalkulationsGruppenDefinition ORDER BY ID")
        bsGruppen.DataSource = _SqlReKalkGruppen.DataTable
        bNavGruppen.BindingSource = bsGruppen
        grdGruppen.AutoGenerateColumns = False
        grdGruppen.EvrovanDGVColsNotInvisible = New String() {"ID"}
        ' Clearing the data source first forces the grid to rebind even if it was already bound.
        grdGruppen.DataSource = Nothing
        grdGruppen.DataSource = bsGruppen
        grdGruppen.Columns("ID").Visible = False
    End Sub

    Private Sub grdGruppen_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdGruppen.DataError
        MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
        e.Cancel = True
    End Sub

    Private Sub Speichern()
        If _SqlReKalkGruppen IsNot Nothing Then
            ' Commits the row still being edited into the DataTable, so SaveChanges does not miss
            ' it.
            bsGruppen.EndEdit()
            _SqlReKalkGruppen.SaveChanges()
        End If
    End Sub
End Class
