' A WPF user control for choosing a date range. A preset period, chosen through
' ZeitraumDefaultSetzen, is turned into from and to dates by ZeitraumGeändert. Separate time
' strings combine with the dates into full start and end timestamps. The range values are
' dependency properties whose setters also raise INotifyPropertyChanged for the property and for
' the derived timestamp. The constructor builds the XAML first, then Init binds the control to
' itself and loads the preset periods.
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Forms
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Public Class DatumsEingrenzung
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Starts True and is set False in Init once the XAML has been built.
    ''' </summary>
    Private Property m_BeimLaden As Boolean = True
    Private m_DatumEingabeMoeglich As Boolean
    Private m_colZeitraum As Collection

#Region "Properties"
    ' Datumseingabe ist möglich
    Public Shared ReadOnly DatumEingabeMoeglichProperty As DependencyProperty = _
               DependencyProperty.Register("DatumEingabeMoeglich", GetType(Boolean), GetType(DatumsEingrenzung), _
            New PropertyMetadata(True, New PropertyChangedCallback(AddressOf DatumEingabeMoeglichChanged)))
    Private Shared Sub DatumEingabeMoeglichChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("DatumEingabeMoeglichChanged ausgelöst")
    End Sub
    ''' <summary>
    ''' Defaults to True. When False, ZeitraumGeändert refuses any period other than Heute and pins
    ''' both dates to today.
    ''' </summary>
    Public Property DatumEingabeMoeglich As Boolean
        Get
            Return CBool(GetValue(DatumEingabeMoeglichProperty))
        End Get
        Set(value As Boolean)
            SetValue(DatumEingabeMoeglichProperty, value)
            PropertyChanged("DatumEingabeMoeglich")
        End Set
    End Property


    Public Shared ReadOnly ZeitraumDefaultSetzenProperty As DependencyProperty = _
               DependencyProperty.Register("ZeitraumDefaultSetzen", GetType(Quatero.Kasse.Daten.Vorgabewerte.eZeitraum), GetType(DatumsEingrenzung), _
            New PropertyMetadata(eZeitraum.Heute, New PropertyChangedCallback(AddressOf ZeitraumDefaultChanged)))

    Private Shared Sub ZeitraumDefaultChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("ZeitraumDefaultsetzen ausgelöst")
        Dim x = TryCast(d, DatumsEingrenzung)
        ' The enum member name is passed as the period text, and its numeric value becomes the
        ' combo index, so the combo's items must follow the enum's order; a value of 2 selects the
        ' third item.
        x.ZeitraumGeändert(e.NewValue.ToString)
        x.cbxZeitraum.SelectedIndex = CInt(e.NewValue)

    End Sub
    Public Property ZeitraumDefaultSetzen As eZeitraum
        Get
            ' CInt gives the stored enum's number, which converts back to eZeitraum on return.
            Return CInt(GetValue(ZeitraumDefaultSetzenProperty))
        End Get
        Set(value As eZeitraum)
            SetValue(ZeitraumDefaultSetzenProperty, value)
            ' Only the _Int name is announced, so bindings on the integer view refresh; SetValue
            ' itself runs ZeitraumDefaultChanged when the value changes.
            PropertyChanged("ZeitraumDefaultSetzen_Int")
        End Set
    End Property
    ''' <summary>
    ''' Integer view of the same dependency property; reads and writes go through
    ''' ZeitraumDefaultSetzen, so setting it also runs the change callback.
    ''' </summary>
    Public Property ZeitraumDefaultSetzen_Int As Integer
        Get
            Return CInt(ZeitraumDefaultSetzen)
        End Get
        Set(value As Integer)
            ZeitraumDefaultSetzen = CType(value, eZeitraum)
            PropertyChanged("ZeitraumDefaultSetzen_Int")
        End Set
    End Property

    Public Shared ReadOnly VonDatumProperty As DependencyProperty = _
               DependencyProperty.Register("VonDatum", GetType(Date), GetType(DatumsEingrenzung), _
            New PropertyMetadata(Date.Today, New PropertyChangedCallback(AddressOf VonDatumChanged)))

    Private Shared Sub VonDatumChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("VoNDatumsetzen ausgelöst")

    End Sub
    Public Property VonDatum As Date
        Get
            Return CDate(GetValue(VonDatumProperty))
        End Get
        Set(value As Date)
            ' VonDatumUndZeit is announced too because it is built from this date. A binding
            ' writes through SetValue directly, skips this setter and raises neither notification,
            ' since VonDatumChanged only prints.
            SetValue(VonDatumProperty, value)
            PropertyChanged("VonDatum")
            PropertyChanged("VonDatumUndZeit")
        End Set
    End Property

    ' von Uhrzeit ist bereits als String mit : gegeben
    Public Shared ReadOnly VonUhrZeitProperty As DependencyProperty = _
               DependencyProperty.Register("VonUhrZeit", GetType(String), GetType(DatumsEingrenzung), _
            New PropertyMetadata("06:00", New PropertyChangedCallback(AddressOf VonUhrZeitChanged)))

    Private Shared Sub VonUhrZeitChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("VonUhrZeitsetzen ausgelöst")
    End Sub
    Public Property VonUhrZeit As String
        Get
            ' The stored text is parsed with CDate and turned back into text, so the caller gets
            ' the culture's time format, and "06:00" may come back as "06:00:00"; text that is no
            ' valid time throws here.
            Return CDate(GetValue(VonUhrZeitProperty))
        End Get
        Set(value As String)
            SetValue(VonUhrZeitProperty, value)
            PropertyChanged("VonUhrZeit")
            PropertyChanged("VonDatumUndZeit")
        End Set
    End Property

    Public Shared ReadOnly BisDatumProperty As DependencyProperty = _
           DependencyProperty.Register("BisDatum", GetType(Date), GetType(DatumsEingrenzung), _
        New PropertyMetadata(Date.Today, New PropertyChangedCallback(AddressOf BisDatumChanged)))

    Private Shared Sub BisDatumChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("BisDatumsetzen ausgelöst")
    End Sub
    Public Property BisDatum As Date
        Get
            Return CDate(GetValue(BisDatumProperty))
        End Get
        Set(value As Date)
            SetValue(BisDatumProperty, value)
            PropertyChanged("BisDatum")
            PropertyChanged("BisDatumUndZeit")
        End Set
    End Property

    ' bis Uhrzeit ist bereits als String mit : gegeben
    Public Shared ReadOnly BisUhrZeitProperty As DependencyProperty = _
               DependencyProperty.Register("BisUhrZeit", GetType(String), GetType(DatumsEingrenzung), _
            New PropertyMetadata("23:59", New PropertyChangedCallback(AddressOf BisUhrZeitChanged)))

    Private Shared Sub BisUhrZeitChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("BisUhrZeitsetzen ausgelöst")
    End Sub
    Public Property BisUhrZeit As String
        Get
            ' Same round trip through CDate as VonUhrZeit.
            Return CDate(GetValue(BisUhrZeitProperty))
        End Get
        Set(value As String)
            SetValue(BisUhrZeitProperty, value)
            PropertyChanged("BisUhrZeit")
            PropertyChanged("BisDatumUndZeit")
        End Set
    End Property

    ReadOnly Property VonDatumUndZeit As Date
        Get
            ' Joins the date's short date text with the raw stored time text and parses the result
            ' with the current culture; today with the default "06:00" yields today at 06:00.
            Return CDate(CDate(GetValue(VonDatumProperty)).ToShortDateString & " " & GetValue(VonUhrZeitProperty))
        End Get
    End Property
    ReadOnly Property BisDatumUndZeit As Date
        Get
            Dim dat = CDate(GetValue(BisDatumProperty))
            ' CStr of a date whose time is midnight gives only the date, so with the default
            ' "23:59" the result is that day at 23:59.
            Return CDate(CStr(dat) & " " & GetValue(BisUhrZeitProperty))
        End Get
    End Property

    Public Property colZeitraum As Collection
        Get
            Return m_colZeitraum
        End Get
        Set(value As Collection)
            m_colZeitraum = value
            ' The notification lets bindings on the period list, resolved through DataContext,
            ' pick up a new collection.
            PropertyChanged("colZeitraum")
        End Set
    End Property

#End Region


    ''' <summary>
    ''' The interface event is private under another name; PropertyChanged(Name) is the only place
    ''' the shown code raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    Private Sub Init()

        ' Makes the control its own binding source, so XAML bindings resolve against these
        ' properties.
        DataContext = Me
        m_BeimLaden = False

        colZeitraum = VorgabenVerwalten.globalVorgaben.GetDatumsBereicheCollection

        System.Diagnostics.Debug.Print("DatumEingabeMoeglich:" & DatumEingabeMoeglich)

    End Sub
    Public Sub New()
        InitializeComponent()
        ' Init must follow InitializeComponent, and callbacks that touch cbxZeitraum or the date
        ' pickers need the controls it creates.
        Init()
    End Sub

    ''' <summary>
    ''' ZeitraumHeute oder Datumswerte gesetzt
    ''' </summary>
    ''' <param name="strZeitraum"></param>
    ''' <remarks></remarks>
    Public Sub ZeitraumGeändert(ByVal strZeitraum As String)
        ' Without date entry, any non-empty period other than Heute is refused with a message,
        ' while an empty period just resets both dates to today.
        If Not DatumEingabeMoeglich Then
            ' nur für Heute
            If Not UtilString.IsStringLeer(strZeitraum) AndAlso strZeitraum <> "Heute" Then
                EvrovanMsgBox.Show("Sie können hier nur den aktuellen Tag wählen", EvrovanMsgBoxStyle.PictureInformation)
                cbxZeitraum.SelectedItem = 1
                ' If the stored period differs, this re-enters ZeitraumDefaultChanged, which calls
                ' this method again with Heute and selects the Heute index.
                ZeitraumDefaultSetzen = eZeitraum.Heute
            End If
            tbxVonDatum.SelectedDate = Date.Today
            tbxBisDatum.SelectedDate = Date.Today
        Else
            ' Underscores in the period text become spaces before GetEingrenzung turns it into a
            ' Von/Bis pair, so "A_B" is looked up as "A B".
            Dim d = UtilDate.GetEingrenzung(strZeitraum.Replace("_", " "))
            tbxVonDatum.SelectedDate = d.Von
            tbxBisDatum.SelectedDate = d.Bis
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so selections reaching this handler change no dates.
    ''' </summary>
    Private Sub cbxZeitraum_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
    End Sub

End Class
