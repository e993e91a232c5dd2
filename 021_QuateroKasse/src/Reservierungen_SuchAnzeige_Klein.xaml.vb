' Shows reservation search hits in a small grid and keeps the grid's selection in step with two
' dependency properties. MyItemSource hands its collection straight to the grid, and
' SelektierteZeile moves the grid's selected index and scrolls to that row. When the user picks a
' row, the handler writes the index back into SelektierteZeile and passes it to the DataContext's
' objReservierungenGefunden. Because DataContext is typed Object, those members are resolved at
' run time. Key presses go to the same object.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten

Public Class Reservierungen_SuchAnzeige_Klein
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "Nummer"
    Public Property Nummer As Integer
#End Region

#Region "Properties"
    Private Sub PropertySetzen()
    End Sub
#End Region

#Region "Funktionen"
    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        '-- Bei aktiver Zeile in Grid geändert -> Properties setzen
        Dim meinGrid As EvrovanDataGrid = sender
        Dim meineZeile As Integer = meinGrid.SelectedIndex
        ' Writing the index into SelektierteZeile keeps any binding on it in step, and its
        ' callback reapplies the same index to the grid and scrolls that row into view.
        SelektierteZeile = meineZeile ' Änderungen in MyItesSource übernehmen
        Me.PropertySetzen()
        SelektierteZeile = meineZeile
        ' A cleared selection gives -1, which is kept in SelektierteZeile but not passed on as the
        ' current row.
        If meineZeile < 0 Then Exit Sub

        If DataContext IsNot Nothing Then
            DataContext.objReservierungenGefunden.AktuelleZeile = UtilInt.NZ(meineZeile, 0)
        End If

    End Sub

    Private Sub Init()
        ' The registered default is also 0, so this write leaves the effective value unchanged and
        ' the change callback does not run.
        SelektierteZeile = 0
    End Sub

#Region "Konstruktoren und Destruktoren"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Init()
    End Sub

#End Region
#End Region

#Region "Dependency Properties"
    'Wichtig, um im Binding aktuelle Zeile zu setzen
    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = DependencyProperty.Register("MyItemSource", GetType(System.Collections.ObjectModel.ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)), GetType(Reservierungen_SuchAnzeige_Klein), New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf MyItemSourceChangedCallBack)))

    Private Shared Sub MyItemSourceChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim meinKomponente As Reservierungen_SuchAnzeige_Klein = inDependencyObject
        ' Null empties the grid, and the collection object itself becomes the grid's source, so
        ' rows added to it later appear without setting this property again.
        meinKomponente.grdReservierungen_Suchen.ItemsSource = inEventArgs.NewValue
    End Sub

    Public Property MyItemSource() As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow)
        Get
            Return (Me.GetValue(MyItemSourceProperty))
        End Get
        Set(value As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_KundenReservierungen_DatattableRow))
            Me.SetValue(MyItemSourceProperty, value)
        End Set
    End Property

    'Wichtig, um im Binding aktuelle Zeile zu setzen
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(Reservierungen_SuchAnzeige_Klein), New PropertyMetadata(0, New PropertyChangedCallback(AddressOf SelektierteZeileChangedCallBack)))

    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim meinKomponente As Reservierungen_SuchAnzeige_Klein = inDependencyObject
        meinKomponente.grdReservierungen_Suchen.SelectedIndex = inEventArgs.NewValue
        ' With index -1 nothing is selected, so there is no row to scroll to.
        If meinKomponente.grdReservierungen_Suchen.SelectedItem Is Nothing Then Exit Sub
        meinKomponente.grdReservierungen_Suchen.ScrollIntoView(meinKomponente.grdReservierungen_Suchen.SelectedItem)
    End Sub

    Public Property SelektierteZeile() As Integer
        Get
            Return (Me.GetValue(SelektierteZeileProperty))
        End Get
        Set(value As Integer)
            Me.SetValue(SelektierteZeileProperty, value)
        End Set
    End Property
#End Region

#Region "geerbte Funktionen INotifyPropertyChanged"
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the interface event for the given name; the event is private, so outside code can
    ''' subscribe only through INotifyPropertyChanged.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

#Region "Events"
    Private Sub grpReservierungenDaten_KeyDown(sender As Object, e As KeyEventArgs)
        ' Without a DataContext the key press is ignored; otherwise sender and event args are
        ' passed through unchanged, so the receiving handler decides whether to mark the key as
        ' handled.
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objReservierungenGefunden.ReservierungenSucheKeyDown(sender, e)
        End If
    End Sub
#End Region

End Class

Public Class Gutschein_SuchAnzeige_Klein_Vorgänge

End Class
