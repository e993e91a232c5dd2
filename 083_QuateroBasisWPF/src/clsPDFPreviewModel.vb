Imports System.ComponentModel

Public Class clsPDFPreviewModel
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raises the interface event. The event is Private, yet bindings still reach it through
    ''' INotifyPropertyChanged.
    ''' </summary>
    Private Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>Wird ausgelöst wenn sich ein Wert der Klasse ändert.
    ''' Muss das Interface implementieren.</summary>
    ''' <remarks></remarks>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
