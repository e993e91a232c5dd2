' Shows a voucher history grid and forwards user actions to a late-bound DataContext, whose
' members are resolved only at run time. The filter methods pass the texts "Alle", "Aktive" or
' "Erledigte" to ArtSetzen. Enter or Tab in the search box calls GefundeneGutscheinAnzeigen. The
' grid selection, the SelektierteZeile dependency property and DataContext.AktuelleZeile are kept
' in step in both directions.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Markup

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF

Partial Public Class GutscheineHistorie
    Inherits EvrovanWindow
    Implements INotifyPropertyChanged

#Region "+++ Membervariablen +++"
#End Region

#Region "+++ Membereigenschaften +++"
    ''' <summary>
    ''' The default is 1, so Init setting 0 counts as a change and runs the callback once at
    ''' construction.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(GutscheineHistorie), _
        New PropertyMetadata(CInt(1), _
            New PropertyChangedCallback(AddressOf SelektierteZeileChangedCallBack)))

    ''' <summary>
    ''' Setting SelectedIndex raises the grid's SelectionChanged, which writes the same index back
    ''' into SelektierteZeile. Because the value is unchanged, the callback does not run again, so
    ''' the loop stops. An index with no row, such as -1 or one past an empty grid, leaves
    ''' SelectedItem as Nothing and skips the scroll.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim vm As GutscheineHistorie = CType(inDependencyObject, GutscheineHistorie)
        Dim zeile = CInt(inEventArgs.NewValue)
        vm.grdGutschein.SelectedIndex = zeile
        If Not vm.grdGutschein.SelectedItem Is Nothing Then
            vm.grdGutschein.ScrollIntoView(vm.grdGutschein.SelectedItem)
        End If
    End Sub

    Public Property SelektierteZeile As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property
#End Region

#Region "+++ Events +++"
#End Region

#Region "+++ Ereignisse +++"
    ''' <summary>
    ''' SelectedIndex is -1 when no row is selected, and it goes through UtilInt.NZ with 0 before
    ''' reaching AktuelleZeile.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        Dim grid As EvrovanDataGrid = sender
        Dim zeile = grid.SelectedIndex
        SelektierteZeile = zeile
        If Not Me.DataContext Is Nothing Then
            ' This is late-bound, so a DataContext without AktuelleZeile fails only when the call
            ' runs.
            Me.DataContext.AktuelleZeile = UtilInt.NZ(zeile, 0)
        End If
    End Sub

#End Region

#Region "Window-Ereignisse"
    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Sub Init()
        SelektierteZeile = 0
        btnAlle.IsChecked = True
    End Sub

#End Region

#Region "+++ Funktionen, Subs +++"
    Public Sub Art_Alle()
        Debug.Print("Art_Alle")
        If Not Me.DataContext Is Nothing Then
            Me.DataContext.ArtSetzen("Alle")
        End If
    End Sub

    Public Sub Art_Aktive()
        Debug.Print("Art_Aktive")
        If Not Me.DataContext Is Nothing Then
            Me.DataContext.ArtSetzen("Aktive")
        End If
    End Sub

    Public Sub Art_Erledigte()
        Debug.Print("Art_Erledigte")
        If Not Me.DataContext Is Nothing Then
            Me.DataContext.ArtSetzen("Erledigte")
        End If
    End Sub

#End Region


#Region "über gehende Events"
    ''' <summary>
    ''' Callers raise this through the public PropertyChanged sub by passing the property name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

#Region "Such-Bedienung"
    Private Sub tbxSuchBegriff_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' The key is not marked handled, so Tab still moves focus after the search runs.
        If e.Key = Key.Return Or e.Key = Key.Tab Then
            If Not Me.DataContext Is Nothing Then
                Me.DataContext.GefundeneGutscheinAnzeigen()
            End If
        End If

    End Sub
#End Region


    Private Sub GutscheineHistorie_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub GutscheineHistorie_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

End Class
