' Code-behind for a WPF control that shows a grid of quick-access articles and lets the user
' select one to add to the current transaction or to view its details. The MyItemSource dependency
' property pushes its collection into the grid. SelektierteZeile stays in step with the grid's
' selection in both directions. Each time the control is loaded, the selection is reset to the
' first row. The button, a double-click and a left-click all act through members of the late-bound
' DataContext, so that object must provide objArtikelSchnellZugriff and ArtikelDetailsAnzeigen.
Option Explicit On

Imports System.Collections.ObjectModel
Imports Quatero.Kasse.Daten
Imports System.Windows.Controls.Primitives
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.Windows.Controls

Public Class Artikel_SchnellAuswahl

#Region "DependencyProperties"
#Region "MyItemSource"
   ' Using a DependencyProperty as the backing store for MyItemSource.  
   ' This enables animation, styling, binding, etc...
   Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = _
      DependencyProperty.Register("MyItemSource", _
      GetType(ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige)), GetType(Artikel_SchnellAuswahl), _
      New PropertyMetadata(Nothing, _
      New PropertyChangedCallback(AddressOf MyItemSourceChangedCallBack)))

   ''' <summary>
   ''' Assigns the new collection straight to the grid's ItemsSource rather than binding it, so a
   ''' Nothing value empties the grid.
   ''' </summary>
   Private Shared Sub MyItemSourceChangedCallBack(ByVal inDependencyObject As DependencyObject, _
                                                ByVal inEventArgs As DependencyPropertyChangedEventArgs)
      Dim mySchnellAuswahl As Artikel_SchnellAuswahl = CType(inDependencyObject, Artikel_SchnellAuswahl)
      mySchnellAuswahl.grdArtikelSchnellZugriff.ItemsSource = CType(inEventArgs.NewValue, ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige))

   End Sub

   Property MyItemSource As ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige)
      Get
         Return CType(GetValue(MyItemSourceProperty), ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige))
      End Get
      Set(ByVal value As ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige))
         SetValue(MyItemSourceProperty, value)
      End Set

   End Property
#End Region


#Region "SelektierteZeile"
   ' Using a DependencyProperty as the backing store for SelektierteZeile.  
   ' This enables animation, styling, binding, etc...
   Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = _
      DependencyProperty.Register("SelektierteZeile", _
      GetType(Integer), GetType(Artikel_SchnellAuswahl), _
      New PropertyMetadata(CInt(1), _
      New PropertyChangedCallback(AddressOf SelektierteZeileChangedCallBack)))

   ''' <summary>
   ''' Sets the grid index, which raises AktiveZeileInGridGeandert, and that handler writes the same
   ''' value back. A dependency property does not call this callback again for an unchanged value,
   ''' so the loop ends. For example, setting 3 selects row 3, the handler writes 3, and nothing
   ''' further happens.
   ''' </summary>
   Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, _
                                                ByVal inEventArgs As DependencyPropertyChangedEventArgs)
      Dim mySchnellAuswahl As Artikel_SchnellAuswahl = CType(inDependencyObject, Artikel_SchnellAuswahl)
      mySchnellAuswahl.grdArtikelSchnellZugriff.SelectedIndex = CType(inEventArgs.NewValue, Integer)
      ' When no row matches the index, SelectedItem is Nothing, so there is nothing to scroll to.
      If mySchnellAuswahl.grdArtikelSchnellZugriff.SelectedItem IsNot Nothing Then
         mySchnellAuswahl.grdArtikelSchnellZugriff.ScrollIntoView(mySchnellAuswahl.grdArtikelSchnellZugriff.SelectedItem)
      End If
   End Sub

   ''' <summary>
   ''' Registered with a default of 1, but Init sets it to 0 on every load.
   ''' </summary>
   Property SelektierteZeile As Integer
      Get
         Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
      End Get
      Set(ByVal value As Integer)
         SetValue(SelektierteZeileProperty, value)
      End Set

   End Property
#End Region
#End Region

   ''' <summary>
   ''' Reaktion auf eine Auswahloperation im Grid. <br/>
   ''' Die Zeile, welche ausgewählt wurde wird in eine DependencyProperty geschrieben. <br/>
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs)
      ' When the selection is cleared, SelectedIndex is -1, and that value is stored as well.
      Dim myGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
      Dim intSelektierteZeile As Integer = myGrid.SelectedIndex

      SelektierteZeile = intSelektierteZeile
   End Sub


   ''' <summary>
   ''' Sets the first row as the selection, scrolling it into view if the grid already has items.
   ''' </summary>
   Private Sub Init()
      SelektierteZeile = 0

   End Sub

   Public Sub New()
      ' Dieser Aufruf ist für den Designer erforderlich.
      InitializeComponent()

      ' Fügen Sie die Aufrufliste oder den Konstruktor bitte zur Initialisierung nach dem InitializeComponent()-Aufruf hinzu.
   End Sub

   Private Sub btnUebernehmen_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
      'Artikel aus den Schnellzugriff in den Vorgang übernehmen
      If DataContext IsNot Nothing Then
         ' Transfers the quick-access article into the transaction; no article is passed here.
         DataContext.objArtikelSchnellZugriff.ArtikelInVorgangÜbernehemen()
      End If
      ' Marks the routed event as handled so that normally registered handlers further along the
      ' route do not run.
      e.Handled = True

   End Sub

   Private Sub grdArtikelSchnellZugriff_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
      'Artikel aus den Schnellzugriff in den Vorgang übernehmen
      If DataContext IsNot Nothing Then
         DataContext.objArtikelSchnellZugriff.ArtikelInVorgangÜbernehemen()

      End If
      e.Handled = True

   End Sub


   ''' <summary>
   ''' Opens the details of the selected row after a single click, but only when cells are selected
   ''' and the row's ArtikelIdent is not empty according to UtilInt.NumLeer.
   ''' </summary>
   Private Sub grdArtikelSchnellZugriff_MouseLeftButtonUp(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
      If grdArtikelSchnellZugriff IsNot Nothing AndAlso grdArtikelSchnellZugriff.SelectedCells.Count > 0 Then
         Dim objArtikel As clsDaten_Artikel_SchnellZugriff_Row_Anzeige = CType(grdArtikelSchnellZugriff.SelectedItem, clsDaten_Artikel_SchnellZugriff_Row_Anzeige)
         If objArtikel IsNot Nothing AndAlso Not UtilInt.NumLeer(objArtikel.ArtikelIdent) Then
            'Artikel anzeigen
            If DataContext IsNot Nothing Then

               DataContext.ArtikelDetailsAnzeigen(objArtikel.ArtikelIdent)
            End If
         End If
      End If
   End Sub

   ''' <summary>
   ''' Loaded can fire more than once, so the selection returns to row 0 each time.
   ''' </summary>
   Private Sub Artikel_SchnellAuswahl_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
      Init()

   End Sub

   ''' <summary>
   ''' Stops a double-click on the button from travelling further, so only the Click handler
   ''' transfers the article.
   ''' </summary>
   Private Sub btnUebernehmen_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
      e.Handled = True
   End Sub
End Class
