' Lets the user maintain appointment types, which are rows of pm_Projekte other than the 'Alle'
' entry, in a grid and navigator bound to one shared BindingSource over that table. Cell clicks
' set a row's Win32 color value or its Outlook calendar folder, and formatting and painting events
' show these values. Deletion is refused while appointments still use the type. Edits stay in the
' local DataTable until the form closes, when they are saved only if VorgabeFormSaveValues is set.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Microsoft.VisualBasic

''' <summary>
''' Hinweis: die PROJEKTID wird hier als Terminart verwendet, statt dafür eine andere Tabelle zu verwnden
''' </summary>
Public Class tpVorgabeTerminarten
    Inherits QuateRo.Basis.Vorgaben.VorgabeForm

    Private SqlRe As SqlConnectResult
    Private m_OutlookImage As Image

    ''' <summary>
    ''' Win32 color value that ColorTranslator.FromWin32 turns into white; it is used when a row has
    ''' no stored color.
    ''' </summary>
    Private Const DEFAULTCOLOR As Integer = 16777215

#Region "New, Load, Close"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SqlRe = tpConnect.SqlConnector.GetDataEdit("SELECT ProjektId, Bezeichnung, Farbe, OutlookKalenderOrdner, OutlookKalenderOrdner_StoreID FROM pm_Projekte WHERE isnull(Bezeichnung, '') <> 'Alle' ORDER BY ProjektId ")
        ' If the column auto-increments, rows added in the grid get local ProjektId values
        ' counting up from 99999.
        SqlRe.DataTable.Columns("ProjektId").AutoIncrementSeed = 99999

        bs.DataSource = SqlRe.DataTable
        Me.grdTerminarten.DataSource = bs
        Me.bNavTerminarten.BindingSource = bs

        m_OutlookImage = App.Bilder.GetMenueImage("Outlook")

    End Sub

    Private Sub tpVorgabeTerminarten_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                ' Ends the open cell edit so it reaches the DataTable; otherwise the last typed
                ' value would be missing from SaveChanges.
                grdTerminarten.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        If bs.Current Is Nothing Then Exit Sub
        Dim it As New Allgemein.tpTerminart
        Dim cur As DataRowView = bs.Current
        ' An unreadable id becomes -1 before the appointment count is queried.
        it.ProjektId = UtilString.NZ(cur("ProjektId").ToString, -1)
        Dim termincount As Integer = it.GetTerminCount
        If termincount > 0 Then
            MsgBox("Terminart kann nicht gelöscht werden, da " & termincount & " Termin(e) zu dieser Terminart existieren!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
        Else
            If bs.Count > 0 Then
                ' Removes the row only from the local table; the delete reaches the database when
                ' the form closes and saves.
                bs.RemoveCurrent()
            End If
        End If
    End Sub

#End Region

#Region "Events"

    Private Sub grdTerminarten_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTerminarten.CellContentClick
        If e.ColumnIndex = grdTerminarten.Columns("FarbButton").Index Then
            Dim dlg As New ColorDialog
            If dlg.ShowDialog = DialogResult.OK Then
                ' The color is stored as a Win32 integer, the same form CellFormatting reads back;
                ' Refresh repaints the FarbAnzeige cell at once.
                grdTerminarten.Rows(e.RowIndex).Cells("Farbe").Value = ColorTranslator.ToWin32(dlg.Color)
                grdTerminarten.Refresh()
            End If
        ElseIf e.ColumnIndex = grdTerminarten.Columns("KalenderWählen").Index Then
            Dim ocon As New OutlookCon
            If ocon.CheckOutlook Then
                Dim kal As OutlookCon.OutlookConKalender = ocon.OutlookKalenderWählen()
                If kal IsNot Nothing Then
                    ' Stores both the folder and its store id from the chosen calendar.
                    grdTerminarten.Item("OutlookKalenderOrdner", e.RowIndex).Value = kal.OutlookKalenderOrdner
                    grdTerminarten.Item("OutlookKalenderOrdner_StoreID", e.RowIndex).Value = kal.OutlookKalenderOrdner_StoreID
                    grdTerminarten.Refresh()
                End If
            End If
        End If
    End Sub

    Private Sub grdTerminarten_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdTerminarten.CellFormatting
        If e.ColumnIndex = grdTerminarten.Columns("FarbAnzeige").Index Then
            ' An empty Farbe cell falls back to DEFAULTCOLOR, so the swatch shows white.
            Dim wert As Integer = UtilString.NZ(grdTerminarten.Rows(e.RowIndex).Cells("Farbe").Value, DEFAULTCOLOR)
            e.CellStyle.BackColor = ColorTranslator.FromWin32(wert)
        ElseIf e.ColumnIndex = grdTerminarten.Columns("Kalender").Index Then
            If Not UtilString.IsStringLeer(grdTerminarten.Item("OutlookKalenderOrdner", e.RowIndex).Value) Then
                ' Only ever sets the checkbox; it is never cleared here when the folder is empty.
                grdTerminarten.Item(e.ColumnIndex, e.RowIndex).Value = True
            End If
        End If
    End Sub

    Private Sub grdTerminarten_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdTerminarten.CellPainting

        ' Header cells (row -1) and the new-row placeholder keep the grid's own painting.
        If e.RowIndex >= 0 AndAlso Not grdTerminarten.Rows(e.RowIndex).IsNewRow Then
            ' Arbeite immer mit der Standardmethode,
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)

            ' nur wenn es die richtige Spalte ist, male ZUSÄTZLICH eine Grafik
            If e.ColumnIndex = grdTerminarten.Columns("KalenderWählen").Index Then
                ' Centres the icon horizontally, e.g. left 100, width 40, image 16 gives 100 + (20
                ' - 8) = 112.
                Dim halfX As Integer = e.CellBounds.Left + (e.CellBounds.Width / 2 - (Me.m_OutlookImage.Width / 2))
                e.Graphics.DrawImage(Me.m_OutlookImage, halfX, e.CellBounds.Top + 3)
            End If

            ' markieren, dass diese Zelle gezeichnet wurde.
            e.Handled = True

        End If

    End Sub

    Private Sub grdTerminarten_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdTerminarten.RowValidating
        Dim colidx As Integer = grdTerminarten.Columns("Farbe").Index
        ' A row that has a Bezeichnung but no color gets DEFAULTCOLOR; rows with no Bezeichnung
        ' are left unchanged.
        If UtilString.IsStringLeer(UtilString.NZ(grdTerminarten.Item(colidx, e.RowIndex).Value)) _
            AndAlso Not UtilString.IsStringLeer(UtilString.NZ(grdTerminarten.Item(grdTerminarten.Columns("Bezeichnung").Index, e.RowIndex).Value)) Then
            grdTerminarten.Item(colidx, e.RowIndex).Value = DEFAULTCOLOR
        End If
    End Sub

#End Region


End Class
