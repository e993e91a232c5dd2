''' <summary>
''' Pairs a display header with an arbitrary data object; subclasses in the same assembly may
''' replace strHeader after construction.
''' </summary>
Public Class clsEvrovanZwischenablageItem

	ReadOnly Property Data As Object
	Friend strHeader As String

	ReadOnly Property Header As String
		Get
			Return strHeader
		End Get
	End Property

	Sub New(AHeader As String, ADataObjekt As Object)
		strHeader = AHeader
		_Data = ADataObjekt
	End Sub

End Class
