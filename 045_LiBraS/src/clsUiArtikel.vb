' Wraps clsArtikel around an article row and routes the base class's overridable PropertyChanged
' calls into the INotifyPropertyChanged event, so WPF bindings see changes made by the base logic.
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiArtikel
  Inherits clsArtikel
  Implements INotifyPropertyChanged

  Public Sub New(ByVal R As tblArtikel.ArtikelRow)
    MyBase.New(R)
  End Sub

  Public Overrides Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


End Class
