' Shows customer reservations in the grid grdReservierungen_Suchen and lets the owner drive the
' grid through two dependency properties. MyItemSource passes an observable collection of
' reservation rows straight to the grid's ItemsSource. SelektierteZeile selects a row by index and
' scrolls it into view. Both act only through their change callbacks, so the grid follows the
' properties whenever code or a binding sets them.
Imports System.Windows
Imports System.Windows.Controls
Public Class Offen_KundenReservierungen
    Implements System.ComponentModel.INotifyPropertyChanged

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the INotifyPropertyChanged event, which is declared privately as CallPropertyChanged,
    ''' for the given property name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub


    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty =
      DependencyProperty.Register("MyItemSource", GetType(System.Collections.ObjectModel.ObservableCollection(Of Quatero.Kasse.Daten.clsDaten_KundenReservierungen_DatattableRow)), GetType(Offen_KundenReservierungen), New PropertyMetadata(Nothing, AddressOf MyItemSourceChangedCallBack))
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty =
    DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(Offen_KundenReservierungen), New PropertyMetadata(0, AddressOf SelektierteZeileChangedCallBack))


    ''' <summary>
    ''' The grid receives the same collection reference, so rows added to or removed from the
    ''' ObservableCollection appear without setting the property again. Setting Nothing empties the
    ''' grid.
    ''' </summary>
    Private Shared Sub MyItemSourceChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim d As Offen_KundenReservierungen = inDependencyObject
        d.grdReservierungen_Suchen.ItemsSource = inEventArgs.NewValue
    End Sub

    Public Property MyItemSource() As System.Collections.ObjectModel.ObservableCollection(Of Quatero.Kasse.Daten.clsDaten_KundenReservierungen_DatattableRow)
        Get
            Return GetValue(MyItemSourceProperty)

        End Get
        Set(ByVal value As System.Collections.ObjectModel.ObservableCollection(Of Quatero.Kasse.Daten.clsDaten_KundenReservierungen_DatattableRow))
            SetValue(MyItemSourceProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The new index becomes the grid's SelectedIndex. An index with no row, such as -1, leaves
    ''' SelectedItem Nothing, so no scrolling happens. With 5 rows, setting 2 selects the third row
    ''' and brings it into view.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim d As Offen_KundenReservierungen = inDependencyObject
        d.grdReservierungen_Suchen.SelectedIndex = inEventArgs.NewValue
        If d.grdReservierungen_Suchen.SelectedItem IsNot Nothing Then
            d.grdReservierungen_Suchen.ScrollIntoView(d.grdReservierungen_Suchen.SelectedItem)
        End If
    End Sub
    Public Property SelektierteZeile() As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property
    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)

    End Sub
    Private Sub Init()
        ' 0 is already the registered default, so this assignment does not run
        ' SelektierteZeileChangedCallBack.
        SelektierteZeile = 0

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub
End Class
