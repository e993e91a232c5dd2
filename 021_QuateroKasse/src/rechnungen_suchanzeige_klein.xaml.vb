' Lists found invoices in a small grid whose selected row is mirrored in the dependency property
' SelektierteZeile and in AktuelleZeile_Rechnung_SchnellSuche on the DataContext's
' objRechnungGefunden. Keys from the group and the search box go to that object, reached by late
' binding and only when a DataContext exists. Init runs after InitializeComponent so that
' grdRechnung exists when the property callback fires.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Public Class Rechnungen_SuchAnzeige_Klein
    Implements INotifyPropertyChanged

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Private Sub grpRechnungDaten_KeyDown(sender As Object, e As KeyEventArgs)
        If Me.DataContext IsNot Nothing Then
            ' Forwards the key press as is; without a DataContext it is ignored.
            DataContext.objRechnungGefunden.RechnungSucheKeyDown(sender, e)
        End If
    End Sub

    Private Sub tbxSuchBegriff_PreviewKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter or Tab shows the found invoices; Escape goes the same way as group key presses;
        ' other keys are not touched.
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            If Me.DataContext IsNot Nothing Then
                DataContext.objRechnungGefunden.GefundeneRechnungenAnzeigen()
            End If
        ElseIf e.Key = Key.Escape Then
            If Me.DataContext IsNot Nothing Then
                DataContext.objRechnungGefunden.RechnungSucheKeyDown(sender, e)
            End If
        End If
    End Sub
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty =
    DependencyProperty.Register("SelektierteZeile", GetType(Int32), GetType(Rechnungen_SuchAnzeige_Klein), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))

    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim sender As Rechnungen_SuchAnzeige_Klein = inDependencyObject
        sender.grdRechnung.SelectedIndex = inEventArgs.NewValue
        ' Scrolling is skipped when SelectedIndex matched no row, for example in an empty grid.
        If sender.grdRechnung.SelectedItem IsNot Nothing Then
            sender.grdRechnung.ScrollIntoView(sender.grdRechnung.SelectedItem)
        End If
    End Sub
    Public Property SelektierteZeile() As Int32
        Get
            Return DirectCast(Me.GetValue(SelektierteZeileProperty), Int32)
        End Get
        Set(ByVal value As Int32)
            Me.SetValue(SelektierteZeileProperty, value)
        End Set
    End Property
    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        Dim senderGrid As EvrovanDataGrid = sender
        Dim Index As Int32 = senderGrid.SelectedIndex
        ' Setting the property sends the index back to grdRechnung via the callback; it is already
        ' selected there, so no further selection change follows.
        SelektierteZeile = Index

        If Me.DataContext IsNot Nothing Then
            DataContext.objRechnungGefunden.AktuelleZeile_Rechnung_SchnellSuche = NZ(Index, 0)
        End If
    End Sub

    Private Sub Init()
        SelektierteZeile = 0
    End Sub
    Public Sub New()


        InitializeComponent()
        Init()
    End Sub
End Class
