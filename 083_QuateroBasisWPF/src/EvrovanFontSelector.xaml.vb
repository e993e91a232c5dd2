' Code-behind of a font selection control that exposes the chosen font name, size and style as
' dependency properties with defaults, so they can be bound from outside. Each CLR wrapper stores
' through SetValue and then raises PropertyChanged by hand. The constructor takes its markup from
' a component resource path instead of the generated one.
Imports System.ComponentModel
Imports System.Windows

Partial Public Class EvrovanFontSelector
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Fett stands for bold and Kursiv for italic; Normal is the first member, so its value is 0,
    ''' the same number as the SelectedFontStyle default.
    ''' </summary>
    Enum FontStyleOption
        Normal
        Fett
        Kursiv
        Fett_Kursiv
    End Enum

    Public Sub New()

        ' Setting _contentLoaded first makes the generated InitializeComponent return without
        ' loading its own XAML, so the view comes only from the LoadViewFromUri call below.
        _contentLoaded = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.LoadViewFromUri("/Quatero.Basis.WPF;component/controls/sykafontselector.xaml")
    End Sub

    Public Shared ReadOnly SelectedFontNameProperty As DependencyProperty =
       DependencyProperty.Register("SelectedFontName",
       GetType(String), GetType(EvrovanFontSelector),
       New PropertyMetadata("Microsoft Sans Serif"))

    Public Shared ReadOnly SelectedFontSizeProperty As DependencyProperty =
           DependencyProperty.Register("SelectedFontSize",
           GetType(String), GetType(EvrovanFontSelector),
           New PropertyMetadata("9"))

    ''' <summary>
    ''' Typed Object, so the default is the Integer 0 rather than a FontStyleOption value.
    ''' </summary>
    Public Shared ReadOnly SelectedFontStyleProperty As DependencyProperty =
           DependencyProperty.Register("SelectedFontStyle",
           GetType(Object), GetType(EvrovanFontSelector),
           New PropertyMetadata(0))

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Property SelectedFontName As String
        Get
            Return GetValue(SelectedFontNameProperty)
        End Get
        Set(ByVal value As String)
            SetValue(SelectedFontNameProperty, value)
            ' Bindings and XAML set the dependency property directly and bypass this setter, so
            ' the event fires only when code assigns the CLR property.
            PropertyChanged("SelectedFontName")
        End Set
    End Property

    Public Property SelectedFontSize As String
        Get
            Return GetValue(SelectedFontSizeProperty)
        End Get
        Set(ByVal value As String)
            SetValue(SelectedFontSizeProperty, value)
            PropertyChanged("SelectedFontSize")
        End Set
    End Property

    Public Property SelectedFontStyle As Object
        Get
            Return GetValue(SelectedFontStyleProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(SelectedFontStyleProperty, value)
            PropertyChanged("SelectedFontStyle")
        End Set
    End Property

    ''' <summary>
    ''' Raises the private event that implements INotifyPropertyChanged, with the property name as
    ''' given by the caller.
    ''' </summary>
    Protected Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


End Class
