' Hosts a grid of clsDaten_Gutscheine_Historie_Row items and keeps it in step with two dependency
' properties. MyItemSource is passed straight to the grid's ItemsSource, and SelektierteZeile
' drives the grid's selected index. Selection changes made in the grid flow back into
' SelektierteZeile and into the DataContext's objGutscheinGefunden. Key and mouse events are
' forwarded to the DataContext through late-bound calls, and each handler does nothing while
' DataContext is Nothing.
Imports System.Collections.ObjectModel
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Imports Quatero.Basis.WPF
Imports belleTra.POS
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentypen


Public Class Gutschein_SuchAnzeige_Klein
    Inherits UserControl
    Implements INotifyPropertyChanged

#Region " PropertyChandgeClasse Implementation "
    ''' <summary>
    ''' Kept private so that listeners receive notifications only through the PropertyChanged method
    ''' below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

    End Sub


    ''' <summary>
    ''' Only Escape is acted on, and it ends the search. The event is not marked handled, so every
    ''' key still reaches the text box.
    ''' </summary>
    Private Sub tbxSuchBegriff_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        If Not IsNothing(DataContext) Then
            If e.Key = Key.Escape Then
                DataContext.objGutscheinGefunden.GutscheinSuchenEnde()
            End If
        End If
    End Sub

    ''' <summary>
    ''' WPF bindings call SetValue directly and skip this wrapper, so the grid update lives in the
    ''' change callback rather than in Set.
    ''' </summary>
    Public Property MyItemSource As ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)
        Get
            Return DirectCast(GetValue(MyItemSourceProperty), ObservableCollection(Of clsDaten_Gutscheine_Historie_Row))
        End Get

        Set(value As ObservableCollection(Of clsDaten_Gutscheine_Historie_Row))
            SetValue(MyItemSourceProperty, value)
        End Set
    End Property

    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = DependencyProperty.Register("MyItemSource", GetType(ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)), GetType(Gutschein_SuchAnzeige_Klein), New PropertyMetadata(Nothing, AddressOf MyItemSourceChangedCallBack))
    ''' <summary>
    ''' Fires only when the value actually changes. A new Nothing value clears the grid.
    ''' </summary>
    Private Shared Sub MyItemSourceChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)


        Dim c As Gutschein_SuchAnzeige_Klein = CType(inDependencyObject, Gutschein_SuchAnzeige_Klein)

        c.grdGutschein.ItemsSource = CType(inEventArgs.NewValue, IEnumerable)

    End Sub


    Public Property SelektierteZeile As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get

        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The metadata default is 1, but Init sets 0 during construction, so the effective starting
    ''' value is 0.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(Gutschein_SuchAnzeige_Klein), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))
    ''' <summary>
    ''' Scrolling happens only when the new index leaves an item selected.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)


        Dim c As Gutschein_SuchAnzeige_Klein = CType(inDependencyObject, Gutschein_SuchAnzeige_Klein)

        c.grdGutschein.SelectedIndex = CType(inEventArgs.NewValue, Integer)
        If Not IsNothing(c.grdGutschein.SelectedItem) Then
            c.grdGutschein.ScrollIntoView(c.grdGutschein.SelectedItem)
        End If

    End Sub


#End Region

#Region "Interne Variable"
    Property Nummer As Integer
#End Region


#Region "Property setzen"
    Private Sub PropertySetzen()

    End Sub

    ''' <summary>
    ''' Writing the index back re-enters the SelektierteZeile callback with the same value. For
    ''' example, clicking the row at index 3 sets SelectedIndex to 3 again, scrolls to that row, and
    ''' then stores 3 in AktuelleZeile_Gutschein_SchnellSuche.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs)

        Dim dg As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        Dim AktiveZeile As Integer = dg.SelectedIndex
        Me.SelektierteZeile = AktiveZeile

        If Not IsNothing(DataContext) Then
            DataContext.objGutscheinGefunden.AktuelleZeile_Gutschein_SchnellSuche = UtilInt.NZ(AktiveZeile, 0)
        End If


    End Sub

#End Region


#Region "Initialisiert"

    Private Sub Init()

        ' Because 0 differs from the default of 1, this triggers the change callback, so the
        ' grid's SelectedIndex is set right after InitializeComponent.
        SelektierteZeile = 0

    End Sub

#End Region

#Region " New "


    ''' <summary>
    ''' Init must run after InitializeComponent, because its callback touches grdGutschein, which
    ''' only exists once the XAML has been loaded.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Init()


    End Sub

#End Region

    Private Sub grdFremdGutschein_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If Not IsNothing(DataContext) Then
            DataContext.dogrdFremdGutschein_MouseDoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicks on the grid are passed to doGutscheinSchnell_MouseDouble along with the
    ''' original sender and event arguments.
    ''' </summary>
    Private Sub grdGutschein_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If Not IsNothing(DataContext) Then
            DataContext.doGutscheinSchnell_MouseDouble(sender, e)
        End If
    End Sub

    Private Sub grdGutschein_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        If Not IsNothing(DataContext) Then
            DataContext.doGutscheinSchnell_MouseClick(sender, e)
        End If
    End Sub
End Class
