' Bindable remission position that turns the base class's overridable PropertyChanged calls into
' the INotifyPropertyChanged event for WPF bindings.
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiRemissionPos
  Inherits clsRemissionPos
  Implements INotifyPropertyChanged

  Public Overrides Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

End Class
