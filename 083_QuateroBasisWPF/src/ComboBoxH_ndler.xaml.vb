' A user control whose inner combo box lists dealers from clsHändler, with an "Alle" entry first.
' The constructor builds the XAML tree, makes the control its own DataContext so XAML bindings
' reach colHaendler, then runs Init, which fetches the collection and hands it to cboHaendler.
' Setting colHaendler raises PropertyChanged so bound views can refresh.
Imports System.Windows

Public Class ComboBoxHändler
    Implements ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' Registered with an empty string default; the change callback only writes a debug line.
    ''' </summary>
    Public Shared ReadOnly NummerProperty As DependencyProperty = DependencyProperty.Register("Nummer", GetType(String), GetType(ComboBoxHändler),
     New PropertyMetadata(String.Empty, New PropertyChangedCallback(AddressOf NummerChanged)))

    Private Shared Sub NummerChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Debug.Print("NummerChanged ausgelöst")
    End Sub
#Region "Properties"
    Public Property Nummer() As Integer
        Get
            Return GetValue(NummerProperty)
        End Get
        Set(ByVal value As Integer)
            SetValue(NummerProperty, value)
        End Set
    End Property

    Public Property colHaendler As Microsoft.VisualBasic.Collection
        Get
            Return m_colHaendler
        End Get
        Set(value As Microsoft.VisualBasic.Collection)
            m_colHaendler = value
            PropertyChanged("colHaendler")
        End Set
    End Property
    Private m_colHaendler As Collection
#End Region
#Region "Funktionen"
    Private Sub Init()
        ' ItemsSource für die Combobox bereitstellen.

        If ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
            Exit Sub
        End If
        Dim Haendler As New clsHändler
        Me.colHaendler = Haendler.GetCollection_ComboBox
        Me.cboHaendler.ItemsSource = Me.colHaendler

    End Sub
#End Region

    Public Sub New()
        InitializeComponent()
        Me.DataContext = Me
        ' Must follow InitializeComponent, because Init assigns to cboHaendler, which exists only
        ' once the XAML tree is built.
        Init()
    End Sub
    Private Event CallPropertyChanged As ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    'WICHTIG!!! Zugriff frei !!!
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
