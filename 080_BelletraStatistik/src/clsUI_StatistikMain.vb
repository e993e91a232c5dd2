Imports System.Windows
Imports System.Windows.Controls.DataVisualization.Charting
Imports Belletra.Statistik.Daten

''' <summary>
''' View model of the sales statistics window: the turnover of the chosen kind by day, week,
''' month and year against the year before, in the four grids and their line charts.
''' </summary>
Public Class clsUI_StatistikMain

    Private ReadOnly _Window As StatistikMain
    Public ReadOnly Property Tag As New clsDaten_Statistik_Tag
    Public ReadOnly Property Woche As New clsDaten_Statistik_Woche
    Public ReadOnly Property Monat As New clsDaten_Statistik_Monat
    Public ReadOnly Property Jahr As New clsDaten_Statistik_Jahr
    Public Property UmsatzArt As Storeds.eUmsatzArt = Storeds.eUmsatzArt.Kasse_Rechnung_Gesamt

    Public Sub New(window As StatistikMain)
        _Window = window
        With _Window
            .StatistikGrid_Tag.ItemsSource = Tag.Rows
            .StatistikGrid_Woche.ItemsSource = Woche.Rows
            .StatistikGrid_Monat.ItemsSource = Monat.Rows
            .StatistikGrid_Jahr.ItemsSource = Jahr.Rows
            SerieSetzen(.objLineSeriesTagAktuell, Tag.Rows, "Datum", "Umsatz_Gesamt")
            SerieSetzen(.objLineSeriesTagVorjahr, Tag.Rows, "Datum", "Umsatz_Gesamt_VorJahr")
            SerieSetzen(.objLineSeriesWocheAktuell, Woche.Rows, "Woche", "Umsatz_Gesamt")
            SerieSetzen(.objLineSeriesWocheVorjahr, Woche.Rows, "Woche", "Umsatz_Gesamt_VorJahr")
            SerieSetzen(.objLineSeriesMonatAktuell, Monat.Rows, "Monat", "Umsatz_Gesamt")
            SerieSetzen(.objLineSeriesMonatVorjahr, Monat.Rows, "Monat", "Umsatz_Gesamt_VorJahr")
            SerieSetzen(.objLineSeriesJahrAktuell, Jahr.Rows, "Jahr", "Umsatz_Gesamt")
            ' A window that the licence check has hidden reads nothing.
            AddHandler .Loaded, Sub() If _Window.Visibility = Visibility.Visible Then Laden()
            AddHandler .btnGrafik.Click, Sub() GrafikUmschalten()
            AddHandler .btnReorg.Click, Sub() Reorganisieren()
            AddHandler .chkExaktdatum.Click, Sub() Laden()
        End With
    End Sub

    Private Shared Sub SerieSetzen(serie As LineSeries, rows As IEnumerable, x As String, y As String)
        serie.ItemsSource = rows
        serie.IndependentValuePath = x
        serie.DependentValuePath = y
    End Sub

    ''' <summary>Reads the four statistics; with the exact date the current week and month end today.</summary>
    Public Sub Laden()
        Woche.BisAktTag = _Window.chkExaktdatum.IsChecked.GetValueOrDefault
        Monat.BisAktTag = Woche.BisAktTag
        Tag.Lesen(UmsatzArt)
        Woche.Lesen(UmsatzArt)
        Monat.Lesen(UmsatzArt)
        Jahr.Lesen(UmsatzArt)
    End Sub

    ''' <summary>Shows the charts in place of the grids, or the grids again.</summary>
    Private Sub GrafikUmschalten()
        With _Window
            Dim grafik As Boolean = .grpChartTag.Visibility <> Visibility.Visible
            For Each g In { .grpChartTag, .grpChartWoche, .grpChartMonat, .grpChartJahr}
                g.Visibility = If(grafik, Visibility.Visible, Visibility.Collapsed)
            Next
            For Each g In { .grpTag, .grpWoche, .grpMonat, .grpJahr}
                g.Visibility = If(grafik, Visibility.Collapsed, Visibility.Visible)
            Next
        End With
    End Sub

    ''' <summary>Rebuilds the turnover tables of the statistics and reads them anew.</summary>
    Private Sub Reorganisieren()
        If New Storeds().StatistikReorg() Then Laden()
    End Sub
End Class
