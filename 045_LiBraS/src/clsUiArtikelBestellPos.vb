' Bindable order position that keeps its article as a clsUiArtikel and raises the
' INotifyPropertyChanged event whenever the base logic or the Artikel setter calls
' PropertyChanged.
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiArtikelBestellPos
  Inherits clsArtikelBestellPos
  Implements INotifyPropertyChanged

  Private objArtikel As clsUiArtikel

  Public Overrides Property Artikel() As clsArtikel
    Get
      Return objArtikel
    End Get
    Set(ByVal value As clsArtikel)
      ' The field is typed clsUiArtikel, so with Option Strict off this assignment narrows at run
      ' time. Any clsArtikel that is not a clsUiArtikel throws InvalidCastException.
      objArtikel = value
      PropertyChanged("Artikel")
    End Set
  End Property

  Public Sub New(ByVal _ParentBestVorgang As clsArtikelBestellVorgang, ByVal R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)
    MyBase.New(_ParentBestVorgang, R)
  End Sub

  Public Overrides Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

End Class
