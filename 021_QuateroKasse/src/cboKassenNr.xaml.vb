' A WPF control for choosing a cash register number from the list supplied by the global defaults.
' The number, an enabled switch and a changed flag are dependency properties so the host can bind
' to them. The list is a plain property that raises PropertyChanged. The changed flag is cleared
' once the list is loaded during construction and set again by the selection handler, so the host
' can tell whether the user picked a different number.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Kasse.Daten

''' <summary>
''' Interaktionslogik für cboKassenNr.xaml
''' </summary>
Partial Public Class cboKassenNr
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The default number is 1. The wrapper raises no PropertyChanged of its own, so bindings rely
    ''' on the dependency property's own change notification.
    ''' </summary>
    Public Shared ReadOnly KassenNrProperty As DependencyProperty = _
    DependencyProperty.Register("KassenNr", _
                                GetType(Integer), GetType(cboKassenNr), _
                                New PropertyMetadata(1, New PropertyChangedCallback(AddressOf KassenNrChanged)))
    Private Shared Sub KassenNrChanged(ByVal d As DependencyObject, _
                                       ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("KassenNrDefaultProperty ausgelöst")
    End Sub
    Public Property KassenNr As Integer
        Get
            Return GetValue(KassenNrProperty)
        End Get
        Set(value As Integer)
            SetValue(KassenNrProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The registered default is True, but Init clears it, so after construction it reads False
    ''' until the selection changes.
    ''' </summary>
    Public Shared ReadOnly KassenNr_GeändertProperty As DependencyProperty = _
        DependencyProperty.Register("KassenNr_Geändert", _
                                    GetType(Boolean), GetType(cboKassenNr), _
                                    New PropertyMetadata(True, _
                                                         New PropertyChangedCallback(AddressOf KassenNr_GeändertChanged)))
    Private Shared Sub KassenNr_GeändertChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("KassenNrDefaultProperty ausgelöst")
    End Sub

    Public Property KassenNr_Geändert As Boolean
        Get
            Return GetValue(KassenNr_GeändertProperty)
        End Get
        Set(value As Boolean)
            SetValue(KassenNr_GeändertProperty, value)
        End Set
    End Property

    Public Shared ReadOnly KassenNrEnabledProperty As DependencyProperty = _
        DependencyProperty.Register("KassenNrEnabled", _
                                    GetType(Boolean), GetType(cboKassenNr), _
                                    New PropertyMetadata(True, New PropertyChangedCallback(AddressOf KassenNrEnabledChanged)))
    Private Shared Sub KassenNrEnabledChanged(ByVal d As DependencyObject, _
                                              ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("KassenNrEnabled ausgelöst")
    End Sub
    Public Property KassenNrEnabled As Boolean
        Get
            Return GetValue(KassenNrEnabledProperty)
        End Get
        Set(value As Boolean)
            SetValue(KassenNrEnabledProperty, value)
            PropertyChanged("KassenNrEnabled")
        End Set
    End Property

    Public Property colKassenNr As Collection
        Get
            Return m_colKassenNr
        End Get
        Set(ByVal value As Collection)
            m_colKassenNr = value
            PropertyChanged("colKassenNr")
        End Set
    End Property
    Private m_colKassenNr As Collection

    ''' <summary>
    ''' The flag is cleared after the list is assigned, so the control starts out reporting no
    ''' change.
    ''' </summary>
    Private Sub Init()
        colKassenNr = Daten.VorgabenVerwalten.globalVorgaben.GetKassenCollection
        KassenNr_Geändert = False
    End Sub

    ''' <summary>
    ''' The control is its own data context so its XAML binds to these properties. KassenNrEnabled
    ''' is set explicitly to True, the same value as its registered default.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.DataContext = Me

        KassenNrEnabled = True
        Init()
    End Sub

    ' Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Marks that the selection changed. Nothing in this class clears the flag after construction,
    ''' so it stays True until the host sets it back.
    ''' </summary>
    Private Sub cboKasseNr_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        KassenNr_Geändert = True
    End Sub
End Class
