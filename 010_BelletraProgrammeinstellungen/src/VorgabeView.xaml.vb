' Pairs an empty view class for the FilialModulV2 event intervals with its view model, which holds
' six integer settings as bindable properties. The view takes all its behaviour from
' VorgabeViewControl. The view model only stores values and raises change notification, with no
' range or unit checks.
Imports System.Windows
Imports System.Windows.Controls
Imports Belletra.ApiConnector
Imports System.Linq.Expressions
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF
Imports Belletra.Basis.WPF.Controls
Imports Belletra.Basis.Tools

''' <summary>
''' Interaktionslogik für VorgabeView.xaml
''' </summary>
Public Class FilialModulV2_EventIntervalle
    Inherits VorgabeViewControl

End Class

''' <summary>
''' Each setter returns early when the new value equals the current one, so a notification follows
''' only a real change. Zero and negative numbers are accepted as they are.
''' </summary>
Public Class FilialModulV2_EventintervalleViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Backing fields start at 0 until a binding or other code assigns a value.
    ''' </summary>
    Private _EventAbrufIntervall As Integer
    Private _EvenNachsendeIntervall As Integer
    Private _ArtikelDatenMaxBatchSize As Integer
    Private _AdressDatenMaxBatchSize As Integer
    Private _MinutenBestMeldung As Integer
    Private _MaxArtikelEventsPerTask As Integer

    Public Property EventAbrufIntervall As Integer

        Get
            Return _EventAbrufIntervall
        End Get
        Set(ByVal value As Integer)
            If _EventAbrufIntervall = value Then Exit Property
            SetAndNotify(_EventAbrufIntervall, value)
        End Set

    End Property

    ''' <summary>
    ''' Spelled EvenNachsendeIntervall; bindings must use this exact name.
    ''' </summary>
    Public Property EvenNachsendeIntervall As Integer

        Get
            Return _EvenNachsendeIntervall
        End Get
        Set(ByVal value As Integer)
            If _EvenNachsendeIntervall = value Then Exit Property
            SetAndNotify(_EvenNachsendeIntervall, value)
        End Set

    End Property

    Public Property ArtikelDatenMaxBatchSize As Integer

        Get
            Return _ArtikelDatenMaxBatchSize
        End Get
        Set(ByVal value As Integer)
            If _ArtikelDatenMaxBatchSize = value Then Exit Property
            SetAndNotify(_ArtikelDatenMaxBatchSize, value)
        End Set

    End Property

    Public Property AdressDatenMaxBatchSize As Integer

        Get
            Return _AdressDatenMaxBatchSize
        End Get
        Set(ByVal value As Integer)
            If _AdressDatenMaxBatchSize = value Then Exit Property
            SetAndNotify(_AdressDatenMaxBatchSize, value)
        End Set

    End Property

    Public Property MinutenBestMeldung As Integer

        Get
            Return _MinutenBestMeldung
        End Get
        Set(ByVal value As Integer)
            If _MinutenBestMeldung = value Then Exit Property
            SetAndNotify(_MinutenBestMeldung, value)
        End Set

    End Property

    Public Property MaxArtikelEventsPerTask As Integer

        Get
            Return _MaxArtikelEventsPerTask
        End Get
        Set(ByVal value As Integer)
            If _MaxArtikelEventsPerTask = value Then Exit Property
            SetAndNotify(_MaxArtikelEventsPerTask, value)
        End Set

    End Property

End Class
