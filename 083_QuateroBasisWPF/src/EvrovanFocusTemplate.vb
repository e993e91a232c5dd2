' Builds, once per instance, a Button style whose data trigger watches the styled button's own
' IsFocused and paints its background with a fixed RGB brush while the button is focused. The
' constructor stores the style through FocusedButton, whose setter raises the change notification,
' so views bound to that property also receive any style assigned later.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Public Class EvrovanFocusTemplate

    Implements System.ComponentModel.INotifyPropertyChanged

    Private stFocusedButton

    Public Property FocusedButton As Style
        Get
            Return stFocusedButton
        End Get
        Set(value As Style)
            stFocusedButton = value
            PropertyChanged("FocusedButton")
        End Set
    End Property
    Sub New()
        DefineFocusedButton()
    End Sub

    Private Sub DefineFocusedButton()
        Dim ButtonStyle As New Style()
        Dim trg As New DataTrigger()
        Dim objSetter As New Setter()
        Dim bind As New System.Windows.Data.Binding()

        objSetter.Property = Control.BackgroundProperty
        objSetter.Value = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(182, 225, 252))
        trg.Setters.Add(objSetter)

        ' RelativeSource Self binds to the button wearing the style, not to its DataContext, so no
        ' view-model property is needed for the trigger.
        bind.RelativeSource = New RelativeSource(RelativeSourceMode.Self)
        bind.Path = New PropertyPath("IsFocused")
        trg.Binding = bind
        trg.Value = True
        ButtonStyle.TargetType = GetType(Button)
        ButtonStyle.Triggers.Add(trg)
        FocusedButton = ButtonStyle
    End Sub

#Region "interface"
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(N As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(N))
    End Sub
#End Region 'interface

End Class
