' A Windows Forms editor for the resource rows of pm_Objekte, excluding type 5, shown in a grid
' that is bound through a BindingSource and a navigator. The constructor loads two lookup tables
' for the type and personnel combo columns, then loads the editable table and sets auto-increment
' and default values for new rows. The grid handlers keep Bezeichnung in step with the chosen
' personnel entry, show a colour preview, and draw an arrow icon when the name and the personnel
' name differ. Deletion is refused while GetTerminCount reports appointments. Changes are written
' back only when the form closes with VorgabeFormSaveValues set.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.RegieDaten

Public Class tpVorgabeObjekte

#Region "Membervariablen"
    ''' <summary>
    ''' Editable query result created in the constructor; FormClosed writes its DataTable back to
    ''' the database.
    ''' </summary>
    Dim SqlRe As Basis.Datenbank.SqlConnectResult
#End Region

#Region "Konstanten"
    ''' <summary>
    ''' Fallback colour used when Farbe is empty, both for the preview cell and when validating a
    ''' named row.
    ''' </summary>
    Private Const DEFAULTCOLOR = 16777215 'Weiß
#End Region

#Region "Objektvariablen"
    ''' <summary>
    ''' Loaded once in the constructor and drawn in every PersonalButton cell whose name differs
    ''' from the personnel name.
    ''' </summary>
    Dim m_AbgleichImage As Image
#End Region

#Region "Objektinitialisierungen"

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_AbgleichImage = VorgabeMainForm.BaumBilder.Images.Item("PfeilRechtsNachLinksBogen")

        'Typ füllen
        Dim dtTypen As DataTable = tpConnect.SqlConnector.GetData("SELECT TypId, Bezeichnung FROM pm_Objekttypen WHERE isnull(Bezeichnung, '') <> 'Alle' AND TypId<>5")
        ' The combo column stores TypId and shows Bezeichnung; type 5 is excluded here as in the
        ' main query below.
        With CType(Me.grdObjekte.Columns.Item("TypId"), DataGridViewComboBoxColumn)
            .DataSource = dtTypen
            .ValueMember = "TypId"
            .DisplayMember = "Bezeichnung"
        End With

        'Personalliste aus Adressdaten
        Dim dtPersonal As DataTable = tpConnect.SqlConnector.GetData("SELECT Nummer, Name1 FROM Adressen WHERE Gruppe=4 UNION ALL SELECT NULL, ''")
        ' The extra row with NULL and an empty name lets a row have no personnel and still find a
        ' matching combo item.
        With CType(Me.grdObjekte.Columns.Item("PersonalNr"), DataGridViewComboBoxColumn)
            .DataSource = dtPersonal
            .ValueMember = "Nummer"
            .DisplayMember = "Name1"
            .DropDownWidth = 150
        End With

        SqlRe = tpConnect.SqlConnector.GetDataEdit("SELECT * FROM pm_Objekte WHERE TypId<>5 ORDER BY SortId")
        SqlRe.DataTable.Columns.Item("RessourceId").AutoIncrement = True
        ' New rows take consecutive ids from GetNextNummer onward; a seed of 42 gives the first
        ' two new rows 42 and 43.
        SqlRe.DataTable.Columns.Item("RessourceId").AutoIncrementSeed = tpObjekt.GetNextNummer
        SqlRe.DataTable.Columns.Item("RessourceId").AutoIncrementStep = 1
        ' New rows start as type 1, sort position 999 and activated.
        SqlRe.DataTable.Columns.Item("TypId").DefaultValue = 1
        SqlRe.DataTable.Columns.Item("SortId").DefaultValue = 999
        SqlRe.DataTable.Columns.Item("Aktiviert").DefaultValue = 1
        bs.DataSource = SqlRe.DataTable
        ' Only the designer columns are shown, so unbound helper columns such as FarbButton and
        ' FarbAnzeige stay as designed.
        grdObjekte.AutoGenerateColumns = False
        grdObjekte.DataSource = bs
        bNavObjekte.BindingSource = bs
    End Sub
#End Region

#Region "Aus Forms"

    Private Sub tpVorgabeObjekte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The rows exist only after binding, so the read-only state of Bezeichnung is applied here
        ' and not in the constructor.
        SetRowEditabibility()
    End Sub

    Private Sub tpVorgabeObjekte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If Not VorgabeFormSaveValues Then Exit Sub

        If SqlRe Is Nothing Then
            'NOP
        Else
            ' Commits a cell that is still being edited; without this its value would be missing
            ' from the save.
            Me.grdObjekte.EndEdit()
            SqlRe.DataTable = CType(Me.bs.DataSource, DataTable)
            SqlRe.SaveChanges()
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        If Me.bs.Current Is Nothing Then Exit Sub

        'Prüfen ob Objekt von Terminen verwendet wird
        Dim objObjekt As New tpObjekt
        Dim dr As DataRowView = CType(Me.bs.Current, DataRowView)
        ' A blank id, as on a new row, becomes 0 before the appointment count is taken.
        objObjekt.RessourceId = CInt(UtilString.NZ(dr.Item("RessourceId").ToString, 0))
        Dim counts As Integer = objObjekt.GetTerminCount

        If counts > 0 Then
            MsgBox("Ressource kann nicht gelöscht werden, da " & counts & " Termin(e) zu dieser Ressource existieren!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Exit Sub
        End If

        If bs.Count > 0 Then
            bs.RemoveCurrent()
        End If
    End Sub

    Private Sub grdObjekte_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellContentClick

        ' Header clicks (row -1) and the empty new row are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If grdObjekte.Rows(e.RowIndex).IsNewRow Then Exit Sub

        If e.ColumnIndex = grdObjekte.Columns("FarbButton").Index Then
            Dim Frm As New ColorDialog
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The colour is stored as a Win32 integer, which CellFormatting turns back into a
                ' Color.
                grdObjekte.Rows(e.RowIndex).Cells("Farbe").Value = ColorTranslator.ToWin32(Frm.Color)
                ' Repaints so the FarbAnzeige cell shows the new colour at once.
                grdObjekte.Refresh()
            End If
        ElseIf e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then
            'Personalname als Ressourcenname übernehmen
            If UtilInt.NZ(grdObjekte.Item("PersonalNr", e.RowIndex).Value) > 0 Then
                ' Copies the displayed personnel name, not the stored number, into Bezeichnung.
                grdObjekte.Item("Bezeichnung", e.RowIndex).Value = CType(grdObjekte.Item("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue
            End If
        End If

    End Sub

    Private Sub grdObjekte_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdObjekte.CellFormatting

        If e.ColumnIndex = grdObjekte.Columns("FarbAnzeige").Index Then
            Dim Farbe As Integer = CInt(UtilString.NZ(grdObjekte.Rows(e.RowIndex).Cells("Farbe").Value, DEFAULTCOLOR))
            e.CellStyle.BackColor = ColorTranslator.FromWin32(Farbe)
        End If

    End Sub

    Private Sub grdObjekte_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdObjekte.CellPainting

        If e.RowIndex < 0 Then Exit Sub
        If grdObjekte.Rows(e.RowIndex).IsNewRow Then Exit Sub

        If e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then
            ' The default button is painted first so the icon can be drawn over it; Handled below
            ' stops the grid from painting the cell again.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)

            If UtilInt.NZ(grdObjekte.Item("PersonalNr", e.RowIndex).Value) > 0 Then
                If grdObjekte.Item("Bezeichnung", e.RowIndex).Value <> CType(grdObjekte.Item("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue Then
                    ' Centres the icon horizontally: a cell at Left 100 with Width 40 and a
                    ' 16-pixel image gives x = 100 + (20 - 8) = 112.
                    Dim x As Integer = e.CellBounds.Left + ((e.CellBounds.Width / 2) - (m_AbgleichImage.Width / 2))
                    e.Graphics.DrawImage(m_AbgleichImage, x, e.CellBounds.Top + 3)
                End If
            End If
            e.Handled = True
        End If

    End Sub

    Private Sub grdObjekte_CellToolTipTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellToolTipTextNeededEventArgs) Handles grdObjekte.CellToolTipTextNeeded

        If e.RowIndex < 0 Then Exit Sub
        If grdObjekte.Rows(e.RowIndex).IsNewRow Then Exit Sub

        If e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then
            ' The tooltip appears only for type 1 rows with personnel, even though the icon and
            ' the click do not check the type.
            If UtilInt.NZ(grdObjekte.Item("TypId", e.RowIndex).Value) = 1 Then
                If UtilInt.NZ(grdObjekte.Item("PersonalNr", e.RowIndex).Value) > 0 Then
                    e.ToolTipText = "Personalname mit Bezeichnung abgleichen"
                End If
            End If
        End If

    End Sub

    Private Sub grdObjekte_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellValueChanged

        ' Skips value changes raised before the grid has more than three columns with a name in
        ' the fourth, as can happen while binding.
        If grdObjekte.Columns.Count > 3 AndAlso Not UtilString.IsStringLeer(grdObjekte.Columns(3).Name) Then
            If e.ColumnIndex = grdObjekte.Columns("PersonalNr").Index Then
                'Personalname als Ressourcenname übernehmen
                grdObjekte.Item("Bezeichnung", e.RowIndex).Value = CType(grdObjekte.Item("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue
                ' Re-applies the read-only state, because a personnel choice locks Bezeichnung and
                ' clearing it unlocks it.
                SetRowEditabibility()
            End If
        End If

    End Sub

    Private Sub grdObjekte_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdObjekte.DataError

        ' Data errors are only written to debug output; handling the event keeps the grid's
        ' default error dialog from showing.
        Debug.Print(e.Exception.Message)

    End Sub

    Private Sub grdObjekte_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdObjekte.RowValidating

        Dim Spalte As Integer = grdObjekte.Columns("Farbe").Index
        ' A row with a name but no colour gets white, so completely empty rows stay untouched.
        If UtilString.IsStringLeer(UtilString.NZ(grdObjekte.Item(Spalte, e.RowIndex).Value)) Then
            If Not UtilString.IsStringLeer(UtilString.NZ(grdObjekte.Item(grdObjekte.Columns("Bezeichnung").Index, e.RowIndex).Value)) Then
                grdObjekte.Item(Spalte, e.RowIndex).Value = DEFAULTCOLOR
            End If
        End If

    End Sub

#End Region

#Region "Private Methoden"

    ''' <summary>
    ''' Bezeichnung stays editable with a white background when PersonalNr is empty or numeric 0;
    ''' any other value locks it and greys it, since the name then comes from the personnel entry.
    ''' </summary>
    Private Sub SetRowEditabibility()

        Dim Row As DataGridViewRow
        For Each Row In grdObjekte.Rows
            If UtilString.IsStringLeer(grdObjekte.Item("PersonalNr", Row.Index).Value) Then
                grdObjekte.Item("Bezeichnung", Row.Index).ReadOnly = False
                grdObjekte.Item("Bezeichnung", Row.Index).Style.BackColor = Color.White
            ElseIf IsNumeric(grdObjekte.Item("PersonalNr", Row.Index).Value) AndAlso CInt(grdObjekte.Item("PersonalNr", Row.Index).Value) = 0 Then
                grdObjekte.Item("Bezeichnung", Row.Index).ReadOnly = False
                grdObjekte.Item("Bezeichnung", Row.Index).Style.BackColor = Color.White
            Else
                grdObjekte.Item("Bezeichnung", Row.Index).ReadOnly = True
                grdObjekte.Item("Bezeichnung", Row.Index).Style.BackColor = Color.LightGray
            End If
        Next

    End Sub

#End Region

End Class
