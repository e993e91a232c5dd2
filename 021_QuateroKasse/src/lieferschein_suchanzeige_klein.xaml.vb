' Shows a compact grid of found delivery notes and keeps its selected row in step with the
' dependency property SelektierteZeile and with the row counter on the DataContext's
' objLieferscheinGefunden object. Key handling is passed on to that object through late binding,
' so a DataContext lacking those members fails only at run time. InitializeComponent must run
' before Init, because the property callback uses grdLieferschein.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Public Class Lieferscheine_SuchAnzeige_Klein
    Implements INotifyPropertyChanged

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Private Sub grpLieferscheinDaten_KeyDown(sender As Object, e As KeyEventArgs)
        If Me.DataContext IsNot Nothing Then
            ' Any key reaching this handler is forwarded unchanged; nothing happens while no
            ' DataContext is set.
            DataContext.objLieferscheinGefunden.LieferscheinSucheKeyDown(sender, e)
        End If
    End Sub

    Private Sub tbxSuchBegriff_PreviewKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter and Tab run the display of found notes, Escape is forwarded, and other keys stay
        ' with the text box.
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            If Me.DataContext IsNot Nothing Then
                DataContext.objLieferscheinGefunden.GefundeneLieferscheineAnzeigen()
            End If
        ElseIf e.Key = Key.Escape Then
            If Me.DataContext IsNot Nothing Then
                DataContext.objLieferscheinGefunden.LieferscheinSucheKeyDown(sender, e)
            End If
        End If
    End Sub
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty =
    DependencyProperty.Register("SelektierteZeile", GetType(Int32), GetType(Lieferscheine_SuchAnzeige_Klein), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))

    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim sender As Lieferscheine_SuchAnzeige_Klein = inDependencyObject
        sender.grdLieferschein.SelectedIndex = inEventArgs.NewValue
        ' Scrolling is done only if the index hit a row; an empty grid leaves SelectedItem
        ' Nothing.
        If sender.grdLieferschein.SelectedItem IsNot Nothing Then
            sender.grdLieferschein.ScrollIntoView(sender.grdLieferschein.SelectedItem)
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
        ' The callback then writes the same index back to the grid, which does not change it, so
        ' the round trip ends.
        SelektierteZeile = Index

        If Me.DataContext IsNot Nothing Then
            DataContext.objLieferscheinGefunden.AktuelleZeile_Lieferschein_SchnellSuche = NZ(Index, 0)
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
