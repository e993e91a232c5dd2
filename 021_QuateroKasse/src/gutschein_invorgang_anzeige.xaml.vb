' Shows the voucher history rows of a transaction in the grdGutschein grid and keeps the grid
' selection in step with the SelektierteZeile property. Assigning MyItemSource passes the
' collection straight to the grid. A row chosen in the grid writes its index back into
' SelektierteZeile and into the late-bound DataContext. Unlike cboPersonal, this control does not
' set its own DataContext, so it uses whatever DataContext it inherits.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Public Class Gutschein_InVorgang_Anzeige
    Inherits System.Windows.Controls.UserControl
    Implements INotifyPropertyChanged


#Region "Dependency-Properties"

    Public Shared ReadOnly MyItemSourceProperty As DependencyProperty = DependencyProperty.Register("MyItemSource",
                                                               GetType(ObservableCollection(Of Daten.clsDaten_Gutscheine_Historie_Row)),
                                                               GetType(Gutschein_InVorgang_Anzeige),
                                                               New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf MyItemSourceChangedCallBack)))


    Private Shared Sub MyItemSourceChangedCallBack(inDependencyObject As System.Windows.DependencyObject, inEventArgs As System.Windows.DependencyPropertyChangedEventArgs)

        Dim MeinSteuerElement As Gutschein_InVorgang_Anzeige = CType(inDependencyObject, Gutschein_InVorgang_Anzeige)

        ' The grid receives the collection directly instead of through a binding; setting Nothing
        ' empties the grid.
        MeinSteuerElement.grdGutschein.ItemsSource = inEventArgs.NewValue

    End Sub

    Public Property MyItemSource() As ObservableCollection(Of Daten.clsDaten_Gutscheine_Historie_Row)
        Get
            Return GetValue(MyItemSourceProperty)
        End Get
        Set(inValue As ObservableCollection(Of Daten.clsDaten_Gutscheine_Historie_Row))
            SetValue(MyItemSourceProperty, inValue)
        End Set
    End Property


    ''' <summary>
    ''' Defaults to 1, so the assignment of 0 in Init counts as a change and runs the callback,
    ''' which selects the first row.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile",
                                                           GetType(Integer),
                                                           GetType(Gutschein_InVorgang_Anzeige),
                                                           New PropertyMetadata(1, New PropertyChangedCallback(AddressOf SelektierteZeileChangedCallBack)))

    Private Shared Sub SelektierteZeileChangedCallBack(inDependencyObject As System.Windows.DependencyObject, inEventArgs As System.Windows.DependencyPropertyChangedEventArgs)

        Dim MeinSteuerElement As Gutschein_InVorgang_Anzeige = CType(inDependencyObject, Gutschein_InVorgang_Anzeige)

        ' An index of -1 clears the selection. An index past the last row leaves SelectedItem as
        ' Nothing, so no scrolling happens.
        MeinSteuerElement.grdGutschein.SelectedIndex = inEventArgs.NewValue

        If (Not (MeinSteuerElement.grdGutschein.SelectedItem Is Nothing)) Then
            MeinSteuerElement.grdGutschein.ScrollIntoView(MeinSteuerElement.grdGutschein.SelectedItem)
        End If

    End Sub

    Public Property SelektierteZeile() As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

#End Region

#Region "Normale Properties"
    ''' <summary>
    ''' Plain field without change notification, so bindings do not see later changes.
    ''' </summary>
    Private _Nummer As Integer
    Public Property Nummer() As Integer
        Get
            Return _Nummer
        End Get
        Set(ByVal value As Integer)

            _Nummer = value
        End Set
    End Property

#End Region


    Private Sub PropertySetzen()


    End Sub


    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        Dim grdZeile As Quatero.Basis.WPF.EvrovanDataGrid = CType(sender, Quatero.Basis.WPF.EvrovanDataGrid)

        Dim intIndex As Integer = CInt(grdZeile.SelectedIndex)
        ' The callback then assigns an equal SelectedIndex to the grid, which causes no further
        ' selection change, so the handler does not loop.
        SelektierteZeile = intIndex

        If (Not (DataContext Is Nothing)) Then
            ' Late-bound access: the DataContext must expose objGutschein_Vorgang_Gefunden with a
            ' settable AktuelleZeile_Gutschein_SchnellSuche, or a runtime error follows.
            DataContext.objGutschein_Vorgang_Gefunden.AktuelleZeile_Gutschein_SchnellSuche = Quatero.Basis.Datentypen.UtilInt.NZ(intIndex, 0)
        End If

    End Sub

    Private Sub Init()

        SelektierteZeile = 0
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Must run after InitializeComponent, because the SelektierteZeile callback uses
        ' grdGutschein.
        Init()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Public, so outside code can raise notifications on this control's behalf.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
