' Edits the pm_Objekte table in a grid bound through a BindingSource and navigator, with two
' lookup combo columns filled from pm_Objekttypen (without 'Alle') and from Adressen of Gruppe 4.
' The constructor loads the editable table and sets key and default values. The grid events then
' handle picking and showing the colour, copying a chosen staff name into Bezeichnung, and locking
' Bezeichnung while a staff number is set. Deleting is refused while appointments exist for the
' resource, and changes are written back only on closing when VorgabeFormSaveValues is true.
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein

Public Class tpVorgabeObjekte

#Region "Fields"
    Private SqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' White as a Win32 colour value; used for rows that have a name but no colour.
    ''' </summary>
    Const DEFAULTCOLOR As Integer = &HFFFFFF

    Private m_AbgleichImage As Image

#End Region

#Region "Constructors"


    Public Sub New()
        MyBase.New()

        InitializeComponent()

        m_AbgleichImage = VorgabeMainForm.BaumBilder.Images("PfeilRechtsNachLinksBogen")

        Dim Dt As DataTable = DbConnect.SqlConnector.GetData("SELECT TypId, Bezeichnung FROM pm_Objekttypen WHERE isnull(Bezeichnung, '') <> 'Alle'")
        Dim Dc As DataGridViewComboBoxColumn

        Dc = CType(grdObjekte.Columns("TypId"), DataGridViewComboBoxColumn)

        Dc.DataSource = Dt
        Dc.ValueMember = "TypId"
        Dc.DisplayMember = "Bezeichnung"

        ' The appended row with NULL number and empty name gives rows without staff a matching,
        ' empty entry in the drop-down.
        Dim Dt1 As DataTable = DbConnect.SqlConnector.GetData("SELECT Nummer, Name1 FROM Adressen WHERE Gruppe=4 UNION ALL SELECT NULL, ''")


        Dc = CType(grdObjekte.Columns("PersonalNr"), DataGridViewComboBoxColumn)

        Dc.DataSource = Dt1
        Dc.ValueMember = "Nummer"
        Dc.DisplayMember = "Name1"
        Dc.DropDownWidth = 150

        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM pm_Objekte ORDER BY SortId")

        ' New rows get ids on the client, counting up from the next number tpObjekt reports; if it
        ' returns 17, three added rows get 17, 18 and 19.
        SqlRe.DataTable.Columns("RessourceId").AutoIncrement = True
        SqlRe.DataTable.Columns("RessourceId").AutoIncrementSeed = tpObjekt.GetNextNummer()
        SqlRe.DataTable.Columns("RessourceId").AutoIncrementStep = 1
        ' New rows start as type 1, sorted last (999) and switched on.
        SqlRe.DataTable.Columns("TypId").DefaultValue = 1
        SqlRe.DataTable.Columns("SortId").DefaultValue = 999
        SqlRe.DataTable.Columns("Aktiviert").DefaultValue = 1

        bs.DataSource = SqlRe.DataTable

        ' Only the columns defined on the grid are shown, not one per table column.
        grdObjekte.AutoGenerateColumns = False
        grdObjekte.DataSource = bs

        bNavObjekte.BindingSource = bs

    End Sub

#End Region

#Region "Events"

    Private Sub tpVorgabeObjekte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs after the constructor has bound the data, so every loaded row gets its Bezeichnung
        ' lock set.
        SetRowEditabibility()

    End Sub

    Private Sub tpVorgabeObjekte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If VorgabeFormSaveValues Then

            If SqlRe IsNot Nothing Then
                ' Commits a cell still being edited; otherwise the last typed value would not
                ' reach the table before saving.
                Me.grdObjekte.EndEdit()
                SqlRe.DataTable = bs.DataSource
                SqlRe.SaveChanges()
            End If

        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        Dim Ob As New tpObjekt

        Dim Rv As DataRowView = bs.Current
        Dim terminCount As Integer

        If Rv Is Nothing Then Exit Sub

        ' An empty id falls back to 0.
        Ob.RessourceId = UtilString.NZ(Rv("RessourceId").ToString, 0)
        terminCount = Ob.GetTerminCount()

        ' A resource with appointments is kept, and the user is told how many block it.
        If terminCount > 0 Then
            MsgBox("Ressource kann nicht gelöscht werden, da " & terminCount & " Termin(e) zu dieser Ressource existieren!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")

        Else

            ' Guards against removing from an empty list.
            If bs.Count > 0 Then
                bs.RemoveCurrent()
            End If
        End If

    End Sub

    Private Sub grdObjekte_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellContentClick

        ' Ignores the header row and the placeholder row for new entries.
        If e.RowIndex >= 0 AndAlso grdObjekte.Rows(e.RowIndex).IsNewRow = False Then
            If e.ColumnIndex = grdObjekte.Columns("FarbButton").Index Then
                Dim Col As New ColorDialog
                If Col.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The colour is stored as a Win32 integer, the same form CellFormatting reads
                    ' back; Refresh makes the colour cell repaint at once.
                    grdObjekte.Rows(e.RowIndex).Cells("Farbe").Value = ColorTranslator.ToWin32(Col.Color)
                    grdObjekte.Refresh()
                End If
                Exit Sub
            End If

            If e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then
                ' Only for type 1 with a staff number above 0 is the displayed staff name copied
                ' into Bezeichnung.
                If UtilInt.NZ(grdObjekte("TypId", e.RowIndex).Value) = 1 AndAlso UtilInt.NZ(grdObjekte("PersonalNr", e.RowIndex).Value) > 0 Then
                    grdObjekte("Bezeichnung", e.RowIndex).Value = CType(grdObjekte("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue
                End If
            End If

        End If

    End Sub


    Private Sub grdObjekte_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdObjekte.CellFormatting
        Dim Color As Integer

        If e.ColumnIndex = grdObjekte.Columns("FarbAnzeige").Index Then
            ' An empty Farbe shows as DEFAULTCOLOR, so the colour cell appears white.
            Color = CInt(UtilString.NZ(grdObjekte.Rows(e.RowIndex).Cells("Farbe").Value, DEFAULTCOLOR))
            e.CellStyle.BackColor = ColorTranslator.FromWin32(Color)
        End If
    End Sub

    Private Sub grdObjekte_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdObjekte.CellPainting
        Dim X As Integer
        If e.RowIndex >= 0 AndAlso grdObjekte.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then

            ' Draws the normal cell first; the arrow is drawn over it only when Bezeichnung
            ' differs from the staff name, showing that a click would bring them in line.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)

            If UtilInt.NZ(grdObjekte("TypId", e.RowIndex).Value) = 1 AndAlso UtilInt.NZ(grdObjekte("PersonalNr", e.RowIndex).Value) > 0 _
            AndAlso grdObjekte("Bezeichnung", e.RowIndex).Value <> CType(grdObjekte("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue Then
                ' Centres the image: a 40-pixel cell and a 16-pixel image give Left + 12.
                X = e.CellBounds.Left + (e.CellBounds.Width / 2 - m_AbgleichImage.Width / 2)
                e.Graphics.DrawImage(m_AbgleichImage, X, e.CellBounds.Top + 3)
            End If

            ' Stops the grid from painting the cell again over the custom drawing.
            e.Handled = True
        End If
    End Sub

    Private Sub grdObjekte_CellToolTipTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellToolTipTextNeededEventArgs) Handles grdObjekte.CellToolTipTextNeeded
        If e.RowIndex >= 0 AndAlso grdObjekte.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex = grdObjekte.Columns("PersonalButton").Index Then
            If UtilInt.NZ(grdObjekte("TypId", e.RowIndex).Value) = 1 AndAlso UtilInt.NZ(grdObjekte("PersonalNr", e.RowIndex).Value) > 0 Then
                e.ToolTipText = "Personalname mit Bezeichnung abgleichen"
            End If
        End If
    End Sub

    Private Sub grdObjekte_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellValueChanged

        ' Acts only once the grid has more than three columns and the fourth has a name.
        If grdObjekte.Columns.Count > 3 AndAlso Not UtilString.IsStringLeer(grdObjekte.Columns(3).Name) Then

            If e.ColumnIndex = grdObjekte.Columns("PersonalNr").Index Then
                ' A new staff choice overwrites Bezeichnung with the name, then the lock state of
                ' all rows is refreshed.
                grdObjekte("Bezeichnung", e.RowIndex).Value = CType(grdObjekte("PersonalNr", e.RowIndex), DataGridViewComboBoxCell).FormattedValue
                SetRowEditabibility()   'Bezeichnung ReadOnly (nicht änderbar) machen, wenn Personal gesetzt ist.
            End If
        End If

    End Sub

    Private Sub grdObjekte_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdObjekte.DataError
        ' The error is only printed to debug output, so a bad value does not stop the user with a
        ' dialog.
        Debug.Print(e.Exception.Message)
    End Sub


    Private Sub grdObjekte_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdObjekte.RowValidating
        Dim FarbIndex As Integer = grdObjekte.Columns("Farbe").Index

        ' A row with a Bezeichnung but no colour gets white before it is left; rows without a name
        ' stay without colour.
        If UtilString.IsStringLeer(UtilString.NZ(grdObjekte(FarbIndex, e.RowIndex).Value)) Then
            If UtilString.IsStringLeer(UtilString.NZ(grdObjekte(grdObjekte.Columns("Bezeichnung").Index, e.RowIndex).Value)) = False Then
                grdObjekte(FarbIndex, e.RowIndex).Value = DEFAULTCOLOR
            End If
        End If

    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Bezeichnung stays editable and white when PersonalNr is empty or the number 0; any other
    ''' value, such as 12, makes it read-only and light grey, since its text then comes from the
    ''' staff name.
    ''' </summary>
    Private Sub SetRowEditabibility()

        For Each Dr As DataGridViewRow In grdObjekte.Rows
            If UtilString.IsStringLeer(grdObjekte("PersonalNr", Dr.Index).Value) Then
                grdObjekte("Bezeichnung", Dr.Index).ReadOnly = False
                grdObjekte("Bezeichnung", Dr.Index).Style.BackColor = Color.White
            ElseIf IsNumeric(grdObjekte("PersonalNr", Dr.Index).Value) AndAlso CInt(grdObjekte("PersonalNr", Dr.Index).Value) = 0 Then
                grdObjekte("Bezeichnung", Dr.Index).ReadOnly = False
                grdObjekte("Bezeichnung", Dr.Index).Style.BackColor = Color.White
            Else
                grdObjekte("Bezeichnung", Dr.Index).ReadOnly = True
                grdObjekte("Bezeichnung", Dr.Index).Style.BackColor = Color.LightGray
            End If
        Next

    End Sub

#End Region

End Class
