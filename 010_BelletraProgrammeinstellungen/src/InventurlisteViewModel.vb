''' <summary>
''' View model holding a single inventory setting, BruttoVK_Inventur. Its setter compares against
''' the backing field and calls SetAndNotify only when the value differs.
''' </summary>
Public Class InventurlisteViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    Private _BruttoVK_Inventur As Boolean
    Public Property BruttoVK_Inventur As Boolean
        Get
            Return _BruttoVK_Inventur
        End Get
        Set(value As Boolean)
            If Equals(_BruttoVK_Inventur, value) = False Then
                SetAndNotify(_BruttoVK_Inventur, value, Function() BruttoVK_Inventur)
            End If
        End Set
    End Property

End Class
