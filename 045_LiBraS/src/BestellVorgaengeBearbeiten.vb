' Holds the ordering processes for a WPF view and exposes them twice: as the raw collection and as
' the default ICollectionView that CollectionViewSource returns for that collection. The view is
' taken from the collection in a field initializer. The collection field is declared first, so it
' already exists when the view is built. Property setters raise no change notification themselves;
' callers announce changes through the public PropertyChanged method.
Imports System.ComponentModel
Imports System.Windows.Data
Imports LiBraS.Artikel

Public Class BestellVorgaengeBearbeiten : Implements INotifyPropertyChanged

    'Zwischenspeicher, um die offenen Bestellvorgäng zu laden
    Private objBestVorgänge As New clsUiArtikelBestellVorgangCollection


    ''' <summary>
    ''' Property zur Verknüpfung mit der View
    ''' </summary>
    Private WithEvents objBestellVorgängeView As ICollectionView = CollectionViewSource.GetDefaultView(objBestVorgänge)


    Private cmdNeuenVorgangAnlegen As UiDelegateCommand
    Private cmdVorgangArchivieren As UiDelegateCommand
    Private cmdVorgangLöschen As UiDelegateCommand
    Private cmdVorgangBestellen As UiDelegateCommand
    Private cmdVorgangWareneingang As UiDelegateCommand


    ''' <summary>
    ''' Assigning a new collection here leaves the view in Bestellvorgaenge unchanged. That view
    ''' still wraps the collection it was first built from.
    ''' </summary>
    Public Property BestellVorgänge() As clsUiArtikelBestellVorgangCollection
        Get
            Return objBestVorgänge
        End Get
        Set(value As clsUiArtikelBestellVorgangCollection)
            objBestVorgänge = value
        End Set
    End Property

    Public Property Bestellvorgaenge() As ICollectionView
        Get
            Return objBestellVorgängeView
        End Get
        Set(value As ICollectionView)
            objBestellVorgängeView = value
        End Set
    End Property

#Region "Event-Aufrufe"

    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Aufruf des Property-Changed-Events
    ''' </summary>
    ''' <param name="Name"> Übergabewert für die auszulösende Eigenschaft </param>
    Public Sub PropertyChanged(ByVal Name As String)
        ' Bindings to the named property re-read it; in WPF an empty name refreshes every
        ' property.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region


#Region "New"

    Public Sub New()

    End Sub
#End Region

End Class
