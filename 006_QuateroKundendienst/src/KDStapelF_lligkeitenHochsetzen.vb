' Loads a container of service-job due dates for a stack option, shows them in a grid and lets the
' user set a new due date per row or one date for all rows. ShowData fills the shared SqlRe result
' and binds it through bs to grid and navigator. Row edits, calendar picks and the set-all button
' all change that same DataTable. Only btnHochsetzen saves it, through AuswahlSpeichern, before
' closing with Result set to FälligkeitHochsetzen. btnNichtHochsetzen closes without saving.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein.KDStapelProvider

''' <summary>
''' FamilienLib:FK_1116: Fälligkeiten hochsetzen beim Kundendienst – Überarbeitung Stapelcontainer
''' </summary>
Public Class KDStapelFälligkeitenHochsetzen
    Public Enum ResultOption
        FälligkeitNichtHochsetzen = 0
        FälligkeitHochsetzen = 1
    End Enum

    ''' <summary>
    ''' Query result shared by ShowData, AuswahlSpeichern and btnFälligkeitAlleSetzen; its DataTable
    ''' is the binding source for the grid.
    ''' </summary>
    Dim SqlRe As SqlConnectResult
    ''' <summary>
    ''' Used by the parameterless constructor; the other constructor overrides it before Load runs
    ''' ShowData.
    ''' </summary>
    Private _KDStapelErstellOption As KDStapelErstellenOption = KDStapelErstellenOption.TabelleStapel
    Private _KalenderImage As Image

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        ' >>Änderungsdokumentation 
        '16.02.2010 Mit Kalender-Icon
        _KalenderImage = Quatero.Basis.App.Bilder.GetMenueImage("Kalender")
        ' <<Änderungsdokumentation 

    End Sub

    Public Sub New(KDStapelErstellOption As KDStapelErstellenOption)
        Me.New()
        Me._KDStapelErstellOption = KDStapelErstellOption

    End Sub

    Private Sub KDStapelFälligkeitenHochsetzen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowData()
        ' Focus starts on the button that closes without saving.
        btnNichtHochsetzen.Focus()
    End Sub

    Private Sub ShowData()
        Me.Cursor = Cursors.WaitCursor

        SqlRe = KDConnect.KD_GetArbeitsaufträgeStapelFälligkeitenContainer(_KDStapelErstellOption)
        bs.DataSource = SqlRe.DataTable

        bNavAuswahl.BindingSource = bs

        grdAuswahl.AutoGenerateColumns = False
        ' Clearing the source before reassigning makes the grid rebind even when bs is already its
        ' source.
        grdAuswahl.DataSource = Nothing
        grdAuswahl.DataSource = bs
        grdAuswahl.Columns("ID").Visible = False
        grdAuswahl.Columns("MaxNeueFälligkeit").Visible = False

        grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ID", "MaxNeueFälligkeit"}


        grdAuswahl.SetColumnFormat("Fälligkeit", EvrovanDataGridViewColumnFormat.Datum)
        grdAuswahl.SetColumnFormat("Neue_Fälligkeit", EvrovanDataGridViewColumnFormat.Datum)

        grdAuswahl.SetColumnsReadOnly()

        ' The calendar button column must stay writable after SetColumnsReadOnly, or its clicks
        ' would not be handled.
        grdAuswahl.Columns("FälligkeitAuswahl").ReadOnly = False 'Button für Datumauswahl sind nicht ReadOnly(sondern enabled)
        grdAuswahl.EvrovanDGVEditColumns = New String() {"Neue_Fälligkeit"} 'Neue_Fälligkeit editierbar machen

        If SqlRe.DataTable.Rows.Count > 0 Then
            ' The textbox is prefilled from the first row's MaxNeueFälligkeit, with today as the
            ' fallback argument; with no rows it keeps its designer value.
            Dim dtNeuFälligDatum As Date = UtilDate.NZ(SqlRe.DataTable.Rows(0)("MaxNeueFälligkeit"), Today)
            txtFälligNeuDatum.Text = dtNeuFälligDatum.ToShortDateString()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub grdAuswahl_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdAuswahl.CellPainting
        ' Header cells have index -1 and get default painting.
        If e.RowIndex < 0 Then Exit Sub
        ' >>ÄndDoku 
        '23.05.2012 MA als Tooltip
        If grdAuswahl.Rows(e.RowIndex).IsNewRow Then Exit Sub

        ' Paints the cell normally first so the icon is drawn on top. Setting Handled stops the
        ' default painting from covering it.
        e.Paint(e.CellBounds, DataGridViewPaintParts.All)

        If e.ColumnIndex = grdAuswahl.Columns("FälligkeitAuswahl").Index Then
            grdAuswahl.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Datum auswählen"

            Dim ix As Integer
            ' Centres the icon horizontally: with Left 100, Width 40 and a 16-pixel icon, ix = 100
            ' + (20 - 8) = 112.
            ix = e.CellBounds.Left + (e.CellBounds.Width / 2 - _KalenderImage.Width / 2)
            e.Graphics.DrawImage(_KalenderImage, ix, e.CellBounds.Top + 3)

            e.Handled = True
        End If
    End Sub

    Private Sub grdAuswahl_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick

        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = grdAuswahl.Columns("FälligkeitAuswahl").Index Then
            ' The dialog starts at the row's current new date, or today as the fallback argument.
            Dim dt As Date = UtilDate.NZ(grdAuswahl.Item("Neue_Fälligkeit", e.RowIndex).Value, Today)
            Dim frmKalender As New FormDatumAuswahl(dt)

            frmKalender.StartPosition = FormStartPosition.Manual
            ' Places the dialog just left of and below the mouse pointer.
            frmKalender.Location = New Point(MousePosition.X - 30, MousePosition.Y + 20)

            If frmKalender.ShowDialog() = DialogResult.OK Then
                ' Writes to the grid cell, so the bound DataTable row is changed but not saved.
                grdAuswahl.Item("Neue_Fälligkeit", e.RowIndex).Value = frmKalender.EvrovanAuswahlDatum
            End If
        End If
        ' <<ÄndDoku 

    End Sub

    Private Sub grdAuswahl_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdAuswahl.DataError
        MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
        ' Cancel keeps the cell in edit mode instead of accepting the invalid value.
        e.Cancel = True
    End Sub

    Public Sub AuswahlSpeichern()
        ' Ends the grid edit and then the binding edit so pending cell input reaches the DataTable
        ' before saving.
        grdAuswahl.EndEdit()
        bs.EndEdit()
        ' wird benötigt, wenn innerhalt einer Eingabespalte die Tabulatortaste gedrückt wird 
        ' und IsCurrentCellDirty is not True befindet
        SqlRe.DataTable = CType(bs.DataSource, DataTable)
        SqlRe.SaveChanges()
    End Sub

    Private Sub btnHochsetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHochsetzen.Click
        AuswahlSpeichern()
        ' Callers can read Result after the form closes.
        Me.Result = ResultOption.FälligkeitHochsetzen
        Me.Close()
    End Sub

    Private Sub btnNichtHochsetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNichtHochsetzen.Click
        Me.Result = ResultOption.FälligkeitNichtHochsetzen
        Me.Close()

    End Sub

    ''' <summary>
    ''' Defaults to not raising, so closing the window without a button counts as not raising.
    ''' </summary>
    Public Property Result() As ResultOption = ResultOption.FälligkeitNichtHochsetzen

    Private Sub btnFälligNeuDatumAuswählen_Click(sender As System.Object, e As System.EventArgs) Handles btnFälligNeuDatumAuswählen.Click
        Dim dt As Date = UtilDate.NZ(txtFälligNeuDatum.Text, Today)
        Dim frmKalender As New FormDatumAuswahl(dt)

        frmKalender.StartPosition = FormStartPosition.Manual
        frmKalender.Location = New Point(MousePosition.X - 30, MousePosition.Y + 20)

        If frmKalender.ShowDialog() = DialogResult.OK Then
            ' The date is written back to the textbox as text and parsed again when needed.
            txtFälligNeuDatum.Text = frmKalender.EvrovanAuswahlDatum

        End If
    End Sub

    Private Sub btnFälligkeitAlleSetzen_Click(sender As System.Object, e As System.EventArgs) Handles btnFälligkeitAlleSetzen.Click
        ' Unreadable text falls back to the given date literal, which the confirmation message
        ' then shows.
        Dim fälligDatum As Date = UtilDate.NZ(txtFälligNeuDatum.Text, #12/31/1899#)
        If EvrovanMsgBox.Show($"Sollen wirklich alle Fälligkeiten auf den '{fälligDatum.ToShortDateString}' gesetzt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Datum setzen", "Abbrechen", "Kundendienst - Fälligkeiten setzen") = EvrovanMsgBoxResult.EvrovanYes Then
            Me.Cursor = Cursors.WaitCursor
            ' Changes the bound table directly, so the grid shows the new dates at once. They are
            ' saved only if btnHochsetzen is clicked afterwards.
            For Each dr As DataRow In SqlRe.DataTable.Rows
                dr("Neue_Fälligkeit") = fälligDatum
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
