' Shows the rows of an SQL SELECT in a non-modal window titled by the caller and bound to a view
' model built from the statement.
Partial Public Class EvrovanSimpleDataDisplay
    Public Sub New()
        InitializeComponent()

    End Sub

    Public Shared Sub ShowSQLSelect(Titel As String, SQLSelect As String)
        Dim EvrovanSimpleDataDisplayInstance = New EvrovanSimpleDataDisplay()
        Dim ViewModel As New clsEvrovanSimpleDataDisplayModel(SQLSelect)
        EvrovanSimpleDataDisplayInstance.Title = Titel
        EvrovanSimpleDataDisplayInstance.DataContext = ViewModel
        EvrovanSimpleDataDisplayInstance.Show()
    End Sub
End Class
