' Defines a grid column whose cells draw an image chosen from the row's hierarchy state instead of
' their text value. The column's default template is the nested picture cell. Each cell carries a
' HierarchieSetting and three images. Paint hides the text content, then draws the image that
' GetDisplayPicture picks.
Option Strict On
Option Explicit On

Public Class evrovanDataGridViewPictureColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New evrovanDataGridViewPictureCell())
    End Sub

    Public Sub New(cellTemplate As DataGridViewCell)
        MyBase.New(cellTemplate)
    End Sub


    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(value As DataGridViewCell)
            ' Nothing is accepted. Any other template is checked against
            ' evrovanDataGridViewPictureCell and may raise InvalidCastException.
            If (value IsNot Nothing) AndAlso _
            Not value.[GetType]().IsAssignableFrom(GetType(evrovanDataGridViewPictureCell)) Then
                Throw New InvalidCastException("evrovanDataGridViewPictureCell erwartet")
            End If
            MyBase.CellTemplate = value
        End Set
     End Property

    Public Class evrovanDataGridViewPictureCell
        Inherits DataGridViewTextBoxCell

        ''' <summary>
        ''' Must be set before the cell is painted, because GetDisplayPicture reads it without a
        ''' null check. If it is Nothing, the exception is swallowed in Paint and no image is drawn.
        ''' </summary>
        Public HierarchieSetting As clsHierarchieSetting

        Public Property Image() As Image
        Public Property ImageExpanded() As Image
        Public Property ImageCollapsed() As Image

        ''' <summary>
        ''' Expanded is tested first, so an expanded node shows ImageExpanded. A collapsed node with
        ''' children shows ImageCollapsed, and a leaf shows Image.
        ''' </summary>
        Private Function GetDisplayPicture() As Image

            If Me.HierarchieSetting.Expanded Then
                Return ImageExpanded
            ElseIf Me.HierarchieSetting.HasChilds Then
                Return ImageCollapsed
            End If

            Return Image
        End Function

        Public Sub New()
        End Sub

        Public Overrides ReadOnly Property DefaultNewRowValue() As Object

            Get
                Return ""
            End Get
        End Property


        Protected Overrides Sub Paint(graphics As System.Drawing.Graphics, clipBounds As System.Drawing.Rectangle, cellBounds As System.Drawing.Rectangle, rowIndex As Integer, cellState As System.Windows.Forms.DataGridViewElementStates, value As Object, _
         formattedValue As Object, errorText As String, cellStyle As System.Windows.Forms.DataGridViewCellStyle, advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, paintParts As System.Windows.Forms.DataGridViewPaintParts)
            ' ContentForeground is masked out so the base cell still paints the background,
            ' borders and selection but not the text value.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, _
            value, formattedValue, errorText, cellStyle, _
            advancedBorderStyle, (paintParts And Not DataGridViewPaintParts.ContentForeground))

            If rowIndex > -1 Then
                Try
                    Dim sqOffset As Integer = 0 * cellBounds.X + cellBounds.Width - 12
                    Dim sqOffsetY As Integer = 0 * cellBounds.Y + (cellBounds.Height - 10) \ 2
                    Dim sq As New Rectangle(sqOffset, sqOffsetY, 10, 10)
                    Dim pt1 As New Point(sq.X, sq.Y)
                    Dim pt2 As New Point(sq.X + sq.Width, sq.Y)
                    Dim pt3 As New Point(sq.X, sq.Bottom)

                    Dim parray As Point() = New Point() {pt1, pt2, pt3}
                    Dim rcRect As New RectangleF(New PointF(cellBounds.X + 2, cellBounds.Bottom - 9), New SizeF(9.0F, 9.0F))
                    Dim unt As GraphicsUnit = GraphicsUnit.Pixel

                    ' Draws the image at the cell's top-left corner at its own size, with no
                    ' scaling to the cell bounds.
                    graphics.DrawImage(GetDisplayPicture(), cellBounds.X, cellBounds.Y)

                Catch ex As Exception

                End Try
            End If
        End Sub

        ''' <summary>
        ''' Returning Nothing means no editing control is hosted when the cell enters edit mode.
        ''' </summary>
        Public Overrides ReadOnly Property EditType() As Type
            Get
                Return Nothing
            End Get
        End Property
    End Class

End Class
