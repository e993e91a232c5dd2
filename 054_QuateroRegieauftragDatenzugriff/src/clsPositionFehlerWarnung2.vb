' Holds one message text and a bindable list of the item positions it refers to. Setting the text
' raises PropertyChanged through the interface, so bound views refresh. The list itself is an
' ObservableCollection and reports its own adds and removes.
Imports Quatero.Basis.evrovanProjektauftrag
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class clsPositionFehlerWarnung2
    Implements INotifyPropertyChanged

    Private strMeldungstext As String
    Private objKonfliktPositionen As New ObservableCollection(Of clsKleinteilElementeEntity)

    Public Property Meldungstext As String
        Set(value As String)
            strMeldungstext = value
            ' Raised on every assignment, including from the constructors, before anyone can have
            ' subscribed.
            PropertyChanged("Meldungstext")

        End Set
        Get
            Return strMeldungstext
        End Get
    End Property

    Public ReadOnly Property KonfliktPositionen() As ObservableCollection(Of clsKleinteilElementeEntity)
        Get
            Return objKonfliktPositionen
        End Get
    End Property

    Public Sub New(ByVal MeldungsText As String)
        Me.Meldungstext = MeldungsText
    End Sub
    Public Sub New(ByVal MeldungsText As String, ByVal KonfliktPos As clsKleinteilElementeEntity)

        Me.Meldungstext = MeldungsText

        ' This overload starts the conflict list with exactly one position. More can be added
        ' later through KonfliktPositionen.
        KonfliktPositionen.Add(KonfliktPos)

    End Sub

#Region "PropertyChanged"
    ''' <summary>
    ''' The event is Private, so listeners can reach it only through the INotifyPropertyChanged
    ''' interface.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region


End Class
