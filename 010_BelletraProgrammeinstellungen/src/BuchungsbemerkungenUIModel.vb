' Holds one booking reason as a bindable list item; Buchungsgrund is tagged as the primary-key
' data field of at most 50 characters, and its setter notifies only when the value actually
' differs.
Imports Quatero.Basis.WPF

Public Class BuchungsbemerkungenUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of BuchungsbemerkungenUIModel)
End Class

Public Class BuchungsbemerkungenUIModel
    Inherits EvrovanUIModelBase
    Private _Buchungsgrund As String

    <EvrovanUIModel(DataField:="Buchungsgrund", PrimaryKey:=True, MaxStringLength:=50)>
    Public Property Buchungsgrund As String
        Get
            Return _Buchungsgrund
        End Get
        Set
            If Not Object.Equals(_Buchungsgrund, Value) Then
                SetAndNotify(_Buchungsgrund, Value, Function() Me.Buchungsgrund)
            End If
        End Set
    End Property
End Class
