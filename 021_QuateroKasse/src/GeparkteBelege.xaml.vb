' Shows parked receipts in a data grid and keeps the grid in step with two dependency properties.
' Setting the item source property hands the new collection straight to the grid, and setting the
' selected-row property moves the grid's selection and scrolls to it. When the user changes the
' selection, the index flows back into that property and, when a data context exists, into its
' parked-receipt object's current row. Double-clicks are passed on to the data context.
Imports System.Collections.ObjectModel
Imports Quatero.Kasse.Daten
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Basis.WPF


Partial Public Class GeparkteBelege
    Inherits System.Windows.Controls.UserControl

    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = DependencyProperty.Register("MyItemSource", _
        GetType(ObservableCollection(Of clsDaten_Belege_Geparkt_Row)), GetType(GeparkteBelege), _
         New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf GeparkteBelege.MyItemSourceChangedCallBack)))

    ''' <summary>
    ''' Runs only when the value actually changes, so the Nothing default never reaches the grid by
    ''' itself.
    ''' </summary>
    Private Shared Sub MyItemSourceChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim mbgrid As GeparkteBelege = CType(inDependencyObject, GeparkteBelege)
        mbgrid.grdGeparkteBelege.ItemsSource = CType(inEventArgs.NewValue, System.Collections.IEnumerable)
    End Sub
    Public Property MyItemSource() As ObservableCollection(Of clsDaten_Belege_Geparkt_Row)
        Get
            Return GetValue(MyItemSourceProperty)
        End Get
        Set(ByVal value As ObservableCollection(Of clsDaten_Belege_Geparkt_Row))
            SetValue(MyItemSourceProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Dependency Property für selektierte Zeile
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = _
        DependencyProperty.Register("SelektierteZeile", _
        GetType(Integer), GetType(GeparkteBelege), _
        New PropertyMetadata(1, New PropertyChangedCallback(AddressOf GeparkteBelege.SelektierteZeileChangedCallBack)))

    ''' <summary>
    ''' Because this callback fires only on a change, the default of 1 is not pushed to the grid
    ''' until some other value is set first.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim myusercontrol As GeparkteBelege = CType(inDependencyObject, GeparkteBelege)
        myusercontrol.grdGeparkteBelege.SelectedIndex = CType(inEventArgs.NewValue, Integer)
        If myusercontrol.grdGeparkteBelege.SelectedItem IsNot Nothing Then
            myusercontrol.grdGeparkteBelege.ScrollIntoView(myusercontrol.grdGeparkteBelege.SelectedItem)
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
    ''' <summary>
    ''' Bei Änderung der Selektierten Zeile im Grid Dependencyobject ändern
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, _
                    ByVal e As System.Windows.Controls.SelectionChangedEventArgs)
        Dim dgrid As Quatero.Basis.WPF.EvrovanDataGrid = CType(sender, Quatero.Basis.WPF.EvrovanDataGrid)
        Dim z As Integer = dgrid.SelectedIndex
        ' Writing the property re-enters the changed callback, which sets the same index again;
        ' negative values such as -1 still reach the property so a cleared selection is mirrored.
        SelektierteZeile = z
        If z < CInt(0) Then
            Exit Sub
        End If
        If DataContext IsNot Nothing Then
            ' DataContext is typed Object, so this access is late-bound and fails at run time if
            ' the object lacks objGeparkte.
            DataContext.objGeparkte.AktuelleZeile = NZ(z, CInt(0))
        End If
    End Sub
    Private Sub Init()
        Dim HideBestellNr As Boolean = True
        BestellNr.Visibility = Visibility.Hidden
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Init must follow InitializeComponent, which creates the BestellNr element it hides.
        Init()

    End Sub

    Private Sub grdGeparkteBelege_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If DataContext IsNot Nothing Then
            ' Late-bound call, so the data context must provide this method.
            DataContext.doGeparkteBelege_MouseDoubleClick(sender, e)
        End If
    End Sub
End Class
