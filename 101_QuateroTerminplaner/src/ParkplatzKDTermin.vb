''' <summary>
''' A due customer-service entry dragged from tpParkplatzKD onto the planner: Sort is the row's id,
''' the drop target (ParkplatzProvider.ParkKDTerminVerarbeiten) reads the other fields.
''' </summary>
Public Class ParkplatzKDTermin
    Public Property Sort As Integer
    Public Property Beschreibung As String
    Public Property KundenNr As Integer
    Public Property FälligkeitsID As Integer
    Public Property PlanDauer As Double

    Public Sub New(Sort As Integer)
        Me.Sort = Sort
    End Sub
End Class
