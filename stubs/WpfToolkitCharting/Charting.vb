' STAND-IN: the WPF Toolkit's Chart and LineSeries, a control suite that can't be had here.
' Called members only. The chart holds its series; a line series holds its points' source and
' the paths of their X and Y values, and draws nothing.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup

Namespace Global.System.Windows.Controls.DataVisualization.Charting

    <ContentProperty("Series")>
    Public Class Chart
        Inherits Control

        Public ReadOnly Property Series As New Collection(Of LineSeries)
        Public Property Title As Object
    End Class

    Public Class LineSeries
        Inherits Control

        Public Property ItemsSource As IEnumerable
        Public Property IndependentValuePath As String
        Public Property DependentValuePath As String
        Public Property Title As Object
    End Class

End Namespace
