' Sets up stock-booking options: outgoing, incoming or both bookings, and a stock-quantity check,
' each with its own warehouse list. SetConnection fills the three warehouse lists from the Lager
' table, giving each list its own table and view. It then checks the outgoing and stock-booking
' options, and checking them fires the matching Checked handler. Each Checked handler shows only
' the warehouse lists and labels for its mode. SetLagerBuchungenOptionen removes unwanted options
' altogether. GetEingrenzungen copies the stock fields from the Eingrenzung object, so that
' property must be set first.
Partial Public Class ctlLagerBuchenOptionen

    Private objEingrenzung As clsBuchungEingrenzung

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property Eingrenzung() As clsBuchungEingrenzung
        Get
            Return objEingrenzung
        End Get
        Set(ByVal value As clsBuchungEingrenzung)
            objEingrenzung = value
            DataContext = Eingrenzung
        End Set
    End Property

    Public Sub GetEingrenzungen(ByVal E As clsBuchungEingrenzung)
        ' Values come from the bound Eingrenzung object, not from the controls, and an unset
        ' Eingrenzung causes a NullReferenceException here.
        With Eingrenzung
            E.LagerBuchen = .LagerBuchen
            E.LagerFürAbgang = .LagerFürAbgang
            E.LagerFürMengePrüfen = .LagerFürMengePrüfen
            E.LagerFürZugang = .LagerFürZugang
            E.LagerZugangBuchen = .LagerZugangBuchen
            E.LagerAbgangBuchen = .LagerAbgangBuchen
            E.LagerMengePrüfen = .LagerMengePrüfen
        End With
    End Sub

    ''' <summary>
    ''' Only False arguments change anything. A zero height removes the element from view regardless
    ''' of Visibility, so the Checked handlers cannot bring it back, and passing True later does not
    ''' restore it.
    ''' </summary>
    Public Sub SetLagerBuchungenOptionen(ByVal AbgangBuchen As Boolean, ByVal ZugangBuchen As Boolean, ByVal ZuAbgangBuchen As Boolean, ByVal LagermengePrüfen As Boolean)
        If AbgangBuchen = False Then
            Me.AbgangBuchen.Height = 0
            LagerFuerAbgang.Height = 0
            LLagerFuerAbgang.Height = 0
        End If
        If ZugangBuchen = False Then
            Me.ZugangBuchen.Height = 0
            LagerFuerZugang.Height = 0
            LLagerFuerZugang.Height = 0
        End If
        If ZuAbgangBuchen = False Then
            Me.ZuAbgangBuchen.Height = 0
        End If
        If LagermengePrüfen = False Then
            LagermengePruefen.Height = 0
            LagerFuerPruefung.Height = 0
        End If
    End Sub

    ''' <summary>
    ''' For outgoing bookings, only the outgoing warehouse list and its label are shown. Hidden,
    ''' unlike Collapsed, keeps the layout space of the other lists.
    ''' </summary>
    Private Sub AbgangBuchen_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles AbgangBuchen.Checked
        LagerFuerPruefung.Visibility = Windows.Visibility.Hidden
        LagerFuerAbgang.Visibility = Windows.Visibility.Visible
        LagerFuerZugang.Visibility = Windows.Visibility.Hidden
        LLagerFuerAbgang.Visibility = Windows.Visibility.Visible
        LLagerFuerZugang.Visibility = Windows.Visibility.Hidden
    End Sub

    Private Sub ZugangBuchen_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles ZugangBuchen.Checked
        LagerFuerPruefung.Visibility = Windows.Visibility.Hidden
        LagerFuerAbgang.Visibility = Windows.Visibility.Hidden
        LagerFuerZugang.Visibility = Windows.Visibility.Visible
        LLagerFuerAbgang.Visibility = Windows.Visibility.Hidden
        LLagerFuerZugang.Visibility = Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' A combined booking needs both a source and a target warehouse, so both lists and labels are
    ''' shown.
    ''' </summary>
    Private Sub ZuAbgangBuchen_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles ZuAbgangBuchen.Checked
        LagerFuerPruefung.Visibility = Windows.Visibility.Hidden
        LagerFuerAbgang.Visibility = Windows.Visibility.Visible
        LagerFuerZugang.Visibility = Windows.Visibility.Visible
        LLagerFuerAbgang.Visibility = Windows.Visibility.Visible
        LLagerFuerZugang.Visibility = Windows.Visibility.Visible
    End Sub

    Public Sub SetConnection(ByVal Con As System.Data.SqlClient.SqlConnection)
        Dim DS As DataSet = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.OpenDataset(Con, "SELECT Nummer, Bezeichnung FROM Lager ORDER BY Nummer")
        ' Items must be empty before ItemsSource is assigned, or WPF throws.
        LagerFuerZugang.Items.Clear()
        LagerFuerAbgang.Items.Clear()
        LagerFuerZugang.ItemsSource = DS.Tables(0).DefaultView
        LagerFuerAbgang.ItemsSource = DS.Tables(0).Copy.DefaultView
        LagerFuerPruefung.ItemsSource = DS.Tables(0).Copy.DefaultView
        ' Checking the outgoing option raises its Checked event, so the outgoing list is visible
        ' from the start.
        AbgangBuchen.IsChecked = True
        LagerBuchen.IsChecked = True
    End Sub

    ''' <summary>
    ''' Only the warehouse list for the quantity check stays visible. The booking lists and their
    ''' labels are hidden.
    ''' </summary>
    Private Sub LagermengePruefen_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles LagermengePruefen.Checked
        LagerFuerPruefung.Visibility = Windows.Visibility.Visible
        LagerFuerAbgang.Visibility = Windows.Visibility.Hidden
        LagerFuerZugang.Visibility = Windows.Visibility.Hidden
        LLagerFuerAbgang.Visibility = Windows.Visibility.Hidden
        LLagerFuerZugang.Visibility = Windows.Visibility.Hidden
    End Sub

End Class
