' Draws the tab strip used inside the dropdown, with the tabs at the bottom and headers painted by
' OnPaint into an off-screen bitmap. The constructor switches on user painting and double
' buffering so that all drawing happens in OnPaint. CreateHandle sets the bottom alignment once
' the handle exists, and WndProc enlarges a rectangle the base control computes for one message.
Imports System.ComponentModel, System.IO, System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms

Public Class EvrovanIntelliSenseTabControl
    Inherits TabControl

#Region "Wrapper for GDI+"
    Public Sub New()
        MyBase.New()
        ' UserPaint with AllPaintingInWmPaint sends all drawing, background included, through
        ' OnPaint, and the double buffer avoids flicker.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        DoubleBuffered = True

        SizeMode = Windows.Forms.TabSizeMode.Normal

        ' Fixed 25 px header height; OnPaint derives the bottom band's position and height from
        ' ItemSize.Height.
        ItemSize = New System.Drawing.Size(65, 25)
    End Sub

    Protected Overrides Sub CreateHandle()
        MyBase.CreateHandle()
        ' Set after the handle is created, so each handle recreation ends with the tabs at the
        ' bottom.
        Alignment = Windows.Forms.TabAlignment.Bottom
    End Sub

    'some functions to faster drawing
    Public Function ToPen(color As Color) As Pen
        Return New Pen(color)
    End Function
    Public Function ToBrush(color As Color) As Brush
        Return New SolidBrush(color)
    End Function
#End Region

#Region "Drawing"

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' For this message the RECT in LParam is enlarged by 4 px left and right and 6 px at the
        ' top, then written back before the base handler runs.
        If m.Msg = &H1328 Then
            Dim r As RECT = m.GetLParam(GetType(RECT))
            r.Left -= 4
            r.Right += 4
            r.Top -= 6
            Marshal.StructureToPtr(r, m.LParam, True)
        End If

        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Everything is drawn into a bitmap of the control's size and copied to the screen in one
        ' step at the end.
        Dim buffer As New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(buffer)

        Try
            ' SelectedTab is Nothing while no tab is selected; the empty Catch then skips the
            ' colouring.
            SelectedTab.BackColor = Color.White
        Catch
        End Try

        g.Clear(Color.White)

        ' Background band along the bottom: Height 200 and ItemSize.Height 25 give a strip
        ' starting at y 171 that is 28 px high.
        g.FillRectangle(New SolidBrush(Color.FromArgb(246, 248, 252)), New Rectangle(0, Height - (ItemSize.Height + 4), Width + 4, ItemSize.Height + 3))

        For i = 0 To TabCount - 1
            ' The selected tab is drawn last, so its frame and marker lie on top of the others.
            If i = SelectedIndex Then Continue For

            ' Each unselected header is shifted 2 px up and left from GetTabRect and made 2 px
            ' taller.
            Dim tRect As New Rectangle(New Point(GetTabRect(i).Location.X - 2, GetTabRect(i).Location.Y - 2), New Size(GetTabRect(i).Width, GetTabRect(i).Height + 2))

            g.FillRectangle(New SolidBrush(Color.FromArgb(246, 248, 252)), tRect)

            g.DrawLine(New Pen(Color.FromArgb(170, 187, 204)), New Point(tRect.X - 1 + tRect.Width, tRect.Y), New Point(tRect.X - 1 + tRect.Width, tRect.Y + tRect.Height))

            g.DrawString(TabPages.Item(i).Text, Font, Brushes.DimGray, tRect, New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Center})
        Next

        g.DrawLine(New Pen(Color.FromArgb(170, 187, 204)), New Point(0, Height - (ItemSize.Height + 4)), New Point(Width, Height - (ItemSize.Height + 4)))

        If SelectedIndex >= 0 Then
            ' The selected header is 3 px wider and 1 px taller than its tab rectangle, so it
            ' covers the neighbours' separator lines.
            Dim tRect As New Rectangle(New Point(GetTabRect(SelectedIndex).Location.X - 2, GetTabRect(SelectedIndex).Location.Y - 2), New Size(GetTabRect(SelectedIndex).Width + 3, GetTabRect(SelectedIndex).Height + 1))

            Dim _CB As New ColorBlend
            ' All three stops use the same colour, so the gradient brush fills the header evenly.
            _CB.Colors = New Color(2) {Color.FromArgb(232, 232, 240), Color.FromArgb(232, 232, 240), Color.FromArgb(232, 232, 240)}
            _CB.Positions = New Single(2) {0.0F, 0.5F, 1.0F}

            Dim _LGB As New LinearGradientBrush(tRect, Color.Black, Color.Black, 90.0F)
            _LGB.InterpolationColors = _CB

            g.FillRectangle(_LGB, tRect)

            g.DrawRectangle(New Pen(Color.FromArgb(170, 187, 204)), tRect)

            g.SmoothingMode = SmoothingMode.HighQuality

            ' Triangle centred on the header, with its tip 2 px inside and its base 4 px above.
            ' For a tab rectangle at X 10, width 60, Y 175, the points are (40,177), (31,171) and
            ' (48,171).
            Dim triangel As Point() = {New Point(CInt(GetTabRect(SelectedIndex).X + GetTabRect(SelectedIndex).Width / 2), GetTabRect(SelectedIndex).Y + 2), _
                                       New Point(CInt(GetTabRect(SelectedIndex).X + GetTabRect(SelectedIndex).Width / 2 - 9), GetTabRect(SelectedIndex).Location.Y - 4), _
                                       New Point(CInt(GetTabRect(SelectedIndex).X + GetTabRect(SelectedIndex).Width / 2 + 8), GetTabRect(SelectedIndex).Location.Y - 4)}

            g.FillPolygon(Brushes.White, triangel)
            g.DrawPolygon(New Pen(Color.FromArgb(170, 187, 204)), triangel)

            g.DrawString(TabPages.Item(SelectedIndex).Text, New Font(Font.FontFamily, Font.Size, FontStyle.Bold), Brushes.DimGray, tRect, New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Center})

            g.DrawLine(New Pen(Color.FromArgb(200, 200, 250)), New Point(tRect.Location.X - 1, tRect.Location.Y - 1), New Point(tRect.Location.X, tRect.Location.Y))
            g.DrawLine(New Pen(Color.FromArgb(200, 200, 250)), New Point(tRect.Location.X - 1, tRect.Bottom - 1), New Point(tRect.Location.X, tRect.Bottom))
        End If

        e.Graphics.DrawImage(buffer.Clone, 0, 0)
        g.Dispose()
        buffer.Dispose()
    End Sub

    Public Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

#End Region
End Class
