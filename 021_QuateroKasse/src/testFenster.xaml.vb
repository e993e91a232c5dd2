' Shows a WPF window that binds to its own date-range properties, each raising a change
' notification on every set. The constructor builds program defaults from the command-line
' arguments and the current user before creating the UI. A button click then prints both dates to
' the debug output.
Imports System.ComponentModel
Imports System.Windows
''' <summary>
''' Interaktionslogik für TestFenster.xaml
''' </summary>
Public Class testFenster
    Inherits Window
    Implements INotifyPropertyChanged

    Private m_VonDatum As Date
    Private m_BisDatum As Date
    Private m_NurHeute As Boolean
    Private m_Zeitraum As Daten.Vorgabewerte.eZeitraum

    Property NurHeute As Boolean
        Get
            Return m_NurHeute
        End Get

        Set(ByVal value As Boolean)
            m_NurHeute = value
            PropertyChanged("NurHeute")
        End Set

    End Property

    Property VonDatum As Date
        Get
            Return m_VonDatum
        End Get
        Set(ByVal value As Date)
            m_VonDatum = value
            PropertyChanged("VonDatum")
        End Set
    End Property

    Property BisDatum As Date
        Get
            Return m_BisDatum
        End Get
        Set(ByVal value As Date)
            m_BisDatum = value
            PropertyChanged("BisDatum")
        End Set
    End Property

    Property Zeitraum As Quatero.Kasse.Daten.Vorgabewerte.eZeitraum
        Get
            Return m_Zeitraum
        End Get
        Set(value As Quatero.Kasse.Daten.Vorgabewerte.eZeitraum)
            m_Zeitraum = value
            PropertyChanged("Zeitraum")
        End Set
    End Property


    ''' <summary>
    ''' The event carries a different name because the helper sub below owns the name
    ''' PropertyChanged, yet bindings still find it through the interface.
    ''' </summary>
    Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Friend Shadows Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Sub New()

        Dim vorgaben As New Quatero.Basis.ProgInit(System.Environment.GetCommandLineArgs())
        System.Windows.Forms.Application.EnableVisualStyles()
        ' Init must run before CurrentUserID is read on the next line.
        vorgaben.Init()
        Quatero.Basis.ZugriffRecht.CurrentUserId = vorgaben.CurrentUserID

        InitializeComponent()
        ' Binding the window to itself lets the XAML bindings resolve against these properties.
        DataContext = Me
        NurHeute = False
        ' The integer is implicitly converted to the enum type.
        Zeitraum = 1
    End Sub

    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        ' ToShortDateString formats with the current culture.
        Debug.Print(VonDatum.ToShortDateString())
        Debug.Print(BisDatum.ToShortDateString())
    End Sub
End Class
