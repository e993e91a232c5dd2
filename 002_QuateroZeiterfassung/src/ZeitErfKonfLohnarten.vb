' Provides a grid for editing the wage types in ZF_Lohnarten, where a combo column links each row
' to an entry in Kostenstellen. On load, a setting decides which fields are shown. Cost-center
' references with no matching Kostenstellen row are then cleared before the grid is filled through
' SqlRe, whose DataTable is bound via BSLohnartNr. Grid edits reach the database only through
' SqlRe.SaveChanges, which runs when the form closes or before defaults are copied. The default
' and reset buttons change ZF_Lohnarten directly and then reload the grid.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore
Imports System.Windows.Forms
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form

Public Class ZeitErfKonfLohnarten
    Inherits VorgabeForm
    ''' <summary>
    ''' Stays Nothing until LoadLohnartNr gets past GetDataEdit, so the save steps skip it when
    ''' loading failed before that point.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    Private LohnartNrDT As DataTable
    Private dsOptions As DataSet
    Private daAdapter As SqlDataAdapter
    Private bsKostenstelle As BindingSource
    ''' <summary>
    ''' Taken when the form is constructed and used only by the adapter that fills the cost-center
    ''' list.
    ''' </summary>
    Dim sqlcon As SqlConnection = ZeitErfConnect.SqlConnector.GetSqlCon()

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ZeitErfKonfLohnarten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Alles auf den Bildschirm bringen bei der Kostenstelle
        Dim nKostenstellenModul As Integer = UtilInt.NZ(Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        ' A missing setting falls back to "10", so the False branch is the default.
        If nKostenstellenModul = 10 Then
            FelderEinAusBlenden("ZeitErfKonfLohnarten", False)
        Else
            FelderEinAusBlenden("ZeitErfKonfLohnarten", True)
        End If

        ' Runs before loading, so the combo column meets only cost centers that exist in its list.
        CheckFIDKostenstellen()
        LoadLohnartNr()
    End Sub

    Private Sub CheckFIDKostenstellen()
        Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT FID_Kostenstelle, Lohnartnummer FROM ZF_Lohnarten")

        For Each dr As DataRow In dt.Rows
            Dim FIDKostenstelle As String = UtilString.NZ(dr("FID_Kostenstelle"))
            Dim Lohnartnummer As String = CStr(dr("Lohnartnummer"))
            If Not FIDKostenstelle.Equals("") Then
                ' Single quotes are doubled so the cost-center text stays inside the SQL literal.
                Dim BezKostenstelle As Integer = ZeitErfConnect.SqlConnector.DCount("KostenStelle", "Kostenstellen", "KostenStelle = '" & FIDKostenstelle.Replace("'", "''") & "'")
                If BezKostenstelle <= 0 Then
                    ' A count of 0, for example for a stored value 'K99' that has no Kostenstellen
                    ' row, sets that wage type's cost center to NULL.
                    ZeitErfConnect.SqlConnector.GetData("UPDATE ZF_Lohnarten SET FID_Kostenstelle = NULL WHERE Lohnartnummer = " & Lohnartnummer)
                End If
            End If
        Next
    End Sub

    Private Sub LoadLohnartNr()
        Try
            Dim sql As String = "SELECT Lohnartnummer As LohnartNr, Bezeichnung, Zuschlag, FID_Kostenstelle FROM ZF_Lohnarten Order By Lohnartnummer"
            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(sql)
            ' New grid rows get numbers after the current maximum: with a highest Lohnartnummer of
            ' 120, added rows get 121, 122 and so on.
            SqlRe.DataTable.Columns("LohnartNr").AutoIncrement = True
            SqlRe.DataTable.Columns("LohnartNr").AutoIncrementSeed = GetMaxLohnartNummer() + 1
            SqlRe.DataTable.Columns("LohnartNr").AutoIncrementStep = 1

            BSLohnartNr.DataSource = SqlRe.DataTable
            grdvLohnartNr.DataSource = BSLohnartNr

            dsOptions = New DataSet
            sql = "SELECT KostenStelle As KST, (KostenStelle + ' - ' + Bezeichnung) as KostenstBez FROM Kostenstellen"

            daAdapter = New SqlDataAdapter(sql, sqlcon)
            daAdapter.Fill(dsOptions, "FID_Kostenstelle")

            bsKostenstelle = New BindingSource(dsOptions, "FID_Kostenstelle")

            ' LoadLohnartNr runs again after each button click, so the combo column is created
            ' only on the first call.
            If grdvLohnartNr.Columns("KostenStelle") Is Nothing Then
                Dim KostenStCol As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
                KostenStCol.DataPropertyName = "FID_Kostenstelle"
                KostenStCol.HeaderText = "KostenStelle"
                KostenStCol.Name = "KostenStelle"
                KostenStCol.DataSource = bsKostenstelle
                KostenStCol.DisplayMember = "KostenstBez"
                KostenStCol.ValueMember = "KST"
                grdvLohnartNr.Columns.Add(KostenStCol)
                ' The combo column now edits FID_Kostenstelle by storing KST while showing "KST -
                ' Bezeichnung", so the raw bound column is hidden.
                grdvLohnartNr.Columns("FID_Kostenstelle").Visible = False
                grdvLohnartNr.Columns("KostenStelle").Width = 200
            End If
        Catch ex As Exception
            MsgBox("Message:" & ex.Message)
        End Try
    End Sub

    'Gibt die aktuell höchste Lohnartnummer zurück
    Private Function GetMaxLohnartNummer() As Integer
        Return UtilInt.NZ(ZeitErfConnect.SqlConnector.DMax("Lohnartnummer", "ZF_Lohnarten", ""))
    End Function

    Private Sub ZeitErfKonfLohnarten_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If SqlRe IsNot Nothing Then
            ' Commits the cell being edited before the table is saved.
            grdvLohnartNr.EndEdit()
            SqlRe.DataTable = CType(BSLohnartNr.DataSource, DataTable)
            SqlRe.SaveChanges()
        End If
    End Sub

    Private Sub grdvLohnartNr_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdvLohnartNr.CellValidating
        ' Negative indices belong to header cells, which are not validated.
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso grdvLohnartNr.Columns.Count > 0 Then
            'Validierung Zeile
            If e.ColumnIndex = grdvLohnartNr.Columns("LohnartNr").Index Then
                ' Cancelling keeps the user in the cell until the number is non-empty, unique
                ' among the other rows and not negative.
                If UtilString.IsStringLeer(e.FormattedValue) Then e.Cancel = True
                If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) Then e.Cancel = True
                If UtilInt.NZ(e.FormattedValue) < 0 Then e.Cancel = True
            End If
        End If
    End Sub

    Private Function CheckZeilenNummerExists(ByVal nZeilenNummer As Integer,
                                             ByVal RowIndex As Integer) As Boolean
        For Each row As DataGridViewRow In grdvLohnartNr.Rows
            If Not row Is Nothing Then
                ' The edited row itself is skipped. With numbers 5 and 7 in other rows, typing 5
                ' returns True.
                If (Not row.Index = RowIndex) AndAlso (UtilInt.NZ(row.Cells("LohnartNr").Value) = nZeilenNummer) Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Private Sub cmdStandardSetzen_Click(sender As Object, e As EventArgs) Handles cmdStandardSetzen.Click
        'Speichern der Aktuellen Lohnarten
        If SqlRe IsNot Nothing Then
            grdvLohnartNr.EndEdit()
            SqlRe.DataTable = CType(BSLohnartNr.DataSource, DataTable)
            SqlRe.SaveChanges()
        End If

        ' For grid numbers 1 and 2 the clause becomes " WHERE ...Lohnartnummer <> 1 AND
        ' ...Lohnartnummer <> 2". If the grid has no rows, the clause is empty and every
        ' zf_lohnarten_lexware row is copied.
        Dim StrGrid As String = ""
        For Each row As DataGridViewRow In grdvLohnartNr.Rows
            If Not StrGrid = "" Then
                StrGrid = StrGrid & " AND zf_lohnarten_lexware.Lohnartnummer <> " & row.Cells("LohnartNr").Value
            Else
                StrGrid = StrGrid & " WHERE zf_lohnarten_lexware.Lohnartnummer <> " & row.Cells("LohnartNr").Value
            End If
        Next
        ' FID_Kostenstelle is not copied, so the inserted wage types start without a cost center.
        ZeitErfConnect.SqlConnector.RunSql("INSERT INTO zf_lohnarten (Lohnartnummer, Bezeichnung, Zuschlag)" &
             " select Lohnartnummer, Bezeichnung, Zuschlag FROM zf_lohnarten_lexware" & StrGrid)

        LoadLohnartNr()
    End Sub

    Private Sub cmdZurücksetzen_Click(sender As Object, e As EventArgs) Handles cmdZurücksetzen.Click
        ' Deletes all wage types directly, without saving the grid's pending changes first.
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Lohnarten")

        ' After the reload the grid is empty, and the seed comes from the new maximum read by
        ' GetMaxLohnartNummer.
        LoadLohnartNr()
    End Sub
End Class
