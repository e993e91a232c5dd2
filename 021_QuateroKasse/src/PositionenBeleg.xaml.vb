' Shows the positions of a document in a data grid and ties the grid to dependency properties a
' host can bind. The row collection becomes the grid's item source, and the selected row index is
' kept in step in both directions. The last released key is published as event args. Clicking the
' ISBN or LfdNr column asks the data context to set focus on the search field. The Ctrl key copies
' the selected row's ISBN to the clipboard, and the Delete key is swallowed before the grid sees
' it.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms

Public Class PositionenBeleg
    Implements INotifyPropertyChanged

#Region " Positions-Abhängigkeits-Eigenschaft "
    ''' <summary>
    ''' Because the default is 1, Init's assignment of 0 is a real change and runs the callback
    ''' during construction.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As _
                               DependencyProperty =
                               DependencyProperty.Register("SelektierteZeile",
                                                           GetType(Int32),
                                                           GetType(PositionenBeleg),
                                                           New PropertyMetadata(1,
                                                                                New PropertyChangedCallback(
                                                                                      AddressOf SelektierteZeileChangedCallBack)))

    ''' <summary>
    ''' Pushes the index into the grid and scrolls the row into view. When the change came from the
    ''' grid's own selection, the index is already equal, so no second SelectionChanged follows and
    ''' only the scroll happens.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim myControl As PositionenBeleg = CType(inDependencyObject, PositionenBeleg)
        myControl.grdPositionen.SelectedIndex = CInt(inEventArgs.NewValue)
        If myControl.grdPositionen.SelectedItem IsNot Nothing Then
            myControl.grdPositionen.ScrollIntoView(myControl.grdPositionen.SelectedItem)
        End If
    End Sub
#End Region

#Region " Daten Vorgang Abhängigkeits-Eigenschaft "
    Public Shared ReadOnly MyItemSourceProperty As _
                           DependencyProperty =
                           DependencyProperty.Register("MyItemSource",
                                                       GetType(ObservableCollection(Of clsDaten_Vorgänge_Row)),
                                                       GetType(PositionenBeleg), New PropertyMetadata(Nothing,
                                                                                                      New PropertyChangedCallback(
                                                                                                            AddressOf MyItemSourceChangedCallBack)))
    Private Shared Sub MyItemSourceChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim myControl As PositionenBeleg = CType(inDependencyObject, PositionenBeleg)
        ' Setting Nothing here leaves the grid with no rows.
        myControl.grdPositionen.ItemsSource = CType(inEventArgs.NewValue, IEnumerable)
    End Sub

    Public Property MyItemSource As ObservableCollection(Of clsDaten_Vorgänge_Row)
        Get
            Return (CType(GetValue(MyItemSourceProperty), ObservableCollection(Of clsDaten_Vorgänge_Row)))
        End Get
        Set(value As ObservableCollection(Of clsDaten_Vorgänge_Row))
            SetValue(MyItemSourceProperty, value)
        End Set
    End Property
    Public Property SelektierteZeile As Integer
        Get
            Return CInt(GetValue(SelektierteZeileProperty))
        End Get
        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

#End Region
    Public Shared ReadOnly TasteHochProperty As _
                       DependencyProperty =
                       DependencyProperty.Register("TasteHoch",
                                                   GetType(KeyEventArgs),
                                                   GetType(PositionenBeleg), New PropertyMetadata(Nothing,
                                                                                                  New PropertyChangedCallback(
                                                                                                        AddressOf TasteHochChangedCallBack)))
    Private Shared Sub TasteHochChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
    End Sub

    Public Property TasteHoch As KeyEventArgs
        Get
            Return (CType(GetValue(TasteHochProperty), KeyEventArgs))
        End Get
        Set(value As KeyEventArgs)
            SetValue(TasteHochProperty, value)
        End Set
    End Property

    Private Sub TasteWurdeLosgelassen(sender As Object, e As KeyEventArgs)
        ' Each release brings a new KeyEventArgs object, so the value always differs and bindings
        ' on TasteHoch are notified every time, while the callback itself does nothing. Marking
        ' the event handled stops the key-up from bubbling further.
        TasteHoch = e
        e.Handled = True
    End Sub

    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        Dim dg As Basis.WPF.EvrovanDataGrid = CType(sender, Basis.WPF.EvrovanDataGrid)
        ' SelectedIndex is -1 when nothing is selected, and that value is passed on to
        ' SelektierteZeile unchanged.
        Dim i As Integer = dg.SelectedIndex
        SelektierteZeile = i
    End Sub


    
    Private Sub Init()
        SelektierteZeile = 0
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

#Region " ISBN-Kopieren-Funktionen"

    Private Sub grdPositionen_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        ' Any failure is caught and ignored, including a late-bound member that doesn't exist, so
        ' a click never raises an error out of this handler.
        Try
            If grdPositionen IsNot Nothing AndAlso grdPositionen.Columns.Count > 0 Then
                ' sender is used late bound, so items, currentcolumn and displayindex are looked
                ' up at run time on the grid that raised the event.
                If sender IsNot Nothing AndAlso sender.items.count > 0 AndAlso sender.currentcolumn IsNot Nothing Then
                    Dim bln As Boolean = False
                    ' The current column's display position is used as an index into Columns, and
                    ' that column's header is compared with the two texts.
                    If grdPositionen.Columns(sender.currentcolumn.displayindex).Header = "ISBN" Or grdPositionen.Columns(sender.currentcolumn.displayindex).Header = "LfdNr" Then
                        If Me.DataContext IsNot Nothing Then
                            ' DoSuchbegriffFocusSetzen is called late bound on whatever object is
                            ' the data context.
                            Me.DataContext.DoSuchbegriffFocusSetzen()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdPositionen_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        Dim blnCtrl As Boolean = False
        ' The check is on the key just pressed, so pressing Ctrl on its own is enough to copy,
        ' with no C key needed.
        If e.Key = Key.LeftCtrl Or e.Key = Key.RightCtrl Then
            blnCtrl = True
        End If
        If blnCtrl Then
            Dim dg As Quatero.Basis.WPF.EvrovanDataGrid = TryCast(sender, Quatero.Basis.WPF.EvrovanDataGrid)
            ' This is Nothing when no row is selected, and then nothing is copied and no message
            ' appears.
            Dim row As clsDaten_Vorgänge_Row = TryCast(dg.SelectedItem, clsDaten_Vorgänge_Row)
            If row IsNot Nothing Then
                System.Windows.Clipboard.SetText(row.ISBN)
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "ISBN in Zwischenablage kopiert", "ISBN kopiert", "OK")
            End If
        End If
        ' Marking Delete handled in the preview phase keeps the grid's own Delete handling from
        ' removing the selected rows.
        If e.Key = Key.Delete Then
            e.Handled = True
        End If
    End Sub

#End Region


End Class
