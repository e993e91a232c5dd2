''' <summary>
''' Typed list of KDPosition objects passed between the provider methods.
''' </summary>
Public Class KDPositionCollection
	Inherits List(Of KDPosition)

End Class
