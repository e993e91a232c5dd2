' Prints a DataGridView snapshot in landscape, with a centred title and, when visible, the week or
' month scale control above it, using a preview window whose size is remembered between runs.
' Print prepares and shows the preview. Rendering the preview raises printDoc_PrintPage, which
' captures the grid and scale controls as bitmaps, scales them to fit the page, and draws them.
' Printing from the preview goes through a PrintDialog on the shared printDoc. Closing the preview
' stores its size for the next call to Print.
Imports System.Drawing.Printing
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Public Class tpPrint

    ''' <summary>
    ''' The dialog and the preview both work on printDoc, so printer settings chosen in the dialog
    ''' apply to the same document that the preview renders.
    ''' </summary>
    Private WithEvents printDialog As PrintDialog = New PrintDialog()
    Private WithEvents printDoc As PrintDocument = New PrintDocument
    Private WithEvents printPrevDialog As New PrintPreviewDialog

    ''' <summary>
    ''' These are set once in the constructor and read on every PrintPage. The grid and both scale
    ''' controls are drawn from their current on-screen state.
    ''' </summary>
    Private m_GridToPrint As DataGridView
    Private m_TitelText As String
    Private m_CtlWochenSkala As ctlWochenSkala
    Private m_CtlMonatSkala As ctlMonatSkala
    ''' <summary>
    ''' The value 100 is both the horizontal margin taken off the paper extent and the factor that
    ''' turns the deviations into percentages in PrintPage.
    ''' </summary>
    Private Const HORIZONTAL_ABWEICHUNG As Integer = 100
    Private Const VERTIKAL_ABWEICHUNG As Integer = 140
    ''' <summary>
    ''' This is the y position where the grid starts when no scale is shown, leaving room for the
    ''' title drawn at y 4.
    ''' </summary>
    Private Const VERTIKALER_GRUNDABSTAND As Integer = 45

    Sub New(ByVal GridToPrint As DataGridView, ByVal TitelText As String, ByVal CtlWochenSkala As ctlWochenSkala, ByVal CtlMonatSkala As ctlMonatSkala)
        m_GridToPrint = GridToPrint
        m_TitelText = TitelText
        m_CtlWochenSkala = CtlWochenSkala
        m_CtlMonatSkala = CtlMonatSkala
        ' PrintPage reads this flag to decide which PaperSize edge is horizontal.
        printDoc.DefaultPageSettings.Landscape = True
        printDoc.DocumentName = "Quatero - Kalenderausdruck"
    End Sub

    ''' <summary>
    ''' Shows the preview modally. Before that, it replaces the toolbar's own print button
    ''' (Controls(1), item 0) with one that opens a PrintDialog first. It also restores the size
    ''' stored by printPrevDialog_FormClosed, using 800 by 600 when nothing is stored.
    ''' </summary>
    Public Sub Print()

        Dim PrintButton As ToolStripButton
        'Der Drucken button ist bereits vorhande und wir nur ausgeblendet und ein neuer Erstellt
        Try
            CType(CType(printPrevDialog.Controls(1), System.Windows.Forms.ToolStrip).Items(0), Global.System.Windows.Forms.ToolStripButton).Visible = False
            PrintButton = New ToolStripButton("Drucken", CType(App.Bilder, Basis.FormsCore.BilderCore).GetMenueImage("Drucken"), New EventHandler(AddressOf ToolStripButtonDrucken_Click))
            PrintButton.DisplayStyle = ToolStripItemDisplayStyle.Image
            CType(printPrevDialog.Controls(1), System.Windows.Forms.ToolStrip).Items.Insert(0, PrintButton)
        Catch ex As Exception
            'Kein ToolStrip Vorhanden: Prüfung hierauf geht ggf. nach einer Windows Update Installation verloren.
            CType(CType(printPrevDialog.Controls(1), System.Windows.Forms.ToolStrip).Items(0), Global.System.Windows.Forms.ToolStripButton).Visible = True
        End Try

        printPrevDialog.StartPosition = FormStartPosition.CenterParent
        printPrevDialog.Text = "Quatero - Vorschau"
        printPrevDialog.Icon = Basis.Forms.My.Resources.Resources.EvrovanIcon
        printPrevDialog.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        printPrevDialog.Width = RegistryInt.GetSetting(Basis.Registry.RegistrySection.QuateRotepPlannerKopfdaten, "tpPrint_PrintPrevDialog_Widht", 800)
        printPrevDialog.Height = RegistryInt.GetSetting(Basis.Registry.RegistrySection.QuateRotepPlannerKopfdaten, "tpPrint_PrintPrevDialog_Height", 600)

        ' Assigning the document makes the preview raise printDoc_PrintPage to render its pages.
        printPrevDialog.Document = printDoc
        printPrevDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the printer selection first. Only on OK does the document print, which raises
    ''' printDoc_PrintPage again for the printer.
    ''' </summary>
    Private Sub ToolStripButtonDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        printDialog.Document = printDoc
        If printDialog.ShowDialog() = DialogResult.OK Then
            printDoc.Print()
        End If
    End Sub

    Private Sub printDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles printDoc.PrintPage
        If m_GridToPrint Is Nothing AndAlso m_CtlWochenSkala IsNot Nothing Then
            Return
        End If

        ' The grid bitmap covers only the control width without a visible vertical scrollbar, and
        ' only the displayed rows plus the header row.
        Dim printGraphic As Graphics = e.Graphics
        Dim GridWidht As Integer = GetGridWidht()
        Dim GridRowsHeight As Integer = GetGridRowsHeight()

        Dim GridPic As New Bitmap(GridWidht, GridRowsHeight)
        GridPic.SetResolution(96, 96)
        Dim GridSize As New Rectangle(0, 0, GridWidht, GridRowsHeight)

        Dim WochenSkalaPic As New Bitmap(m_CtlWochenSkala.Width, m_CtlWochenSkala.Height)
        WochenSkalaPic.SetResolution(96, 96)
        Dim MonatsSkalaPic As New Bitmap(m_CtlMonatSkala.Width, m_CtlMonatSkala.Height)
        MonatsSkalaPic.SetResolution(96, 96)

        Dim WochenSkalaSize As New Rectangle(0, 0, m_CtlWochenSkala.Width, m_CtlWochenSkala.Height)
        Dim MonatsSkalaSize As New Rectangle(0, 0, m_CtlMonatSkala.Width, m_CtlMonatSkala.Height)

        m_GridToPrint.DrawToBitmap(GridPic, GridSize)

        Dim VertikalerAbstand As Integer

        'PageSize in pixel 'Maße in Zentimeter * 0.3937
        Dim PageHeightZoll As Integer
        Dim PageWidhtZoll As Integer

        ' PaperSize keeps its portrait dimensions whatever the orientation. In landscape, the long
        ' edge (Height) is therefore taken as the horizontal extent in PageHeightZoll and the
        ' short edge as the vertical extent in PageWidhtZoll.
        If printDoc.DefaultPageSettings.Landscape Then
            PageHeightZoll = printDoc.DefaultPageSettings.PaperSize.Height
            PageWidhtZoll = printDoc.DefaultPageSettings.PaperSize.Width
        Else
            PageHeightZoll = printDoc.DefaultPageSettings.PaperSize.Width
            PageWidhtZoll = printDoc.DefaultPageSettings.PaperSize.Height
        End If

        ' Positive deviations mean the grid exceeds the page minus its margin. The percentages
        ' express that excess relative to the grid size. Example for A4 landscape (1169 by 827)
        ' with a grid 1300 wide: 1300 - (1169 - 100) = 231, and 100 * 231 / 1300 = 17.77.
        Dim HorizontaleAbweichung As Integer = GridWidht - (PageHeightZoll - HORIZONTAL_ABWEICHUNG)
        Dim VertikaleAbweichung As Integer = GridRowsHeight - (PageWidhtZoll - VERTIKAL_ABWEICHUNG)
        Dim AbweichungProzentHorizontal As Double = (HORIZONTAL_ABWEICHUNG * HorizontaleAbweichung) / GridWidht
        Dim AbweichungProzentVertikal As Double = (HORIZONTAL_ABWEICHUNG * VertikaleAbweichung) / GridRowsHeight

        ' Too wide: shrinks to 100 - 17.77, which becomes zoom 82 when converted to Integer, so
        ' 1300 becomes 1066. The vertical deviation is then recomputed from the shrunk height, and
        ' the image shrinks again only if it is still too tall.
        If HorizontaleAbweichung > 0 Then
            'Bild muss kleiner als Grid sein
            GridPic = CType(ZoomImage(GridPic, 100 - AbweichungProzentHorizontal), Bitmap)
            VertikaleAbweichung = GridPic.Height - (PageWidhtZoll - VERTIKAL_ABWEICHUNG)
            AbweichungProzentVertikal = (HORIZONTAL_ABWEICHUNG * VertikaleAbweichung) / GridPic.Height

            If VertikaleAbweichung > 0 Then
                'Bild muss kleiner als Grid sein
                GridPic = CType(ZoomImage(GridPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
            End If

        ElseIf HorizontaleAbweichung < 0 AndAlso AbweichungProzentHorizontal < -25 Then
            'Bild soll vergrößert werden
            GridPic = CType(ZoomImage(GridPic, 100 - AbweichungProzentHorizontal), Bitmap)
            ' This branch is reached when the grid is narrower than the page by more than 25
            ' percent. The negative percentage makes the zoom exceed 100. Example: width 700 gives
            ' -369 and -52.7, so the zoom is 153. The height is then rechecked against the page as
            ' above.
            VertikaleAbweichung = GridPic.Height - (PageWidhtZoll - VERTIKAL_ABWEICHUNG)
            AbweichungProzentVertikal = (HORIZONTAL_ABWEICHUNG * VertikaleAbweichung) / GridPic.Height

            If VertikaleAbweichung > 0 Then
                'Bild muss kleiner als Grid sein
                GridPic = CType(ZoomImage(GridPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
            End If
        Else
            ' The width fits closely enough, so the image is only shrunk when it is too tall.
            If VertikaleAbweichung > 0 Then
                'Bild muss kleiner als Grid sein
                GridPic = CType(ZoomImage(GridPic, (100 - AbweichungProzentVertikal)), System.Drawing.Bitmap)
            End If

        End If

        ' The rectangle spans the whole horizontal extent, so the centred title sits in the middle
        ' of the page.
        Dim myRectF As New RectangleF(0.0F, 4.0F, CSng(PageHeightZoll), CSng(PageWidhtZoll))
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center

        printGraphic.DrawString(m_TitelText, New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, myRectF, sf)

        ' The scale bitmap gets the same zoom steps as the grid, so its columns stay over the
        ' grid's columns. Its x position skips the row header, scaled by the same percentage, plus
        ' the 10 and 5 offsets. Its bottom edge sits at VertikalerAbstand, where the grid's top is
        ' drawn.
        If m_CtlWochenSkala.Visible Then
            Dim RowHeadersWidht As Integer
            Dim ImageHeight As Integer

            m_CtlWochenSkala.DrawToBitmap(WochenSkalaPic, WochenSkalaSize)
            VertikalerAbstand = VERTIKALER_GRUNDABSTAND + 20

            If HorizontaleAbweichung > 0 Then
                'Bild muss kleiner als Grid sein
                WochenSkalaPic = CType(ZoomImage(WochenSkalaPic, 100 - AbweichungProzentHorizontal), Bitmap)
                ' Example: with a row header of 200 and a percentage of 17.77, 200 * 82.23 / 100 =
                ' 164.46, which is stored as 164.
                RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentHorizontal)) / 100

                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    WochenSkalaPic = CType(ZoomImage(WochenSkalaPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(RowHeadersWidht * (100 - AbweichungProzentVertikal)) / 100
                End If

            ElseIf HorizontaleAbweichung < 0 AndAlso AbweichungProzentHorizontal < -25 Then
                'Bild soll vergrößert werden
                ImageHeight = WochenSkalaPic.Height
                WochenSkalaPic = CType(ZoomImage(WochenSkalaPic, 100 - AbweichungProzentHorizontal), Bitmap)
                ' Enlarging makes the scale taller. Moving the grid down by the height gained
                ' keeps the scale's top below the title.
                VertikalerAbstand = VertikalerAbstand + (WochenSkalaPic.Height - ImageHeight)
                RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentHorizontal)) / 100

                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    WochenSkalaPic = CType(ZoomImage(WochenSkalaPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(RowHeadersWidht * (100 - AbweichungProzentVertikal)) / 100
                End If
            Else
                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    WochenSkalaPic = CType(ZoomImage(WochenSkalaPic, CInt(100 - AbweichungProzentVertikal)), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentVertikal)) / 100
                Else
                    RowHeadersWidht = m_GridToPrint.RowHeadersWidth
                End If

            End If
            printGraphic.DrawImage(WochenSkalaPic, 10 + RowHeadersWidht + 5, VertikalerAbstand - WochenSkalaPic.Height)
        ElseIf m_CtlMonatSkala.Visible Then
            Dim RowHeadersWidht As Integer
            Dim ImageHeight As Integer

            m_CtlMonatSkala.DrawToBitmap(MonatsSkalaPic, MonatsSkalaSize)
            ' The month scale gets a larger base gap (90) than the week scale (65), giving room
            ' for its height above the grid.
            VertikalerAbstand = VERTIKALER_GRUNDABSTAND + 45

            If HorizontaleAbweichung > 0 Then
                'Bild muss kleiner als Grid sein
                MonatsSkalaPic = CType(ZoomImage(MonatsSkalaPic, 100 - AbweichungProzentHorizontal), Bitmap)
                RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentHorizontal)) / 100

                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    MonatsSkalaPic = CType(ZoomImage(MonatsSkalaPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(RowHeadersWidht * (100 - AbweichungProzentVertikal)) / 100
                End If

            ElseIf HorizontaleAbweichung < 0 AndAlso AbweichungProzentHorizontal < -25 Then
                'Bild soll vergrößert werden
                ImageHeight = MonatsSkalaPic.Height
                MonatsSkalaPic = CType(ZoomImage(MonatsSkalaPic, 100 - AbweichungProzentHorizontal), Bitmap)
                VertikalerAbstand = VertikalerAbstand + (MonatsSkalaPic.Height - ImageHeight)
                RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentHorizontal)) / 100

                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    MonatsSkalaPic = CType(ZoomImage(MonatsSkalaPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(RowHeadersWidht * (100 - AbweichungProzentVertikal)) / 100
                End If
            Else
                If VertikaleAbweichung > 0 Then
                    'Bild muss kleiner als Grid sein
                    MonatsSkalaPic = CType(ZoomImage(MonatsSkalaPic, 100 - AbweichungProzentVertikal), System.Drawing.Bitmap)
                    RowHeadersWidht = CInt(m_GridToPrint.RowHeadersWidth * (100 - AbweichungProzentVertikal)) / 100
                Else
                    RowHeadersWidht = m_GridToPrint.RowHeadersWidth
                End If
            End If
            printGraphic.DrawImage(MonatsSkalaPic, 10 + RowHeadersWidht + 5, VertikalerAbstand - MonatsSkalaPic.Height)
        Else
            ' Without a scale, the grid starts directly at the base gap below the title.
            VertikalerAbstand = VERTIKALER_GRUNDABSTAND
        End If

        printGraphic.DrawImage(GridPic, 10, VertikalerAbstand)
    End Sub

    ''' <summary>
    ''' Resizes to ZoomValue percent of each dimension, with results rounded to Integer. Example:
    ''' 800 at zoom 82 gives 656. The returned bitmap is produced by the Bitmap constructor's own
    ''' scaling.
    ''' </summary>
    Private Function ZoomImage(ByVal img As Image, ByVal ZoomValue As Integer) As Image
        Dim newW As Integer = Convert.ToInt32((img.Width * ZoomValue)) / 100
        Dim newH As Integer = Convert.ToInt32((img.Height * ZoomValue)) / 100
        Dim oMemoryImage As New Bitmap(img, newW, newH)
        Dim oGraphic As Graphics = Graphics.FromImage(oMemoryImage)
        oGraphic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic

        Return oMemoryImage
    End Function

    ''' <summary>
    ''' Excludes a visible vertical scrollbar, so the captured bitmap ends at the last data column.
    ''' </summary>
    Private Function GetGridWidht() As Integer
        Dim GridWidht As Integer = m_GridToPrint.Width
        Dim GridVScroll As VScrollBar = Quatero.Controls.UtilControls.GetDataGridViewVScrollbar(m_GridToPrint)
        If GridVScroll IsNot Nothing Then
            If GridVScroll.Visible Then
                GridWidht = GridWidht - GridVScroll.Width
            End If
        End If

        Return GridWidht
    End Function

    ''' <summary>
    ''' Sums only the rows that are visible and currently displayed, then adds the header height.
    ''' The bitmap therefore matches what is on screen, not every row in the grid.
    ''' </summary>
    Private Function GetGridRowsHeight() As Integer
        Dim GridRowsHeight As Integer
        For Each GridRow As DataGridViewRow In m_GridToPrint.Rows
            If GridRow.Visible AndAlso GridRow.Displayed Then
                GridRowsHeight += GridRow.Height
            End If
        Next
        GridRowsHeight += m_GridToPrint.ColumnHeadersHeight

        Return GridRowsHeight
    End Function

    ''' <summary>
    ''' Stores the preview size so the next Print call reopens it at this size.
    ''' </summary>
    Private Sub printPrevDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles printPrevDialog.FormClosed
        RegistryInt.SaveSetting(Basis.Registry.RegistrySection.QuateRotepPlannerKopfdaten, "tpPrint_PrintPrevDialog_Widht", printPrevDialog.Width)
        RegistryInt.SaveSetting(Basis.Registry.RegistrySection.QuateRotepPlannerKopfdaten, "tpPrint_PrintPrevDialog_Height", printPrevDialog.Height)
    End Sub

End Class
