' Offers a choice of VAT rate through three radio buttons (btnVoll, btnHalb, btnKeine) and keeps
' them in step with two dependency properties of type eMwsSatz. Setting either property, whether
' directly, by binding or through Mwst_Voll, Mwst_Halb and Mwst_Keine, runs a change callback that
' checks the matching button. Init runs from the constructor after InitializeComponent. It labels
' two buttons with percentages from the global defaults and checks the half-rate button to match
' both properties' default.
Imports System.Windows.Controls
Imports System.Windows
Imports System.Data.SqlClient
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Public Class MwstAuswahlOhneRahmen
    Implements INotifyPropertyChanged

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises INotifyPropertyChanged.PropertyChanged, which is declared under the private name
    ''' CallPropertyChanged, so other code in the assembly notifies through this method by passing
    ''' the property name.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' The default is Mehrwertsteuersatz_Halber. WPF runs the callback only when a new value
    ''' differs from the stored one, so the buttons' initial state comes from Init and not from this
    ''' registration.
    ''' </summary>
    Public Shared ReadOnly MwstAuswahlDefaultSetzenProperty As DependencyProperty =
        DependencyProperty.Register("MwstAuswahlDefaultSetzen", GetType(eMwsSatz), GetType(MwstAuswahlOhneRahmen), New PropertyMetadata(eMwsSatz.Mehrwertsteuersatz_Halber, AddressOf MwstAuswahlDefaultChanged))

    Private Shared Sub MwstAuswahlDefaultChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Debug.Print("MwstDefaultsetzen ausgelöst")
        Dim src = TryCast(d, MwstAuswahlOhneRahmen)
        If src IsNot Nothing Then
            ' Values other than the three listed cases leave the buttons unchanged. Checking one
            ' radio button unchecks the others that share its group.
            Select Case e.NewValue
                Case eMwsSatz.Mehrwertsteuersatz_Voller
                    src.btnVoll.IsChecked = True
                Case eMwsSatz.Mehrwertsteuersatz_Halber
                    src.btnHalb.IsChecked = True
                Case eMwsSatz.Keine_Mehrwertsteuer
                    src.btnKeine.IsChecked = True
            End Select

        End If
    End Sub


    Public Property MwstAuswahlDefaultSetzen As eMwsSatz
        Get
            Return GetValue(MwstAuswahlDefaultSetzenProperty)
        End Get
        Set(ByVal value As eMwsSatz)
            SetValue(MwstAuswahlDefaultSetzenProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Puts all three buttons into one named group so that they exclude each other. Distinct names
    ''' keep the buttons of separate instances independent.
    ''' </summary>
    Public WriteOnly Property Gruppe As String
        Set(value As String)
            btnHalb.GroupName = value
            btnVoll.GroupName = value
            btnKeine.GroupName = value
        End Set
    End Property
    Public Shared ReadOnly MwstAuswahlSetzenProperty As DependencyProperty =
    DependencyProperty.Register("MwstAuswahlSetzen", GetType(eMwsSatz), GetType(MwstAuswahlOhneRahmen), New PropertyMetadata(eMwsSatz.Mehrwertsteuersatz_Halber, AddressOf MwstAuswahlChanged))

    Private Shared Sub MwstAuswahlChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Debug.Print("MwstAuswahlChanged ausgelöäst")
        Dim src = TryCast(d, MwstAuswahlOhneRahmen)
        If src IsNot Nothing Then

            ' Same mapping as MwstAuswahlDefaultChanged: for example, setting Keine_Mehrwertsteuer
            ' checks btnKeine.
            Select Case e.NewValue
                Case eMwsSatz.Mehrwertsteuersatz_Voller
                    src.btnVoll.IsChecked = True
                Case eMwsSatz.Mehrwertsteuersatz_Halber
                    src.btnHalb.IsChecked = True
                Case eMwsSatz.Keine_Mehrwertsteuer
                    src.btnKeine.IsChecked = True
            End Select

        End If
    End Sub

    Public Property MwstAuswahlSetzen() As eMwsSatz
        Get
            Return GetValue(MwstAuswahlSetzenProperty)
        End Get
        Set(ByVal value As eMwsSatz)
            SetValue(MwstAuswahlSetzenProperty, value)

        End Set
    End Property

    ''' <summary>
    ''' Each shortcut writes through the dependency property so that the callback updates the
    ''' buttons. Calling one with the value already stored changes nothing.
    ''' </summary>
    Public Sub Mwst_Voll()
        MwstAuswahlSetzen = eMwsSatz.Mehrwertsteuersatz_Voller
    End Sub
    Public Sub Mwst_Halb()
        MwstAuswahlSetzen = eMwsSatz.Mehrwertsteuersatz_Halber
    End Sub
    Public Sub Mwst_Keine()
        MwstAuswahlSetzen = eMwsSatz.Keine_Mehrwertsteuer
    End Sub
    Private Sub Init()
        ' The factor for key "2" is multiplied by 100 and passed to SetNachkomma with 0, then " %"
        ' is appended. For example, a factor of 0.07 hands 7 to SetNachkomma. The content of
        ' btnKeine is not set here.
        btnHalb.Content = UtilDouble.SetNachkomma(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("2", False, False) * 100, 0) & " %"
        btnVoll.Content = UtilDouble.SetNachkomma(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("1", False, False) * 100, 0) & " %"

        ' Both properties start at Mehrwertsteuersatz_Halber without any change, so neither
        ' callback checks a button at startup. This line supplies that initial state.
        btnHalb.IsChecked = True

    End Sub


    ''' <summary>
    ''' Init must follow InitializeComponent because it uses the buttons that InitializeComponent
    ''' creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub
End Class
