' STAND-IN: the Windows Forms chart control (System.Windows.Forms.DataVisualization), which Mono has only as
' an unfinished copy that throws NotImplementedException as soon as a chart area is added. Called members
' only: the chart holds its areas, legends and series; DataBind takes each series' points from the data
' source (X from XValueMember, Y from YValueMembers) and the chart draws them as plain columns.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New NamedCollection(Of Series)
        Public Property DataSource As Object

        ''' <summary>Fills every series that names its members with one point per row of the data source.</summary>
        Public Sub DataBind()
            Dim zeilen = If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), TryCast(DataSource, IEnumerable))
            For Each s In Series
                If String.IsNullOrEmpty(s.YValueMembers) OrElse zeilen Is Nothing Then Continue For
                s.Points.Clear()
                For Each zeile In zeilen
                    Dim feld = Function(name As String) TypeDescriptor.GetProperties(zeile)(name).GetValue(zeile)
                    s.Points.Add(New DataPoint With {.AxisLabel = If(String.IsNullOrEmpty(s.XValueMember), "", CStr(feld(s.XValueMember))),
                                                     .YValues = {Convert.ToDouble(feld(s.YValueMembers))}})
                Next
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim punkte = Series.SelectMany(Function(s) s.Points).ToList()
            If punkte.Count = 0 Then Return
            Dim hoechster = Math.Max(punkte.Max(Function(p) p.YValues(0)), 1)
            Dim breite = ClientSize.Width \ punkte.Count
            For i = 0 To punkte.Count - 1
                Dim hoehe = CInt((ClientSize.Height - 16) * Math.Max(punkte(i).YValues(0), 0) / hoechster)
                e.Graphics.FillRectangle(Brushes.SteelBlue, i * breite + 2, ClientSize.Height - 16 - hoehe, breite - 4, hoehe)
                e.Graphics.DrawString(punkte(i).AxisLabel, Font, Brushes.Black, i * breite + 2, ClientSize.Height - 15)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The chart's areas, legends and series, found by their name.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.First(Function(x) x.Name = name)
            End Get
        End Property
    End Class

    Public MustInherit Class ChartNamedElement
        Public Property Name As String
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public Property ChartArea As String
        Public Property Legend As String
        Public Property XValueMember As String
        Public Property YValueMembers As String
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

End Namespace
