' Shows today's sales and customer count next to the figures for a comparison day in the previous
' year, with the difference between them. WerteAnzeigen runs two queries through AbschlussDaten:
' one for today and one for the date that SharedFunktionen.WerkTagImLetztenJahr returns. From
' those results it derives absolute and percentage differences and a green or red brush for each
' measure. The numeric properties report changes through PropertyChanged, and the constructor
' makes the window its own data context so the XAML binds to them. Until WerteAnzeigen is called,
' all figures stay at zero.
Imports Quatero.Kasse.Daten
Imports System
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Belletra.FPC

Public Class TagesUmsatzImVergleich
    Inherits EvrovanWindow
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The interface event is kept private under another name so that the Friend Sub can be called
    ''' PropertyChanged without clashing with it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The name passed in must match the property name exactly, or bound controls are not
    ''' refreshed.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Holds today's shop revenue plus Besorgung revenue. WerteAnzeigen rounds each part to two
    ''' decimals.
    ''' </summary>
    Private m_Umsatz_Heute As Double
    Public Property Umsatz_Heute As Double
        Get
            Return m_Umsatz_Heute
        End Get
        Set(value As Double)
            m_Umsatz_Heute = value
            PropertyChanged("Umsatz_Heute")
        End Set
    End Property

    Private m_Umsatz_Vor As Double
    Public Property Umsatz_Vor As Double
        Get
            Return m_Umsatz_Vor
        End Get
        Set(value As Double)
            m_Umsatz_Vor = value
            PropertyChanged("Umsatz_Vor")
        End Set
    End Property

    Private m_Umsatz_Diff_Absolut As Double
    Public Property Umsatz_Diff_Absolut As Double
        Get
            Return m_Umsatz_Diff_Absolut
        End Get
        Set(value As Double)
            m_Umsatz_Diff_Absolut = value
            PropertyChanged("Umsatz_Diff_Absolut")
        End Set
    End Property

    Private m_Umsatz_Diff_Prozent As Double
    Public Property Umsatz_Diff_Prozent As Double
        Get
            Return m_Umsatz_Diff_Prozent
        End Get
        Set(value As Double)
            m_Umsatz_Diff_Prozent = value
            PropertyChanged("Umsatz_Diff_Prozent")
        End Set
    End Property

    Private m_Anzahl_Heute As Integer
    Public Property Anzahl_Heute As Integer
        Get
            Return m_Anzahl_Heute
        End Get
        Set(value As Integer)
            m_Anzahl_Heute = value
            PropertyChanged("Anzahl_Heute")
        End Set
    End Property

    Private m_Anzahl_Vor As Integer
    Public Property Anzahl_Vor As Integer
        Get
            Return m_Anzahl_Vor
        End Get
        Set(value As Integer)
            m_Anzahl_Vor = value
            PropertyChanged("Anzahl_Vor")
        End Set
    End Property

    Private m_Anzahl_Diff_Absolut As Integer
    Public Property Anzahl_Diff_Absolut As Integer
        Get
            Return m_Anzahl_Diff_Absolut
        End Get
        Set(value As Integer)
            m_Anzahl_Diff_Absolut = value
            PropertyChanged("Anzahl_Diff_Absolut")
        End Set
    End Property

    ''' <summary>
    ''' Double rather than Integer, because the percentage of two counts is usually fractional.
    ''' </summary>
    Private m_Anzahl_Diff_Prozent As Double
    Public Property Anzahl_Diff_Prozent As Double
        Get
            Return m_Anzahl_Diff_Prozent
        End Get
        Set(value As Double)
            m_Anzahl_Diff_Prozent = value
            PropertyChanged("Anzahl_Diff_Prozent")
        End Set
    End Property

    ''' <summary>
    ''' Both brushes start black, and WerteAnzeigen replaces them with green or red.
    ''' </summary>
    Private m_Anzahl_Farbe As SolidColorBrush = Brushes.Black
    Public Property Anzahl_Farbe As SolidColorBrush
        Get
            Return m_Anzahl_Farbe
        End Get
        Set(value As SolidColorBrush)
            m_Anzahl_Farbe = value
        End Set
    End Property

    Private m_Umsatz_Farbe As SolidColorBrush = Brushes.Black
    Public Property Umsatz_Farbe As SolidColorBrush
        Get
            Return m_Umsatz_Farbe
        End Get
        Set(value As SolidColorBrush)
            m_Umsatz_Farbe = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the two compared dates as short date strings, shown as column headings.
    ''' </summary>
    Private m_lblHeute As String
    Public Property lblHeute As String
        Get
            Return m_lblHeute
        End Get
        Set(value As String)
            m_lblHeute = value
        End Set
    End Property

    Private m_lblVorJahr As String
    Public Property lblVorJahr As String
        Get
            Return m_lblVorJahr
        End Get
        Set(value As String)
            m_lblVorJahr = value
        End Set
    End Property

    ''' <summary>
    ''' Queries today, then the comparison day, computes the differences and picks the colours. Each
    ''' numeric setter raises its own notification as it is assigned.
    ''' </summary>
    Public Sub WerteAnzeigen()
        Dim AbschlussDaten As New Daten.AbschlussDaten
        ' These settings cover register numbers 1 to 98 and all payment kinds. The previous-year
        ' query reuses them and changes only the dates.
        AbschlussDaten.KassenNr = 1
        AbschlussDaten.Bis_KassenNr = 98
        AbschlussDaten.ZahlungsArt = Daten.Vorgabewerte.eZahlungsArten.Alle
        ' The range spans the whole day, from 00:00 to 23:59.
        AbschlussDaten.Von_Datum = CDate(Now.Day & "." & Now.Month & "." & Now.Year & " 00:00")
        AbschlussDaten.Bis_Datum = CDate(Now.Day & "." & Now.Month & "." & Now.Year & " 23:59")
        ' The count passes through Math.Round before CInt, so a fractional result is rounded
        ' rather than truncated.
        Anzahl_Heute = CInt(Math.Round(AbschlussDaten.Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Kunden_Anzahl), 2))
        Umsatz_Heute = Math.Round(AbschlussDaten.Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Umsatz_Laden), 2)
        Dim Differenz As DateTime
        Dim heuteAusJahrZuvor As Boolean = True
        ' Besorgung revenue is added on top of shop revenue, so Umsatz_Heute is a total.
        Umsatz_Heute += Math.Round(AbschlussDaten.Get_BesorgungsUmsatz(Daten.AbschlussDaten.eUmsatzArt.Gesamt), 2)
        Differenz = Now
        lblHeute = Differenz.ToShortDateString
        ' Differenz is first today, used for lblHeute, and is then replaced by the comparison date
        ' used for the second query.
        Differenz = SharedFunktionen.WerkTagImLetztenJahr(Differenz)
        lblVorJahr = Differenz.ToShortDateString
        AbschlussDaten.Von_Datum = CDate(Differenz.Day & "." & Differenz.Month & "." & Differenz.Year & " 00:00")
        AbschlussDaten.Bis_Datum = CDate(Differenz.Day & "." & Differenz.Month & "." & Differenz.Year & " 23:59")
        ' The previous-year values are taken without the two-decimal rounding applied to today's.
        Anzahl_Vor = CInt(AbschlussDaten.Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Kunden_Anzahl))
        Umsatz_Vor = AbschlussDaten.Get_AbschlussDaten(Daten.AbschlussDaten.DatenArt_Abschluss.Umsatz_Laden)
        Dim VorjahrGleichesDatumAusWerkTag As Boolean = True
        Umsatz_Vor += AbschlussDaten.Get_BesorgungsUmsatz(Daten.AbschlussDaten.eUmsatzArt.Gesamt)

        Umsatz_Diff_Absolut = Umsatz_Heute - Umsatz_Vor
        Anzahl_Diff_Absolut = Anzahl_Heute - Anzahl_Vor
        If UtilDouble.NumLeer(Umsatz_Vor) = False Then
            ' For example, 1100 today against 1000 before gives ((1100/1000) - 1) * 100 = 10. When
            ' NumLeer reports the previous value as empty, the percentage is 0, which avoids
            ' dividing by it.
            Umsatz_Diff_Prozent = ((Umsatz_Heute / Umsatz_Vor) - 1) * 100
        Else
            Umsatz_Diff_Prozent = 0
        End If
        If UtilDouble.NumLeer(Anzahl_Vor) = False Then
            ' The / operator on two Integers yields a Double, so 45 against 50 gives -10 and not
            ' 0.
            Anzahl_Diff_Prozent = ((Anzahl_Heute / Anzahl_Vor) - 1) * 100
        Else
            Anzahl_Diff_Prozent = 0
        End If

        ' Only a strictly higher value turns green, so equal figures show red.
        If Umsatz_Heute > Umsatz_Vor Then
            Umsatz_Farbe = Brushes.Green
        Else
            Umsatz_Farbe = Brushes.Red
        End If
        If Anzahl_Heute > Anzahl_Vor Then
            Anzahl_Farbe = Brushes.Green
        Else
            Anzahl_Farbe = Brushes.Red
        End If

    End Sub
    ''' <summary>
    ''' Making the window its own DataContext lets the XAML bindings resolve directly against these
    ''' properties.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        MyBase.DataContext = Me
    End Sub
End Class
