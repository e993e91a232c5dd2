Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' The days of one week working-time model (ZeitErf_WochenModell rows of WochenID = ModellID): per
''' weekday and category begin, end and break. Shown inside ZeitErfArbeitszeiten, which locks and
''' unlocks the fields and saves, or on its own to look at a model.
''' </summary>
Public Class ZeitErfWochenModellForm
    Inherits EvrovanForm

    Private ReadOnly frmArbeitszeiten As ZeitErfArbeitszeiten
    Private WithEvents GridTage As New DataGridView
    Private SqlReTage As SqlConnectResult

    Public Property ModellID As Integer = -1
    Public Property FlexModell As Boolean

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal _frmArbeitszeiten As ZeitErfArbeitszeiten)
        frmArbeitszeiten = _frmArbeitszeiten
        GridTage.Dock = DockStyle.Fill
        GridTage.AllowUserToAddRows = False
        GridTage.AllowUserToDeleteRows = False
        Controls.Add(GridTage)
        Text = "Wochenmodell"
    End Sub

    ''' <summary>
    ''' Loads the days of the model; a model without days gets one row a weekday (category 1, off).
    ''' </summary>
    Public Sub LoadModellInFelder(ByVal _ModellID As Integer, ByVal Bezeichnung As String)
        ModellID = _ModellID
        Text = Bezeichnung
        Dim cmd As SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT WochenModellID, WochenID, Wochentag, KategorieID, Beginn, Ende, Pause, Aktiviert, ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = @WochenID ORDER BY KategorieID, Wochentag"
        cmd.Parameters.AddWithValue("@WochenID", ModellID)
        SqlReTage = ZeitErfConnect.SqlConnector.GetDataEdit(cmd)
        If SqlReTage.DataTable.Rows.Count = 0 Then
            For wochentag = 1 To 7
                SqlReTage.DataTable.Rows.Add(DBNull.Value, ModellID, wochentag, 1, DBNull.Value, DBNull.Value, 0, False, DBNull.Value)
            Next
        End If
        GridTage.DataSource = SqlReTage.DataTable
        For Each col As String In {"WochenModellID", "WochenID", "ZeitenWerteID"}
            If GridTage.Columns.Contains(col) Then GridTage.Columns(col).Visible = False
        Next
        For Each col As DataGridViewColumn In GridTage.Columns
            If col.Name = "Beginn" OrElse col.Name = "Ende" Then col.DefaultCellStyle.Format = "HH:mm"
        Next
    End Sub

    Public Sub FelderSperren()
        GridTage.ReadOnly = True
    End Sub

    Public Sub FelderEntsperren()
        GridTage.ReadOnly = False
        If GridTage.Columns.Contains("Wochentag") Then GridTage.Columns("Wochentag").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Saves the days after the consistency check and hands the editing buttons back.
    ''' </summary>
    Public Sub Speichern()
        If SqlReTage Is Nothing Then Return
        GridTage.EndEdit()
        If Not KonsistenzFehler().Equals("") Then
            Exec_KonsistenzPrüfen()
            Return
        End If
        SqlReTage.SaveChanges()
        If frmArbeitszeiten IsNot Nothing Then frmArbeitszeiten.SetcmbBearbenTxtToBearb()
        LoadModellInFelder(ModellID, Text)
    End Sub

    ''' <summary>
    ''' Lists the active days whose end is not after their begin or whose break is not shorter
    ''' than the time between them.
    ''' </summary>
    Public Sub Exec_KonsistenzPrüfen()
        Dim fehler As String = KonsistenzFehler()
        EvrovanMsgBox.Show(If(fehler.Equals(""), "Das Arbeitszeitmodell ist konsistent.", "Das Arbeitszeitmodell ist nicht konsistent:" & fehler),
                           EvrovanMsgBoxStyle.ButtonOKOnly, "Arbeitszeitmodell")
    End Sub

    ''' <summary>
    ''' Shows the hours a week the model gives, per category.
    ''' </summary>
    Public Sub CheckAZModellPopup()
        If SqlReTage Is Nothing Then Return
        Dim stunden As New SortedDictionary(Of Integer, Double)
        For Each row As DataRow In SqlReTage.DataTable.Rows
            If row.RowState = DataRowState.Deleted OrElse Not UtilBool.NZ(row("Aktiviert")) Then Continue For
            Dim kat As Integer = UtilInt.NZ(row("KategorieID"))
            If Not stunden.ContainsKey(kat) Then stunden(kat) = 0
            stunden(kat) += TagesStunden(row)
        Next
        Dim text As String = "Wochenstunden" & If(FlexModell, " (Flexmodell)", "") & ":"
        For Each kat In stunden
            text &= vbCrLf & "Kategorie " & kat.Key & ": " & kat.Value.ToString("0.00")
        Next
        EvrovanMsgBox.Show(text, EvrovanMsgBoxStyle.ButtonOKOnly, "Arbeitszeitmodell")
    End Sub

    Private Function KonsistenzFehler() As String
        Dim fehler As String = ""
        If SqlReTage Is Nothing Then Return fehler
        For Each row As DataRow In SqlReTage.DataTable.Rows
            If row.RowState = DataRowState.Deleted OrElse Not UtilBool.NZ(row("Aktiviert")) Then Continue For
            If IsDBNull(row("Beginn")) OrElse IsDBNull(row("Ende")) OrElse TagesStunden(row) <= 0 Then
                fehler &= vbCrLf & "Wochentag " & UtilInt.NZ(row("Wochentag")) & ", Kategorie " & UtilInt.NZ(row("KategorieID"))
            End If
        Next
        Return fehler
    End Function

    ''' <summary>Hours between begin and end, less the break (in hours).</summary>
    Private Shared Function TagesStunden(ByVal row As DataRow) As Double
        If IsDBNull(row("Beginn")) OrElse IsDBNull(row("Ende")) Then Return 0
        Return (CDate(row("Ende")).TimeOfDay - CDate(row("Beginn")).TimeOfDay).TotalHours - UtilDouble.NZ(row("Pause"))
    End Function

End Class
