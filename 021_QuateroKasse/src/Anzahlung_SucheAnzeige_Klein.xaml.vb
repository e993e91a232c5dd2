' A WPF user control that shows a collection of clsDaten_Anzahlungen_Row items in the grid
' grdAnzahlungen and keeps the grid's selected row in step with the SelektierteZeile dependency
' property in both directions. Assigning MyItemSource hands the collection straight to the grid.
' Selection changes in the grid are written back to SelektierteZeile and to the late-bound
' DataContext. Key presses and double clicks are passed on to the same DataContext object.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten

Partial Public Class Anzahlung_SucheAnzeige_Klein
    Inherits UserControl
    Implements INotifyPropertyChanged


    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = _
                DependencyProperty.Register("MyItemSource", _
                GetType(ObservableCollection(Of clsDaten_Anzahlungen_Row)), _
                GetType(Anzahlung_SucheAnzeige_Klein), _
                New PropertyMetadata(Nothing, AddressOf MyItemSourceChangedCallBack))
    Private Shared Sub MyItemSourceChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim daGrid As Anzahlung_SucheAnzeige_Klein = inDependencyObject
        ' The collection is pushed into ItemsSource by code rather than through a binding, so only
        ' assignments to MyItemSource reach the grid.
        DirectCast((daGrid.grdAnzahlungen), ItemsControl).ItemsSource = inEventArgs.NewValue
    End Sub
    Public Property MyItemSource() As ObservableCollection(Of clsDaten_Anzahlungen_Row)
        Get
            Return (GetValue(MyItemSourceProperty))
        End Get
        Set(ByVal Value As ObservableCollection(Of clsDaten_Anzahlungen_Row))
            SetValue(MyItemSourceProperty, Value)
        End Set
    End Property

    ''' <summary>
    ''' The default is 1, while Init sets 0 in the constructor. Because the value changes, the
    ''' callback runs once and asks the grid to select the first row.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Int32), GetType(Anzahlung_SucheAnzeige_Klein), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))
    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim daGrid As Anzahlung_SucheAnzeige_Klein = inDependencyObject
        ' With an empty grid no item gets selected, so SelectedItem stays Nothing and the scroll
        ' below is skipped.
        DirectCast((daGrid.grdAnzahlungen), Selector).SelectedIndex = inEventArgs.NewValue
        If DirectCast((daGrid.grdAnzahlungen), Selector).SelectedItem IsNot Nothing Then
            DirectCast((daGrid.grdAnzahlungen), System.Windows.Controls.DataGrid).ScrollIntoView(DirectCast((daGrid.grdAnzahlungen), Selector).SelectedItem)
        End If
    End Sub
    Public Property SelektierteZeile() As Int32
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Int32)
        End Get
        Set(ByVal Value As Int32)
            SetValue(SelektierteZeileProperty, Value)
        End Set
    End Property

    Public Property Nummer As Int32
    ''' <summary>
    ''' Writing SelektierteZeile runs the callback again with the index the grid already has. Since
    ''' dependency properties notify only on a real change, this does not loop.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)
        Dim AktivesGrid As Quatero.Basis.WPF.EvrovanDataGrid = sender
        Dim neueZeile = AktivesGrid.SelectedIndex
        SelektierteZeile = neueZeile
        ' A cleared selection gives -1, which is stored in SelektierteZeile but never forwarded to
        ' the DataContext.
        If neueZeile >= 0 Then
            ' DataContext is typed as Object, so objAnzahlungGefunden is resolved late at run time
            ' and fails if the bound object lacks that member.
            If DataContext IsNot Nothing Then
                DataContext.objAnzahlungGefunden.AktuelleZeile_Anzahlung_SchnellSuche = UtilInt.NZ(neueZeile, 0)
            End If
        End If
    End Sub
    Private Sub Init()
        SelektierteZeile = 0
    End Sub
    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Callers pass the property name themselves; this helper only raises the interface event.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Private Sub grpAnzahlungsDaten_KeyDown(sender As Object, e As KeyEventArgs)
        If DataContext IsNot Nothing Then
            DataContext.objAnzahlungGefunden.AnzahlungSucheKeyDown(sender, e)
        End If
    End Sub

    Private Sub grdAnzahlungen_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If DataContext IsNot Nothing Then
            DataContext.objAnzahlungGefunden.AnzahlungSucheMouseDoubleClick(sender, e)
        End If
    End Sub
End Class
