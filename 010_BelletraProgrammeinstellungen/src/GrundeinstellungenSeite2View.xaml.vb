' Code-behind for a settings page that lets the user pick the default payment type (cash or EC
' card) and saves the page's values when it unloads. The two payment handlers set the bound data
' context's DefaultZahlart and also store it through RegistryInt under one shared key. On load,
' the toggle buttons are checked to match that value. On unload, the view model's save routine
' runs, and a failed save makes this view the current content again.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports Quatero.Basis
Imports Belletra.Basis.KasseEnums
Imports Quatero.Basis.Registry
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class GrundeinstellungenSeite2View

    Inherits VorgabeViewControl


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        ' A False result means the view model refused to save, so the page puts itself back as the
        ' main window's current content.
        Dim result As Boolean = HandleSaveValues()
        If result = False Then
            Dim vorm = TryCast(DataContext, GrundeinstellungenSeite2ViewModel)
            If vorm IsNot Nothing Then
                MainWindowModel.CurrentContentView = Me

            End If
        End If

    End Sub

    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso Me.DataContext IsNot Nothing Then
            Dim vorm = TryCast(DataContext, GrundeinstellungenSeite2ViewModel)
            If vorm IsNot Nothing Then
                Return vorm.Unload_VorgabewerteSaveValues(Me.DataContext)
            End If
        End If
        ' Unloading proceeds when saving is switched off, or when there is no matching view model.
        Return True
    End Function

#Region "Kassenspezifische Events"

    Public Sub DefaultZahlart_Bar()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.DefaultZahlart = eZahlungsArten.Bar
        End If
        ' The value is stored even without a data context, under the same key the EC handler uses,
        ' so the last chosen button wins.
        RegistryInt.SaveSetting(RegistrySection.Artikel, "Kasse_DefaultZahlart", eZahlungsArten.Bar)
    End Sub

    Public Sub DefaultZahlart_EC()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.DefaultZahlart = eZahlungsArten.ECKartenzahlung
        End If
        RegistryInt.SaveSetting(RegistrySection.Artikel, "Kasse_DefaultZahlart", eZahlungsArten.ECKartenzahlung)
    End Sub

#End Region


    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        initDefaultZahlart()
    End Sub

    Private Sub initDefaultZahlart()
        Dim art = DataContext.DefaultZahlart
        ' Only cash and EC card are mapped, so any other stored payment type leaves both buttons
        ' as the XAML set them.
        If art = eZahlungsArten.Bar Then
            btnZahlungsart_Bar.IsChecked = True
            btnZahlungsart_EC.IsChecked = False
        ElseIf art = eZahlungsArten.ECKartenzahlung Then
            btnZahlungsart_Bar.IsChecked = False
            btnZahlungsart_EC.IsChecked = True
        End If
    End Sub
End Class
