''' <summary>
''' Pairs a display header with any data object and raises PropertyChanged on request. Both values
''' are set once in the constructor.
''' </summary>
Public Class clsEvrovanZwischenablageItem
	Implements System.ComponentModel.INotifyPropertyChanged
	Public ReadOnly Property Data() As Object
	''' <summary>
	''' Friend, so code in the same assembly can change the header after construction; nothing here
	''' raises a change for it, so that code must call PropertyChanged("Header") for bound views to
	''' refresh.
	''' </summary>
	Friend strHeader As String

	''' <summary>
	''' Private event implementing the interface event: listeners subscribe through
	''' INotifyPropertyChanged, and only PropertyChanged(N) raises it.
	''' </summary>
	Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Public, so other code can announce a change by name; N should match a property such as
	''' Header.
	''' </summary>
	Public Sub PropertyChanged(ByVal N As String)
		RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(N))
	End Sub

	Public ReadOnly Property Header() As String
		Get
			Return strHeader
		End Get
	End Property


	Public Sub New(ByVal AHeader As String, ByVal ADataObjekt As Object)
		strHeader = AHeader
		Data = ADataObjekt
	End Sub


End Class
