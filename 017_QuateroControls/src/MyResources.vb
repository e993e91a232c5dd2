' Draws a folder symbol into a new square bitmap on each property read: a goldenrod back with a
' tab, then a gold front flap on top of it, upright for the closed folder and tilted for the open
' one.
Imports System.Drawing.Drawing2D

Namespace My.Resources

    ''' <summary>
    ''' The images that EvrovanDirectoryListView takes from the resources: folder symbols drawn in
    ''' code at the size their names give.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property Folder128 As Bitmap
            Get
                Return Ordner(128, False)
            End Get
        End Property

        Friend ReadOnly Property FolderOpen_48 As Bitmap
            Get
                Return Ordner(48, True)
            End Get
        End Property

        Private Function Ordner(ByVal Größe As Integer, ByVal Offen As Boolean) As Bitmap
            Dim Bild As New Bitmap(Größe, Größe)
            ' All coordinates are in sixteenths of the side, so the shape scales: at 48 pixels e
            ' is 3, and the body spans 3 to 45 across and 9 to 39 down.
            Dim e As Single = Größe / 16.0F
            ' The outline is half a unit wide but at least one pixel: 4 at 128, 1.5 at 48.
            Using g As Graphics = Graphics.FromImage(Bild), Rand As New Pen(Color.DarkGoldenrod, Math.Max(1.0F, e / 2))
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim Reiter() As PointF = {New PointF(e, 3 * e), New PointF(6 * e, 3 * e), New PointF(7 * e, 4.5F * e), New PointF(15 * e, 4.5F * e), New PointF(15 * e, 13 * e), New PointF(e, 13 * e)}
                g.FillPolygon(Brushes.Goldenrod, Reiter)
                g.DrawPolygon(Rand, Reiter)
                ' The front flap, tilted when open.
                Dim Klappe() As PointF = If(Offen, _
                    {New PointF(3 * e, 7 * e), New PointF(15.5F * e, 7 * e), New PointF(13.5F * e, 13 * e), New PointF(e, 13 * e)}, _
                    {New PointF(e, 6 * e), New PointF(15 * e, 6 * e), New PointF(15 * e, 13 * e), New PointF(e, 13 * e)})
                g.FillPolygon(Brushes.Gold, Klappe)
                g.DrawPolygon(Rand, Klappe)
            End Using
            Return Bild
        End Function

    End Module

End Namespace
