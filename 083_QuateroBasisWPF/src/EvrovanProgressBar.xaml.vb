' Draws a horizontal bar for a percentage value in a two-column grid, filling from the left for
' positive values and from the right for negative ones. Setting Val recolors four gradient stops
' from one of two fixed palettes, divides ActualWidth between the columns, and moves the label
' inside or beside the bar. SwitchColor and Cont only store state, so a palette swap takes effect
' on the next Val assignment. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Animation

Partial Public Class EvrovanProgressBar : Inherits UserControl

#Region "Declarations"

    ''' <summary>
    ''' Until Val is assigned, 25 is only the value it returns; the setter does all the drawing, so
    ''' nothing is laid out from this default at construction.
    ''' </summary>
    Dim dblValue As Double = 25
    Dim caption As String = ""
    Dim switchCol As Boolean = False

    ''' <summary>
    ''' These stops only supply colors: GradNegativ and GradPositiv copy Color and never read the
    ''' offsets.
    ''' </summary>
    Dim grad1neg As New GradientStop(ConvertToRbg("#C16363"), "0,004")
    Dim grad2neg As New GradientStop(ConvertToRbg("#CA7070"), "1")
    Dim grad3neg As New GradientStop(ConvertToRbg("#973030"), "0,5")
    Dim grad4neg As New GradientStop(ConvertToRbg("#852426"), "0,5")

    Dim grad1pos As New GradientStop(ConvertToRbg("#6EC263"), "0,004")
    Dim grad2pos As New GradientStop(ConvertToRbg("#81CB70"), "1")
    Dim grad3pos As New GradientStop(ConvertToRbg("#3A9830"), "0,5")
    Dim grad4pos As New GradientStop(ConvertToRbg("#318524"), "0,5")

#End Region

#Region "Properties"

    Public Property Val() As Double
        Get
            Return dblValue
        End Get
        Set(ByVal value As Double)
            dblValue = value

            ' Widths are percentages of ActualWidth, so Val has to be set after layout; before
            ' measurement ActualWidth is 0 and both columns get zero width.
            If dblValue < 0 Then
                If switchCol Then
                    ' Ist die Option zum Wechseln der Farben gesetzt, 
                    ' werden in diesem Beispiel Werte im negativen Bereich
                    ' durch die positiven Farben dargestellt.
                    ' Dieses Konzept eignet sich sehr gut für EPS-Dashboards.
                    Call GradPositiv()
                Else
                    call GradNegativ()
                End If
                System.Windows.Controls.Grid.SetColumn(Label,0)
                Grid.SetColumn(Border,1)
                Label.HorizontalContentAlignment = Windows.HorizontalAlignment.Right
                Label.Margin = New Windows.Thickness(0, 0, 5, 0)
                ' For negative values the bar sits in column 1 and is sized by the magnitude: with
                ' ActualWidth 200 and Val -40, Column2 is 80 and Column is 120; magnitudes over
                ' 100 clamp the free column to 0.
                Dim tmp As Double = dblValue * -1
                Column2.Width = New GridLength((Me.ActualWidth / 100) * tmp)
                Column.Width = IIf((Me.ActualWidth - Column2.Width.Value) < 0, New GridLength(0), New GridLength(Me.ActualWidth - Column2.Width.Value))
                ' Above 30 percent the label moves inside the bar in white; otherwise it stays in
                ' the free column in red.
                If tmp > 30 Then
                    Grid.SetColumn(Label,1)
                    Label.HorizontalContentAlignment = Windows.HorizontalAlignment.Right
                    Label.Foreground = Windows.Media.Brushes.White
                Else
                    Grid.SetColumn(Label,0)
                    Label.Foreground = Windows.Media.Brushes.Red
                End If
            Else
                ' Bei gesetzter Option werden in diesem  
                ' Fall positive Werte mit negativen Farben dargestellt
                If switchCol Then
                    Call GradNegativ()
                Else
                    Call GradPositiv()
                End If
                System.Windows.Controls.Grid.SetColumn(Label,1)
                Grid.SetColumn(Border,0)

                Label.HorizontalContentAlignment = Windows.HorizontalAlignment.Left
                Label.Margin = New Windows.Thickness(5, 0, 0, 0)
                ' This mirrors the negative case: Val 40 at width 200 gives Column 80 and Column2
                ' 120, and the same 30 percent threshold below uses green for the outside label.
                Column.Width = New GridLength((Me.ActualWidth / 100) * dblValue)
                Column2.Width = IIf((Me.ActualWidth - Column.Width.Value) < 0, New GridLength(0), New GridLength(Me.ActualWidth - Column.Width.Value))
                If dblValue > 30 Then
                    Grid.SetColumn(Label,0)
                    Label.HorizontalContentAlignment = Windows.HorizontalAlignment.Left
                    Label.Foreground = Windows.Media.Brushes.White
                Else
                    Grid.SetColumn(Label,1)
                    Label.Foreground = Windows.Media.Brushes.Green
                End If

            End If
        End Set
    End Property

    Public Property Cont As String
        Get
            Return caption
        End Get
        Set(value As String)
            caption = value
            ' The setter only changes the label's text; Val moves and recolors the label but
            ' leaves its content alone.
            Label.Content = caption
        End Set
    End Property


    Public Property SwitchColor() As Boolean
        Get
            Return switchCol
        End Get
        Set(ByVal value As Boolean)
            ' The value is only stored, and nothing is redrawn until Val is set again.
            switchCol = value
        End Set
    End Property


#End Region

#Region "Methods"


    Private Sub GradNegativ()
        GradStop1.Color = grad1neg.Color
        GradStop2.Color = grad2neg.Color
        GradStop3.Color = grad3neg.Color
        GradStop4.Color = grad4neg.Color
    End Sub

    Private Sub GradPositiv()
        GradStop1.Color = grad1pos.Color
        GradStop2.Color = grad2pos.Color
        GradStop3.Color = grad3pos.Color
        GradStop4.Color = grad4pos.Color
    End Sub

    Private Function ConvertToRbg(ByVal HexColor As String) As Color
        ' Parses each pair of hex digits with Val("&H.."), so "#FF8000" gives 255, 128 and 0; a
        ' string with fewer than six digits makes Mid return empty, and Val("&H") yields 0 for
        ' that channel.
        HexColor = Replace(HexColor, "#", "")

        Dim R As String = Conversion.Val("&H" & Mid(HexColor, 1, 2))
        Dim G As String = Conversion.Val("&H" & Mid(HexColor, 3, 2))
        Dim B As String = Conversion.Val("&H" & Mid(HexColor, 5, 2))
        Return Color.FromRgb(R, G, B)
    End Function

#End Region

End Class
