' A user control for choosing a VAT rate with three radio buttons. Two dependency properties each
' check the matching button when their value changes. The public Mwst_ methods write the rate
' property, which routes back through the same callback. The constructor labels the half and full
' buttons as percentages taken from the global defaults.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Basis.Datentypen

#Const DEBUG = True
    ''' <summary>
    ''' Interaktionslogik für MwstAuswahl.xaml
    ''' </summary>
Partial Public Class MwstAuswahl
    Inherits UserControl
    Implements INotifyPropertyChanged

#Region "Standard MemberVariablen"
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the INotifyPropertyChanged event for the given property name.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region

    ''' <summary>
    ''' Typed as Integer with a default of 1, but its callback compares the new value against
    ''' eMwsSatz members, so a value matching none of them leaves every button as it was.
    ''' </summary>
    Public Shared ReadOnly MwstAuswahlDefaultSetzenProperty As DependencyProperty = DependencyProperty.Register("MwstAuswahlDefaultSetzen", GetType(Integer), GetType(MwstAuswahl), New PropertyMetadata(1, AddressOf MwstAuswahlDefaultChanged))
    Public Shared ReadOnly MwstAuswahlSetzenProperty As DependencyProperty = DependencyProperty.Register("MwstAuswahlSetzen", GetType(eMwsSatz), GetType(MwstAuswahl), New PropertyMetadata(eMwsSatz.Halb, AddressOf MwstAuswahlChanged))


    Private Shared Sub MwstAuswahlDefaultChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
#If DEBUG Then
        Debug.Print("MwstDefaultsetzen ausgelöst")
#End If
        Dim ctl As MwstAuswahl = TryCast(d, MwstAuswahl)
        If Not ctl Is Nothing Then
            Select Case e.NewValue
                Case eMwsSatz.Voll
                    ctl.btnVoll.IsChecked = True
                Case eMwsSatz.Halb
                    ctl.btnHalb.IsChecked = True
                ' Unlike MwstAuswahlChanged, only Null selects the no-rate button here; KeinSatz
                ' matches no case.
                Case eMwsSatz.Null 'keine
                    ctl.btnKeine.IsChecked = True
            End Select
        End If
    End Sub

    Public Property MwstAuswahlDefaultSetzen As Integer
        Get
            Return GetValue(MwstAuswahlDefaultSetzenProperty)
        End Get
        Set(ByVal value As Integer)
            SetValue(MwstAuswahlDefaultSetzenProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' WPF runs this only when the effective value changes, so the default Halb alone never checks
    ''' a button.
    ''' </summary>
    Private Shared Sub MwstAuswahlChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
#If DEBUG Then
        Debug.Print("MwstAuswahlChanged ausgelöäst")
#End If


        Dim ctl As MwstAuswahl = TryCast(d, MwstAuswahl)
        If Not ctl Is Nothing Then
            Select Case e.NewValue
                Case eMwsSatz.Voll
                    ctl.btnVoll.IsChecked = True
                Case eMwsSatz.Halb
                    ctl.btnHalb.IsChecked = True
                Case eMwsSatz.Null, eMwsSatz.KeinSatz
                    ctl.btnKeine.IsChecked = True
            End Select
        End If
    End Sub

    Public Property MwstAuswahlSetzen As eMwsSatz
        Get
            Return GetValue(MwstAuswahlSetzenProperty)
        End Get
        Set(ByVal value As eMwsSatz)
            SetValue(MwstAuswahlSetzenProperty, value)
        End Set
    End Property



#Region "Eventhandler für RadioButtons"


    ''' <summary>
    ''' Assigning a value equal to the current one triggers no callback; otherwise the callback
    ''' re-checks the matching button.
    ''' </summary>
    Public Sub Mwst_Voll()
        MwstAuswahlSetzen = eMwsSatz.Voll

    End Sub

    Public Sub Mwst_Halb()
        MwstAuswahlSetzen = eMwsSatz.Halb
    End Sub

    Public Sub Mwst_Keine()
        MwstAuswahlSetzen = eMwsSatz.Null

    End Sub
#End Region

    Private Sub Init()
        ' The factor is scaled to a percentage and formatted with zero decimals, so a factor of
        ' 0.07 is shown as "7 %". The no-rate button keeps its XAML label.
        btnHalb.Content = UtilDouble.SetNachkomma(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("2", False, False) * 100, 0) & " %"
        btnVoll.Content = UtilDouble.SetNachkomma(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("1", False, False) * 100, 0) & " %"
    End Sub
    ''' <summary>
    ''' Init must follow InitializeComponent because the buttons exist only after it.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub
End Class
