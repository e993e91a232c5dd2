' Dialog for entering a number and choosing how it is applied: as an absolute value, or by adding,
' multiplying or dividing. The nested model keeps the four mode flags mutually exclusive. Each
' setter clears the other three when it is set to True, and raises change notifications for
' binding. Operator keys typed in the input box switch the mode through the model instead of
' inserting the character, so the DataContext must be a clsMultiArtWahlModel before the box gets
' key input.
Imports System.ComponentModel
Imports System.Windows

Public Class frmMultiArtWahl
  ''' <summary>
  ''' Closes without setting DialogResult, so a ShowDialog call on this window returns False.
  ''' </summary>
  Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    Me.Close()
  End Sub

  Private Sub frmMultiArtWahl_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
    ' Focus goes to the input box on load, so the operator keys handled below work at once.
    Eingabefeld.Focus()
  End Sub

  Public Class clsMultiArtWahlModel
    Implements INotifyPropertyChanged

    Public ReadOnly Property CmdOk As New UiDelegateCommand(AddressOf Exec_CmdOk)
    Public Property KeineAenderung As Boolean = False

    Private dblEingabeWert As Double = 1

    Public Property EingabeWert As Double
      Get
        Return dblEingabeWert
      End Get
      Set(value As Double)
        dblEingabeWert = value
        PropertyChanged("EingabeWert")
      End Set
    End Property

    Private Function Exec_CmdOk(ByVal obj As Object) As Boolean
      KeineAenderung = False
      Return True
    End Function

    Private blnAbsolutwert As Boolean = True

    Public Property Absolutwert As Boolean
      Get
        Return blnAbsolutwert
      End Get
      Set(value As Boolean)
        blnAbsolutwert = value
        ' The other flags are cleared through their setters with False, so those calls don't
        ' cascade further and no recursion arises; e.g. Absolutwert = True raises change events
        ' for Multiplizieren, Dividieren and Addieren before its own.
        If blnAbsolutwert = True Then
          Multiplizieren = False
          Dividieren = False
          Addieren = False
        End If
        PropertyChanged("Absolutwert")
      End Set
    End Property

    Private blnMultiplizieren As Boolean = True

    Public Property Multiplizieren As Boolean
      Get
        Return blnMultiplizieren
      End Get
      Set(value As Boolean)
        blnMultiplizieren = value
        If blnMultiplizieren = True Then
          Absolutwert = False
          Dividieren = False
          Addieren = False
        End If
        PropertyChanged("Multiplizieren")
      End Set
    End Property

    Private blnDividieren As Boolean = True

    Public Property Dividieren As Boolean
      Get
        Return blnDividieren
      End Get
      Set(value As Boolean)
        blnDividieren = value
        If blnDividieren = True Then
          Multiplizieren = False
          Absolutwert = False
          Addieren = False
        End If
        PropertyChanged("Dividieren")
      End Set
    End Property

    Private blnAddieren As Boolean = True

    Public Property Addieren As Boolean
      Get
        Return blnAddieren
      End Get
      Set(value As Boolean)
        blnAddieren = value
        If blnAddieren = True Then
          Multiplizieren = False
          Dividieren = False
          Absolutwert = False
        End If
        PropertyChanged("Addieren")
      End Set
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
      ' Raises the interface event; the name passed must match the property exactly for bindings
      ' to refresh.
      RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
  End Class

  Private Sub Eingabefeld_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Eingabefeld.PreviewKeyDown
    ' With no model as DataContext, the branches below fail on Nothing.
    Dim ViewModel As clsMultiArtWahlModel = Me.DataContext
    ' Numpad plus or minus, OemPlus without Shift, or OemMinus select Addieren; e.Handled keeps
    ' the keystroke out of the text box.
    If (e.Key = System.Windows.Input.Key.Add) OrElse _
       (e.Key = System.Windows.Input.Key.Subtract) OrElse _
       (e.Key = System.Windows.Input.Key.OemPlus AndAlso Not System.Windows.Input.Keyboard.IsKeyDown(Input.Key.LeftShift) AndAlso Not System.Windows.Input.Keyboard.IsKeyDown(Input.Key.RightShift)) OrElse _
       (e.Key = System.Windows.Input.Key.OemMinus) Then
      ViewModel.Addieren = True
      e.Handled = True
    ElseIf (e.Key = System.Windows.Input.Key.Multiply) OrElse _
      (e.Key = System.Windows.Input.Key.OemPlus AndAlso (System.Windows.Input.Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse System.Windows.Input.Keyboard.IsKeyDown(Input.Key.RightShift))) Then
      ' Reached by numpad multiply or Shift with OemPlus.
      ViewModel.Multiplizieren = True
      e.Handled = True
    ElseIf (e.Key = System.Windows.Input.Key.Divide) OrElse _
        (e.Key = System.Windows.Input.Key.D7 AndAlso (System.Windows.Input.Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse System.Windows.Input.Keyboard.IsKeyDown(Input.Key.RightShift))) Then
      ' Reached by numpad divide or Shift with D7.
      ViewModel.Dividieren = True
      e.Handled = True
    ElseIf (e.Key = System.Windows.Input.Key.D0 AndAlso (System.Windows.Input.Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse System.Windows.Input.Keyboard.IsKeyDown(Input.Key.RightShift))) Then
      ' Shift with D0 selects the absolute value; any other key goes on as normal text input.
      ViewModel.Absolutwert = True
      e.Handled = True
    End If

  End Sub

End Class
