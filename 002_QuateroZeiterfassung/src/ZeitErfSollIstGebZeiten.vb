' Loads one employee's time bookings from ZF_Personal_Zeiten into the dgvGebZeiten grid, either
' for the whole month around a date or for one day, and then styles the grid. Both loaders bind
' the query result to BSDaten and then call FormatDGV. FormatDGV looks up columns by the aliases
' the SELECT statements produce, so the queries and the formatting must keep the same column
' names. Header painting and row tinting both handle the four flag columns ZA, bez, K and U, and
' they use the same colour for each flag.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Public Class ZeitErfSollIstGebZeiten

    ''' <summary>
    ''' Lists the column names whose header cells get custom painting; CellPainting checks a
    ''' column's name against this list and leaves all other headers to default painting.
    ''' </summary>
    Dim PaintedHeaders As New ArrayList(New String() {"ZA", "bez", "K", "U"})

    Public Sub BuchungenAnzeigenAlle(ByVal datum As Date, ByVal intMitarb As Integer)
        'zu gebuchten Zeiten hinzuladen
        Try
            ' The month containing datum is the range, and both ends are compared inclusively in
            ' the WHERE clause.
            Dim dStart As Date = EvrovanCalendar.getFirstDateOfMonthByDate(datum)
            Dim dEnde As Date = EvrovanCalendar.getLastDateOfMonthByDate(datum)
            Dim cmd As New SqlCommand
            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            ' Unlike the single-day query, this one turns Von and Bis into text with style 114 cut
            ' to 5 characters (hh:mm), and it casts Pause, Menge and Multi to decimal(5,2). So
            ' here the time columns are strings, and FormatDGV's "HH:mm" format does not change
            ' them.
            cmd.CommandText = "SELECT Art, ProjektNr, BuchungsDatum As Datum, Convert(nvarchar(5), Von,114) As 'Zeit von', Convert(nvarchar(5), Bis,114) As 'Zeit bis', Cast(Pause As decimal (5,2)) As Pause, " _
                              & "Cast(Menge As decimal (5,2)) As Stunden, Cast(Multi As decimal (5,2)) As Multi, Bemerkung, ZA, Krank As K, Urlaub As U, ÜStdBezahlt As bez " _
                              & "FROM ZF_Personal_Zeiten " _
                              & "WHERE AdrGruppe = 4 AND AdrNummer = @Mitarbeiter AND Buchungsdatum >= @DatumVon AND Buchungsdatum <= @DatumBis"
            ' AddWithValue takes the SQL parameter type from the .NET value, so the dates go in as
            ' datetime and not as text.
            cmd.Parameters.AddWithValue("@Mitarbeiter", intMitarb)
            cmd.Parameters.AddWithValue("@DatumVon", dStart)
            cmd.Parameters.AddWithValue("@DatumBis", dEnde)
            Dim dtDataTable As DataTable = ZeitErfConnect.SqlConnector.GetData(cmd)
            BSDaten.DataSource = dtDataTable
        Catch ex As Exception
        End Try
        ' This runs even when the query failed, so the grid must already have every column that
        ' FormatDGV looks up by name.
        FormatDGV()
        dgvGebZeiten.Refresh()
    End Sub
    Public Sub BuchungenAnzeigen(ByVal datum As Date, ByVal intMitarb As Integer)

        'zu gebuchten Zeiten hinzuladen
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            ' Von and Bis stay raw time values here, so FormatDGV's "HH:mm" format applies to
            ' them. Rows are matched on an exact Buchungsdatum.
            cmd.CommandText = "SELECT Art, ProjektNr, BuchungsDatum As Datum, Von As 'Zeit von', Bis As 'Zeit bis', Pause, " _
                              & "Menge As Stunden, Multi, Bemerkung, ZA, Krank As K, Urlaub As U, ÜStdBezahlt As bez " _
                              & "FROM ZF_Personal_Zeiten " _
                              & "WHERE AdrGruppe = 4 AND AdrNummer = @Mitarbeiter AND Buchungsdatum = @Datum"
            cmd.Parameters.AddWithValue("@Mitarbeiter", intMitarb)
            cmd.Parameters.AddWithValue("@Datum", datum)
            Dim dtDataTable As DataTable = ZeitErfConnect.SqlConnector.GetData(cmd)
            BSDaten.DataSource = dtDataTable
        Catch ex As Exception
        End Try
        FormatDGV()
        dgvGebZeiten.Refresh()
    End Sub

    Private Sub dgvGebZeiten_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvGebZeiten.CellPainting
        ' Only the header row (RowIndex -1) is painted by hand; data cells keep default painting.
        If e.RowIndex >= 0 Then Exit Sub
        Dim headerText As String = dgvGebZeiten.Columns(e.ColumnIndex).Name
        If PaintedHeaders.IndexOf(headerText) = -1 Then Exit Sub
        ' The rectangle is one pixel smaller because DrawRectangle draws one pixel past its width
        ' and height. A 60x22 cell gives a 59x21 rect, and its outline then fills exactly 60x22.
        Dim rect As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
        Dim brush As LinearGradientBrush
        Select Case headerText
            Case "ZA"
                ' Each gradient goes from white at the top to the colour that the RowsAdded
                ' handler uses to tint rows with that flag set.
                brush = New LinearGradientBrush(rect, Color.White, Color.LightPink, LinearGradientMode.Vertical)
            Case "bez"
                brush = New LinearGradientBrush(rect, Color.White, ColorTranslator.FromHtml("#D1D1D1"), LinearGradientMode.Vertical) 'Light Dark Gray
            Case "K"
                brush = New LinearGradientBrush(rect, Color.White, Color.LightBlue, LinearGradientMode.Vertical)
            Case "U"
                brush = New LinearGradientBrush(rect, Color.White, ColorTranslator.FromHtml("#B2FEDB"), LinearGradientMode.Vertical) 'Light Pastel Green
            Case Else
                brush = New LinearGradientBrush(rect, Color.White, dgvGebZeiten.ColumnHeadersDefaultCellStyle.BackColor, LinearGradientMode.Vertical)
        End Select

        Dim format As New StringFormat
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center
        'gewünschte Spalten bearbeiten
        If headerText = "ZA" Or headerText = "bez" Or headerText = "K" Or headerText = "U" Then
            e.Graphics.FillRectangle(brush, rect)
            e.Graphics.DrawRectangle(Pens.Gray, rect)
            e.Graphics.DrawString(CStr(dgvGebZeiten.Columns(e.ColumnIndex).HeaderCell.Value), _
                                  Me.Font, Brushes.Black, e.CellBounds, format)
        End If
        ' Marking the event handled stops the grid from painting its default header over the
        ' custom drawing.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Attached to RowsAdded, so every time rows are added it scans all rows again. A row takes the
    ''' colour of the first flag set, in the order ZA, bez, K, U. A row with both K and U set
    ''' becomes light blue.
    ''' </summary>
    Private Sub dgvGebZeiten_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvGebZeiten.RowsAdded
        'Färbung der Zeilen 
        For Each row As DataGridViewRow In dgvGebZeiten.Rows
            If row.Cells("ZA").Value Then
                row.DefaultCellStyle.BackColor = Color.LightPink
            ElseIf row.Cells("bez").Value Then
                row.DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#D1D1D1")
            ElseIf row.Cells("K").Value Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            ElseIf row.Cells("U").Value Then
                row.DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#B2FEDB")
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Text columns align left, numeric ones right, and the flag columns are centred. "N2" shows
    ''' two decimals, so 7.5 hours displays as 7.50 with the current culture's separator.
    ''' </summary>
    Private Sub FormatDGV()
        dgvGebZeiten.Columns("Art").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("ProjektNr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("Datum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("Zeit von").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("Zeit bis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("Pause").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvGebZeiten.Columns("Stunden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvGebZeiten.Columns("Multi").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvGebZeiten.Columns("Bemerkung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGebZeiten.Columns("ZA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvGebZeiten.Columns("K").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvGebZeiten.Columns("U").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvGebZeiten.Columns("bez").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        dgvGebZeiten.Columns("Stunden").DefaultCellStyle.Format = "N2"
        dgvGebZeiten.Columns("Pause").DefaultCellStyle.Format = "N2"
        dgvGebZeiten.Columns("Multi").DefaultCellStyle.Format = "N2"
        ' "ddd" adds the abbreviated weekday name before the date.
        dgvGebZeiten.Columns("Datum").DefaultCellStyle.Format = "ddd dd.MM.yyyy"
        dgvGebZeiten.Columns("Zeit von").DefaultCellStyle.Format = "HH:mm"
        dgvGebZeiten.Columns("Zeit bis").DefaultCellStyle.Format = "HH:mm"

        ' A DBNull time or text cell shows a blank instead of the grid's default null text.
        dgvGebZeiten.Columns("Zeit bis").DefaultCellStyle.NullValue = " "
        dgvGebZeiten.Columns("Zeit von").DefaultCellStyle.NullValue = " "
        dgvGebZeiten.Columns("Art").DefaultCellStyle.NullValue = " "
        dgvGebZeiten.Columns("ProjektNr").DefaultCellStyle.NullValue = " "
        ' AllCells makes each narrow flag column as wide as its widest cell, header included.
        dgvGebZeiten.Columns("ZA").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgvGebZeiten.Columns("K").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgvGebZeiten.Columns("U").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgvGebZeiten.Columns("bez").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    End Sub

End Class
