''' <summary>
''' Holds no state or behaviour; its constructor only calls the base constructor.
''' </summary>
Public Class NavigatorControlBelletraViewModel

    Public Sub New()
        MyBase.New()
    End Sub

End Class
