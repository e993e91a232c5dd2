' Shows the line items of one receipt in a WPF DataGrid, selected by register number and receipt
' number. Changing either dependency property rebinds AnzeigeGrid_Positionen to a fresh result
' read through AnzeigeDaten, which builds a new Daten.Abfragen each time. There is no
' initialization guard and no selection is kept across reloads.
Imports System
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows



Public Class AllePositionen
    Inherits UserControl


    ''' <summary>
    ''' Both properties default to 1, so no callback fires and no query runs from them until one is
    ''' set to a value other than 1.
    ''' </summary>
    Public Shared ReadOnly KassenNrProperty As DependencyProperty = DependencyProperty.Register("KassenNr",
                                                            GetType(Integer), GetType(AllePositionen),
                                                        New PropertyMetadata(1, AddressOf KassenNrPropertyChangedCallBack))

    Public Shared ReadOnly BelegNrProperty As DependencyProperty = DependencyProperty.Register("BelegNr",
                                                        GetType(Integer), GetType(AllePositionen),
                                                        New PropertyMetadata(1, AddressOf BelegNrPropertyChangedCallBack))

    ''' <summary>
    ''' DirectCast requires the sender to be an AllePositionen and throws InvalidCastException
    ''' otherwise; each change queries again and replaces ItemsSource.
    ''' </summary>
    Private Shared Sub KassenNrPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim obj As AllePositionen
        obj = DirectCast(inDependencyObject, AllePositionen)
        obj.AnzeigeGrid_Positionen.ItemsSource = obj.AnzeigeDaten.DefaultView()
    End Sub

    Private Shared Sub BelegNrPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim obj As AllePositionen
        obj = DirectCast(inDependencyObject, AllePositionen)
        obj.AnzeigeGrid_Positionen.ItemsSource = obj.AnzeigeDaten.DefaultView()
    End Sub

#Region "Public Integer"
    Public Property KassenNr As Integer
        Get
            Return GetValue(AllePositionen.KassenNrProperty)
        End Get
        Set(value As Integer)
            SetValue(AllePositionen.KassenNrProperty, value)
        End Set
    End Property

    Public Property BelegNr As Integer
        Get
            Return GetValue(AllePositionen.BelegNrProperty)
        End Get
        Set(value As Integer)
            SetValue(AllePositionen.BelegNrProperty, value)
        End Set
    End Property


#End Region


    Public ReadOnly Property AnzeigeDaten As System.Data.DataTable
        Get
            Dim Ab As New Daten.Abfragen
            Ab.KassenNr = Me.KassenNr
            Ab.BelegNr = Me.BelegNr


            ' Only KassenNr and BelegNr filter the positions, and every read returns a newly
            ' queried table.
            Return Ab.GetBelegePositionsDT()

        End Get
    End Property


    Private Sub Init()

        Dim VerkaufsLizenz As Boolean
        VerkaufsLizenz = False
        ' Collapses mnuBestellnr_kopieren for every instance, so it takes no space in its menu.
        Me.mnuBestellnr_kopieren.Visibility = Windows.Visibility.Collapsed

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        '// Die Verknüpfung der Benutzeroberfläche ist im Codezugriff erforderlich. 
        InitializeComponent()
        Init()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
