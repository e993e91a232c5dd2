' Code-behind for a small article search view. An integer dependency property and the grid's
' selected row mirror each other. Mouse and key events go to the objArtikelGefunden object,
' reached late-bound through the DataContext. A grid selection writes SelektierteZeile, whose
' change callback sets the grid index and scrolls to that row. Return or Tab pushes the search
' text, and Escape ends the search.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports BelleTra.Artikel.Allgemein

Public Class Artikel_SuchAnzeige_Klein
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The default is 1, but Init sets 0 during construction; because the value changes, the
    ''' callback runs once and selects the first grid row.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty =
        DependencyProperty.Register(NameOf(SelektierteZeile), GetType(Integer), GetType(Artikel_SuchAnzeige_Klein),
                                    New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))

    ''' <summary>
    ''' Runs only when the effective value changes, and scrolls only when the new index leaves a row
    ''' selected in the grid.
    ''' </summary>
    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject,
                                                       ByVal inEventArgs As DependencyPropertyChangedEventArgs)

        Dim lblAbfertigungsText As Artikel_SuchAnzeige_Klein = CType(inDependencyObject, Artikel_SuchAnzeige_Klein)
        lblAbfertigungsText.grdArtikel_Suche.SelectedIndex = CInt(inEventArgs.NewValue)
        If lblAbfertigungsText.grdArtikel_Suche.SelectedItem IsNot Nothing Then lblAbfertigungsText.grdArtikel_Suche.ScrollIntoView(lblAbfertigungsText.grdArtikel_Suche.SelectedItem)

    End Sub

    Public Property SelektierteZeile As Integer
        Set(ByVal inValue As Integer)
            SetValue(SelektierteZeileProperty, inValue)
        End Set
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
    End Property

    Public Property Nummer As Integer

    Private Sub PropertySetzen()

    End Sub

    ''' <summary>
    ''' Writes the grid's index back into SelektierteZeile; the callback then gives the grid the
    ''' same index, so no new selection change follows. Example: clicking row 3 stores 3 and scrolls
    ''' row 3 into view.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(inSender As Object, inE As SelectionChangedEventArgs)
        ' ist Grid dann in Property aktuelle Indexnummer übergeben
        Dim grid As EvrovanDataGrid = CType(inSender, EvrovanDataGrid)
        Dim intIndexNummer As Integer = grid.SelectedIndex

            SelektierteZeile = intIndexNummer

        PropertySetzen()
    End Sub

    Private Sub Init()
        SelektierteZeile = 0
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen hinzufügen.
        Init()

    End Sub

    ''' <summary>
    ''' The event is private but implements the interface member, so bindings that subscribe through
    ''' INotifyPropertyChanged receive what PropertyChanged(Name) raises.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' DataContext members are resolved at run time; the call is skipped while objArtikelGefunden
    ''' is Nothing.
    ''' </summary>
    Private Sub grdArtikel_MouseDoubleClick(inSender As Object, inE As MouseButtonEventArgs)

        If Me.DataContext.objArtikelGefunden IsNot Nothing Then Me.DataContext.objArtikelGefunden.ArtikelSucheMouseDoubleClick(inSender, inE)

    End Sub

    Private Sub grpArtikelDaten_KeyDown(inSender As Object, inE As KeyEventArgs)

        If Me.DataContext.objArtikelGefunden IsNot Nothing Then Me.DataContext.objArtikelGefunden.SuchenKeyDown(inSender, inE)

    End Sub

    ''' <summary>
    ''' NZ turns a Nothing text into an empty string before it becomes the search term; keys other
    ''' than Return, Tab and Escape are left to the text box.
    ''' </summary>
    Private Sub tbxSuchBegriff_PreviewKeyDown(inSender As Object, inE As KeyEventArgs)
        If inE.Key = Key.Return Or inE.Key = Key.Tab Then
            Me.DataContext.objArtikelGefunden.BeimLAden = False
            If Me.DataContext IsNot Nothing Then Me.DataContext.objArtikelGefunden.SuchBegriff = UtilString.NZ(CType(tbxSuchBegriff, TextBox).Text, "")
        ElseIf inE.Key = Key.Escape Then
            Me.DataContext.objArtikelGefunden.ArtikelGefundenEnde()
        End If
    End Sub

End Class
