' Maintains the measured-value columns: one shared list of column headers and, for the macro
' chosen in cmbAnlage, which of those columns are visible. On load the combo is filled from
' KD_MakrosKopf, then the editable column list is loaded, then the visibility rows of the selected
' macro. The two SqlConnectResult fields keep the editable tables that SaveChanges later writes
' back. Changing the macro saves the pending visibility rows before reloading, and closing the
' form saves both tables when VorgabeFormSaveValues is set.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kundendienst.Allgemein

Public Class KDVorgabeMesswerte : Inherits VorgabeForm
    ''' <summary>
    ''' Editable result for grdSpalten; stays Nothing until ShowSpalten runs, which Speichern
    ''' checks.
    ''' </summary>
    Private SqlReMesswerteSpalten As SqlConnectResult
    ''' <summary>
    ''' Editable visibility rows of the current macro; replaced on each macro change, so it must be
    ''' saved before being reloaded.
    ''' </summary>
    Private SqlReMesswerteSpaltenMakros As SqlConnectResult
#Region "Konstruktor, Loading"
    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Private Sub KDVorgabeAnlagen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo must be filled first, because ShowSpaltenSichtbarkeit reads its SelectedValue.
        LoadFormular()
        ShowSpalten()
        ShowSpaltenSichtbarkeit()
        cmbAnlage.Focus()
    End Sub
    Private Sub KDVorgabeMesswerte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Changes are written back only when the base form's save flag is set.
        If (Me.VorgabeFormSaveValues) Then
            Speichern()
        End If
    End Sub
    Private Sub LoadFormular()
        cmbAnlage.DataSource = KDConnect.SqlConnector.GetData("SELECT [MakroID], [Bezeichnung] FROM [KD_MakrosKopf] ORDER BY [MakroID]")
        cmbAnlage.DisplayMember = "Bezeichnung"
        cmbAnlage.ValueMember = "MakroID"
    End Sub
    Private Sub ShowSpalten()
        ' Bezeichnung is aliased to Überschrift, the name the painting handler looks up.
        SqlReMesswerteSpalten = KDConnect.SqlConnector.GetDataEdit("SELECT [ID], [SpaltenNr], [SpaltenName], [Bezeichnung] As Überschrift  FROM [KD_MeßwerteSpalten] ORDER BY [SpaltenNr]")
        bsSpalten.DataSource = SqlReMesswerteSpalten.DataTable
        grdSpalten.EvrovanDGVColsNotInvisible = {"ID"}
        ' Clearing the source first drops the old binding before the grid is bound to the new
        ' table.
        grdSpalten.DataSource = Nothing
        grdSpalten.DataSource = bsSpalten
        ' Everything starts read-only; whether a Überschrift cell can be edited is decided per row
        ' in grdSpalten_CellPainting.
        grdSpalten.SetColumnsReadOnly()
        grdSpalten.Columns("ID").Visible = False
        grdSpalten.Columns("SpaltenNr").DefaultCellStyle.BackColor = Color.LightGray
        grdSpalten.Columns("SpaltenName").DefaultCellStyle.BackColor = Color.LightGray
    End Sub
    Private Sub ShowSpaltenSichtbarkeit()
        ShowSpaltenSichtbarkeit(UtilInt.NZ(cmbAnlage.SelectedValue))
    End Sub
    Private Sub ShowSpaltenSichtbarkeit(MakroID As Integer)
        ' A macro ID of 0 or less leaves the visibility grid and its field unchanged.
        If (MakroID > 0) Then
            ' Called before the query, which reads only the existing KD_MeßwerteSpaltenMakros rows
            ' of this macro.
            KDMesswerteSpaltenProviderBasis.MesswerteSpaltenTemplateAnlegen(MakroID)
            ' Name and header come from KD_MeßwerteSpalten through subqueries matched on
            ' SpaltenNr.
            SqlReMesswerteSpaltenMakros = KDConnect.SqlConnector.GetDataEdit(
            " SELECT msm.[ID], msm.[MakroID], msm.[SpaltenNr], " & _
            " (SELECT SpaltenName FROM [KD_MeßwerteSpalten] WHERE [KD_MeßwerteSpalten].SpaltenNr=msm.SpaltenNr)As SpaltenName, " & _
            "  (SELECT Bezeichnung FROM [KD_MeßwerteSpalten] WHERE [KD_MeßwerteSpalten].SpaltenNr=msm.SpaltenNr) As Überschrift, " & _
            " msm.[Visible] As Sichtbar  " & _
            " FROM [KD_MeßwerteSpaltenMakros] As msm  " & _
            " WHERE [MakroID]=" & MakroID)
            bsSpaltenSicht.DataSource = SqlReMesswerteSpaltenMakros.DataTable
            grdSpaltenSicht.EvrovanDGVColsNotInvisible = {"ID", "MakroID"}
            grdSpaltenSicht.DataSource = Nothing
            grdSpaltenSicht.DataSource = bsSpaltenSicht
            grdSpaltenSicht.SetColumnsReadOnly()
            grdSpaltenSicht.Columns("ID").Visible = False
            grdSpaltenSicht.Columns("MakroID").Visible = False
            grdSpaltenSicht.Columns("SpaltenNr").DefaultCellStyle.BackColor = Color.LightGray
            grdSpaltenSicht.Columns("SpaltenName").DefaultCellStyle.BackColor = Color.LightGray
            grdSpaltenSicht.Columns("Überschrift").DefaultCellStyle.BackColor = Color.LightGray
            ' Only the visibility checkbox is editable.
            grdSpaltenSicht.Columns("Sichtbar").ReadOnly = False
        End If
    End Sub
#End Region
#Region "EventHandler"
    Private Sub cmbAnlage_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAnlage.SelectionChangeCommitted
        ' Saving first keeps unsaved checkbox edits of the previous macro from being lost when the
        ' field is replaced.
        SpeichernSpaltenSicht()
        ShowSpaltenSichtbarkeit()
    End Sub
    Private Sub grdSpalten_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdSpalten.CellPainting
        If (e.RowIndex >= 0) Then
            If (Not grdSpalten.Rows(e.RowIndex).IsNewRow) Then
                Dim r As Rectangle = e.CellBounds
                e.Paint(r, DataGridViewPaintParts.All)
                If (e.ColumnIndex = grdSpalten.Columns("Überschrift").Index) Then
                    ' Example: SpaltenNr 13 gives a white, editable header; SpaltenNr 12 or lower
                    ' gives a gray, read-only one.
                    If (UtilInt.NZ(grdSpalten(grdSpalten.Columns("SpaltenNr").Index, e.RowIndex).Value) > 12) Then
                        e.CellStyle.BackColor = Color.White
                        grdSpalten(e.ColumnIndex, e.RowIndex).ReadOnly = False
                    Else
                        e.CellStyle.BackColor = Color.LightGray
                        grdSpalten(e.ColumnIndex, e.RowIndex).ReadOnly = True
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Speichern"
    Private Sub Speichern()
        If (Not SqlReMesswerteSpalten Is Nothing) Then
            ' Ending the edit on the grid and then on the binding source commits a pending cell
            ' edit to the DataTable before SaveChanges.
            grdSpalten.EndEdit()
            bsSpalten.EndEdit()
            SqlReMesswerteSpalten.SaveChanges()
        End If
        ' The visibility rows are saved even when the column list was never loaded.
        SpeichernSpaltenSicht()
    End Sub
    Private Sub SpeichernSpaltenSicht()
        ' Stays Nothing until a macro ID above 0 has been loaded.
        If (Not SqlReMesswerteSpaltenMakros Is Nothing) Then
            grdSpaltenSicht.EndEdit()
            bsSpaltenSicht.EndEdit()
            SqlReMesswerteSpaltenMakros.SaveChanges()
        End If
    End Sub
#End Region
End Class
