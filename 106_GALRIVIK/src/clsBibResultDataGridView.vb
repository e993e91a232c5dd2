''' <summary>
''' A DataGridView subclass that adds nothing beyond calling the base constructor.
''' </summary>
Public Class clsBibResultDataGridView
    Inherits DataGridView

    Public Sub New()
        MyBase.New()
    End Sub

End Class
