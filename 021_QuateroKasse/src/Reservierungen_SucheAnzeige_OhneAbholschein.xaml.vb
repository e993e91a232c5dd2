' A WPF user control that keeps the selected row index of grdReservierungen_Suchen_OhneAbholschein
' in the SelektierteZeile dependency property, synced in both directions with the grid. Selection
' changes, key presses and double-clicks are passed on to objReservierungsAuswahl_OhneAbholschein
' on the DataContext, which also receives the newly selected row. When the grid gets focus while
' no element has keyboard focus, focus is moved to the selected row and then to its first selected
' cell.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input

Imports Belletra.POS.Kassendaten
Imports Quatero.Basis.WPF

Partial Public Class Reservierungen_SucheAnzeige_OhneAbholschein
    Inherits System.Windows.Controls.UserControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Defaults to 0, and the callback writes every new value into the grid's SelectedIndex, so
    ''' setting SelektierteZeile in code moves the grid's selection.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(Reservierungen_SucheAnzeige_OhneAbholschein), New PropertyMetadata(0, AddressOf SelektierteZeileChangedCallBack))

    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim win = CType(inDependencyObject, Reservierungen_SucheAnzeige_OhneAbholschein)
        win.grdReservierungen_Suchen_OhneAbholschein.SelectedIndex = CInt(inEventArgs.NewValue)
    End Sub

    Property SelektierteZeile() As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

    Public Property Nummer As Integer

    ''' <summary>
    ''' Finds the cell through the element the column generated for the item: that element's parent
    ''' is the DataGridCell. Returns Nothing when the column gives no content element.
    ''' </summary>
    Public Function GetDataGridCell(ByVal cellInfo As DataGridCellInfo) As DataGridCell
        Dim fe As FrameworkElement = TryCast(cellInfo.Column.GetCellContent(cellInfo.Item), FrameworkElement)

        If fe IsNot Nothing Then
            Return DirectCast(fe.Parent, DataGridCell)
        End If

        Return Nothing
    End Function

    Private Sub PropertySetzen()

    End Sub

    ''' <summary>
    ''' Grid selection handler; the sender is assigned to an EvrovanDataGrid through implicit
    ''' conversion.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs)
        Dim zzgrdReservierung As EvrovanDataGrid
        zzgrdReservierung = sender
        Dim intNeueZeile As Integer = zzgrdReservierung.SelectedIndex

        ' Writing the value back goes through the property callback, which sets the grid's
        ' SelectedIndex to the same value.
        SelektierteZeile = intNeueZeile

        PropertySetzen()

        SelektierteZeile = intNeueZeile

        ' A SelectedIndex of -1 means nothing is selected, so no row is passed on to the
        ' DataContext.
        If intNeueZeile < 0 Then Exit Sub
        If Not Me.DataContext Is Nothing Then
            ' DataContext is typed Object, so this member access is late-bound and resolved only
            ' at run time.
            Me.DataContext.objReservierungsAuswahl_OhneAbholschein.AktuelleZeile = Quatero.Basis.Datentypen.UtilInt.NZ(intNeueZeile, 0)
        End If

    End Sub

    Private Sub Init()
        SelektierteZeile = 0
    End Sub

    Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the INotifyPropertyChanged event for the given property name, with this control as
    ''' the sender.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Private Sub grpReservierungenDaten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If Not Me.DataContext Is Nothing Then
            Me.DataContext.objReservierungsAuswahl_OhneAbholschein.ReservierungenSucheKeyDown(sender, e)
        End If
    End Sub

    Private Sub grdReservierungen_Suchen_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not Me.DataContext Is Nothing Then
            Me.DataContext.objReservierungsAuswahl_OhneAbholschein.ReservierungSucheMouseDoubleClick(sender, e)
        End If
    End Sub

    Private Sub grdReservierungen_Suchen_OhneAbholschein_GotFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles grdReservierungen_Suchen_OhneAbholschein.GotFocus
        Try

            ' Acts only when no element currently holds keyboard focus.
            If Keyboard.FocusedElement Is Nothing Then

                ' The row container is looked up by the stored index, not by the grid's own
                ' SelectedIndex.
                Dim row As DataGridRow = DirectCast(grdReservierungen_Suchen_OhneAbholschein.ItemContainerGenerator.ContainerFromIndex(SelektierteZeile), DataGridRow)

                If SelektierteZeile >= 0 Then

                    If Not grdReservierungen_Suchen_OhneAbholschein.ItemsSource Is Nothing Then
                        If grdReservierungen_Suchen_OhneAbholschein.Items.Count > 0 Then
                            FocusManager.SetIsFocusScope(row, True)
                            FocusManager.SetFocusedElement(row, row)

                            If grdReservierungen_Suchen_OhneAbholschein.SelectedCells.Count > 0 Then
                                Dim c As DataGridCell = GetDataGridCell(grdReservierungen_Suchen_OhneAbholschein.SelectedCells(0))
                                Keyboard.Focus(c)
                            End If
                        End If
                    End If
                End If
            End If
        Catch exp As Exception
            ' Any exception is shown in a message box and is not rethrown.
            MsgBox(exp.ToString)
        End Try
    End Sub
End Class
