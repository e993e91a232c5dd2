''' <summary>
''' The planner's calendar grid on tpMain: a DataGridView that draws with double buffering, since
''' tpKalender paints the appointments over its cells on every Paint and mouse move.
''' </summary>
Public Class ctlDataGridViewKalender
    Inherits DataGridView

    Public Sub New()
        Me.DoubleBuffered = True
    End Sub
End Class
