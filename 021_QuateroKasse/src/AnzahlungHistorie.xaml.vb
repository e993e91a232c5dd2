' Code-behind for a WPF view whose grid selection stays in sync with the SelektierteZeile
' dependency property in both directions. Filter choices, key presses and the current row are
' forwarded to the DataContext through late-bound calls. Each forward is skipped while no
' DataContext is set.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen.UtilInt
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class AnzahlungHistorie
    Implements INotifyPropertyChanged

    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = _
        DependencyProperty.Register("SelektierteZeile", GetType(Integer), _
        GetType(AnzahlungHistorie), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))

    ''' <summary>
    ''' Setting SelectedIndex raises SelectionChanged, whose handler writes the same value back. WPF
    ''' skips the callback for an unchanged value, so the round trip stops there.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)

        Dim zeilenNummer As Integer
        ' Implicit narrowing casts here and in the getter need Option Strict Off.
        Dim window As AnzahlungHistorie = inDependencyObject

        zeilenNummer = inEventArgs.NewValue
        window.grdAnzahlung.SelectedIndex = zeilenNummer

        ' Sicherstellen, dass die aktuelle Zeile immer im Fokus steht.
        If Not window.grdAnzahlung.SelectedItem Is Nothing Then
            window.grdAnzahlung.ScrollIntoView(window.grdAnzahlung.SelectedItem)
        End If

    End Sub

    Public Property SelektierteZeile As Integer
        Get
            Return GetValue(SelektierteZeileProperty)
        End Get
        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' With nothing selected, SelectedIndex is -1, and that value is stored in SelektierteZeile
    ''' unchanged.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(sender As Object, e As SelectionChangedEventArgs)
        Dim grid As EvrovanDataGrid = sender
        Dim neueZeile As Integer

        neueZeile = grid.SelectedIndex
        Me.SelektierteZeile = neueZeile
        If Not Me.DataContext Is Nothing Then
            ' Late-bound, so the DataContext object must expose an AktuelleZeile member at run
            ' time.
            Me.DataContext.AktuelleZeile = NZ(neueZeile, 0)
        End If

    End Sub

    Private Sub Init()
        ' Zero differs from the default of 1, so the callback runs and selects the first row. The
        ' grid already exists because the constructor calls InitializeComponent before Init.
        SelektierteZeile = 0
        Me.btnAlle.IsChecked = True
    End Sub

    ''' <summary>
    ''' Each Art method passes a fixed filter name to ArtSetzen.
    ''' </summary>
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

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface event for the given property name.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    Private Sub grpAnzahlungDaten_KeyDown(sender As Object, e As KeyEventArgs)

        If Not Me.DataContext Is Nothing Then
            Me.DataContext.AnzahlungSucheKeyDown(sender, e)
        End If

    End Sub

    Private Sub tbxSuchBegriff_PreviewKeyDown(sender As Object, e As KeyEventArgs)

        ' The key is not marked handled, so Tab still moves focus afterwards.
        If e.Key = Key.Return Or e.Key = Key.Tab Then
            If Not Me.DataContext Is Nothing Then
                Me.DataContext.GefundeneAnzahlungAnzeigen()
            End If
        End If

    End Sub

End Class
