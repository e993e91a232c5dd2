' Provides a settings view for article ordering and its view model, which asks for confirmation
' before one of its flags changes. The view's Loaded handler clears the model's Loading flag, so
' values set during initial binding apply silently and later user changes to CheckInBestellstapel
' go through a confirmation dialog. On unload, the view writes the BelbetixNichtAlsDefault choice
' to the "IgnDefLiefVorschl" setting.
Imports System.Windows

Public Class ArtikelBestellen
    Inherits Schnittstellen.VorgabeViewControl

    ''' <summary>
    ''' After the base unload, stores the current global address number under "IgnDefLiefVorschl"
    ''' when BelbetixNichtAlsDefault is set, otherwise "0". Nothing is saved if the DataContext is
    ''' not an ArtikelBestellenViewModel.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If DataContext IsNot Nothing Then
            Dim artikelbestellen As ArtikelBestellenViewModel = TryCast(DataContext, ArtikelBestellenViewModel)
            If artikelbestellen IsNot Nothing Then
                If artikelbestellen.BelbetixNichtAlsDefault Then
                    Call Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("IgnDefLiefVorschl", CStr(Basis.Variables.GlobalVar.KOE_AdressNr))
                Else
                    Call Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("IgnDefLiefVorschl", CStr(0))
                End If
            End If

        End If

    End Sub

    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' DataContext is accessed late-bound here. Clearing Loading marks the end of initial
        ' binding, so later changes to CheckInBestellstapel ask for confirmation.
        DataContext.Loading = False
    End Sub
End Class

Public Class ArtikelBestellenViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Stays True until the view's Loaded handler clears it. While True, the CheckInBestellstapel
    ''' setter applies values without a prompt.
    ''' </summary>
    Public Property Loading As Boolean = True

    Public Property CheckInBestellstapel As Boolean
        Get
            Return _CheckInBestellstapel
        End Get
        Set(value As Boolean)
            If CheckInBestellstapel = value Then Exit Property

            If Not Loading Then
                If Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll dieser Wert wirklich geändert werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation,
                                                  "Wert ändern", "Wert nicht ändern", "ArtikelErweitertView", "Wert ändern") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                    SetAndNotify(_CheckInBestellstapel, value, Function() CheckInBestellstapel)
                Else
                    ' The user declined, so the old value is re-notified through the dispatcher
                    ' after the current binding update has finished. This makes the bound control
                    ' show the unchanged value again.
                    Application.Current.Dispatcher.BeginInvoke(New Action(Sub()
                                                                               SetAndNotify(_CheckInBestellstapel, _CheckInBestellstapel, Function() CheckInBestellstapel)
                                                                           End Sub))
                End If
            Else
                SetAndNotify(_CheckInBestellstapel, value, Function() CheckInBestellstapel)
            End If
        End Set
    End Property
    Private _CheckInBestellstapel As Boolean

    Public Property BelbetixNichtAlsDefault As Boolean
        Get
            Return _BelbetixNichtAlsDefault
        End Get
        Set(value As Boolean)
            If _BelbetixNichtAlsDefault = value Then Exit Property

            SetAndNotify(_BelbetixNichtAlsDefault, value, Function() BelbetixNichtAlsDefault)
        End Set
    End Property
    Private _BelbetixNichtAlsDefault As Boolean

    ''' <summary>
    ''' Uses Hidden rather than Collapsed, so the control keeps its layout space for non-Belbetix
    ''' registrations.
    ''' </summary>
    Public ReadOnly Property BelbetixNichtAlsDefaultVisible As Windows.Visibility

        Get
            If Basis.Variables.GlobalVar.LiBraSRegistierung.BelbetixKunde Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get

    End Property


End Class
