' Describes one error or warning for a position: a message text plus an observable list of the
' element entities involved, meant for data binding. Setting Meldungstext raises PropertyChanged
' so bound views refresh. The list is created once and only its contents change, so its own
' changes come from the collection's notifications.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsPositionFehlerWarnung
    Implements INotifyPropertyChanged

#Region " Members"

    Private strMeldungstext As String
    ''' <summary>
    ''' Created at declaration, so the list already exists when the second constructor adds to it.
    ''' </summary>
    Private objKonfliktPositionen As New ObservableCollection(Of clsKleinteilElementeEntity)

#End Region

#Region " Properties"

    Public Property Meldungstext() As String
        Get
            Return strMeldungstext
        End Get
        Set(ByVal value As String)
            strMeldungstext = value
            ' Raised on every assignment, even when the value is unchanged.
            PropertyChanged("Meldungstext")
        End Set
    End Property

    Public ReadOnly Property KonfliktPositionen() As ObservableCollection(Of clsKleinteilElementeEntity)
        Get
            Return objKonfliktPositionen
        End Get
    End Property

#End Region
    Public Sub New(ByVal MeldungsText As String)
        Meldungstext = MeldungsText
    End Sub

    Public Sub New(ByVal MeldungsText As String, ByVal KonfliktPos As clsKleinteilElementeEntity)
        Meldungstext = MeldungsText
        ' The entity is added as given, without a check for Nothing.
        KonfliktPositionen.Add(KonfliktPos)
    End Sub


#Region " INotifyPropertyChanged Implementation"

    ''' <summary>
    ''' Private event under another name, so outside code reaches it only through
    ''' INotifyPropertyChanged; the PropertyChanged helper raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region


End Class
