' When Belletra_UseCustomFlatDesign is on, OnPaint replaces the system drawing: it clears to the
' parent's colour, fills a rounded or plain rectangle with the background colour, outlines it, and
' then draws the image and the text. The design values are plain properties, so a change shows at
' the next repaint.
Imports System.Drawing.Drawing2D

''' <summary>
''' The flat design that the book-trade forms set on their buttons: background, border colour,
''' border width and corner radius, drawn in place of the system button when switched on.
''' </summary>
Partial Public Class EvrovanButton

    ''' <summary>The text colour (another name of ForeColor).</summary>
    Public Property TextColor As Color
        Get
            Return ForeColor
        End Get
        Set(value As Color)
            ForeColor = value
        End Set
    End Property

    Public Property Belletra_UseCustomFlatDesign As Boolean
    Public Property Belletra_BackgroundColor As Color = Color.White
    Public Property Belletra_BorderColor As Color = Color.Black
    Public Property Belletra_BorderRadius As Integer
    Public Property Belletra_BorderSize As Integer = 1

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If Not Belletra_UseCustomFlatDesign Then
            MyBase.OnPaint(e)
            Return
        End If
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' Clearing with the parent's colour lets the corners outside the rounded path blend with
        ' the container.
        e.Graphics.Clear(If(Parent IsNot Nothing, Parent.BackColor, BackColor))
        ' One pixel less in each direction keeps the right and bottom border inside the client
        ' area.
        Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
        Using pfad As New GraphicsPath, pinsel As New SolidBrush(Belletra_BackgroundColor), stift As New Pen(Belletra_BorderColor, Belletra_BorderSize)
            ' The corner diameter is clamped. For example, a radius of 30 on an 80 by 25 button
            ' gives d = min(60, min(79, 24)) = 24. A radius of 0 gives a plain rectangle.
            Dim d As Integer = Math.Min(Belletra_BorderRadius * 2, Math.Min(r.Width, r.Height))
            If d > 0 Then
                pfad.AddArc(r.X, r.Y, d, d, 180, 90)
                pfad.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                pfad.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                pfad.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                pfad.CloseFigure()
            Else
                pfad.AddRectangle(r)
            End If
            e.Graphics.FillPath(pinsel, pfad)
            If Belletra_BorderSize > 0 Then e.Graphics.DrawPath(stift, pfad)
        End Using
        ' The image is placed 4 pixels from the left and centred vertically. The text is centred
        ' over the whole button and can overlap it.
        If Image IsNot Nothing Then e.Graphics.DrawImage(Image, 4, (Height - Image.Height) \ 2)
        TextRenderer.DrawText(e.Graphics, Text, Font, r, If(Enabled, ForeColor, SystemColors.GrayText),
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
    End Sub

End Class
