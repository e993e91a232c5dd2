''' <summary>
''' Lets callers ask a form to show its Aufträge, optionally reloading them, and check whether it is
''' visible.
''' </summary>
Public Interface IAuftragDetailsCallForm
    Sub ShowAufträge(ByVal NeuLaden As Boolean)

    ReadOnly Property IsVisible() As Boolean
End Interface
