' A WPF user control keeps a customer's entered amount in a Double dependency property, and each
' Rechnen method adds one fixed coin or note value to it. Every Rechnen method calls
' ErsteEingabeChecken first, so while the flag is True the next addition starts from zero and
' clears the flag, and later additions accumulate. The constructor builds the XAML tree before
' Init runs, because Init uses the named buttons and sets the flag to True.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Partial Public Class GeldscheinEingabe
    Inherits UserControl


    ''' <summary>
    ''' The default is 0.0 and KundeBetragChanged is empty. A value set through a binding or a
    ''' direct SetValue skips the CLR setter below, so its Debug.Print does not run for such
    ''' changes.
    ''' </summary>
    Public Shared ReadOnly KundeBetrag_EingabeProperty As DependencyProperty =
       DependencyProperty.Register("KundeBetrag_Eingabe", GetType(Double),
                                   GetType(GeldscheinEingabe), New PropertyMetadata(0.0, AddressOf KundeBetragChanged))


    ''' <summary>
    ''' The default of True makes the first press on a fresh control start a new amount instead of
    ''' adding to an old one.
    ''' </summary>
    Public Shared ReadOnly ErsteEingabe_DannFeldLöschenProperty As DependencyProperty =
                           DependencyProperty.Register("ErsteEingabe_DannFeldLöschen", GetType(Boolean),
                                                       GetType(GeldscheinEingabe), New PropertyMetadata(True, AddressOf ErsteEingabe_DannFeldLöschenChanged))

    Private Shared Sub ErsteEingabe_DannFeldLöschenChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

    End Sub

    Private Shared Sub KundeBetragChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

    End Sub

    Public Property KundeBetrag_Eingabe As Double
       Get
          ' GetValue returns Object, which is converted to Double on return.
          Return GetValue(KundeBetrag_EingabeProperty)
       End Get
       Set(ByVal value As Double)
          SetValue(KundeBetrag_EingabeProperty, value)

          Debug.Print("Kundebetrag = " & value)
       End Set
    End Property


    Public Property ErsteEingabe_DannFeldLöschen As Boolean
       Get
          Return GetValue(ErsteEingabe_DannFeldLöschenProperty)
       End Get
       Set(ByVal value As Boolean)
          SetValue(ErsteEingabe_DannFeldLöschenProperty, value)
          Debug.Print("ErsteEingabe_DannFeldLöschen = " & value)
       End Set
    End Property

    ''' <summary>
    ''' Example: the total is 12.5 and the flag is True. Rechnen_05Euro resets the total to 0,
    ''' clears the flag and adds 5, giving 5. A following Rechnen_01Euro then gives 6.
    ''' </summary>
    Private Sub ErsteEingabeChecken()
       If ErsteEingabe_DannFeldLöschen Then
          KundeBetrag_Eingabe = 0
          ErsteEingabe_DannFeldLöschen = False
       End If

    End Sub

#Region " Rechnen "

    Private Sub Rechnen_01Cent()
       ErsteEingabeChecken()
       ' Cent steps are added as binary Double values, so sums can drift: 0.1 + 0.2 yields
       ' 0.30000000000000004, not 0.3.
       KundeBetrag_Eingabe += 0.01
    End Sub

    Private Sub Rechnen_02Cent()
       ErsteEingabeChecken()
      KundeBetrag_Eingabe += 0.02
   End Sub


    Private Sub Rechnen_05Cent()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 0.05
    End Sub

    Private Sub Rechnen_10Cent()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 0.1
    End Sub

    Private Sub Rechnen_20Cent()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 0.2
    End Sub

    Private Sub Rechnen_50Cent()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 0.5
    End Sub

    Private Sub Rechnen_01Euro()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 1
    End Sub

    Private Sub Rechnen_02Euro()
       ErsteEingabeChecken()
      KundeBetrag_Eingabe += 2
   End Sub


    Private Sub Rechnen_05Euro()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 5
    End Sub

    Private Sub Rechnen_10Euro()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 10
    End Sub

    Private Sub Rechnen_20Euro()
       ErsteEingabeChecken()
       KundeBetrag_Eingabe += 20
    End Sub

    Private Sub Rechnen_50Euro()
       ErsteEingabeChecken()
      KundeBetrag_Eingabe += 50
   End Sub

#End Region

   Private Sub Init()
      ErsteEingabe_DannFeldLöschen = True
      Try

         ' The rendering tier sits in the high word of RenderCapability.Tier, so shifting right by
         ' 16 gives 0, 1 or 2. Only tiers 0 and 1 switch all twelve buttons to low-quality bitmap
         ' scaling.
         Dim Tier As Integer = RenderCapability.Tier >> 16
         If Tier = 0 OrElse Tier = 1 Then

            RenderOptions.SetBitmapScalingMode(btn1Euro, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn2Euro, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn05Euro, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn10Euro, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn20Euro, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn50Euro, BitmapScalingMode.LowQuality)

            RenderOptions.SetBitmapScalingMode(btn1cent, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn2cent, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn5cent, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn10cent, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn20cent, BitmapScalingMode.LowQuality)
            RenderOptions.SetBitmapScalingMode(btn50cent, BitmapScalingMode.LowQuality)
         End If

      Catch ex As Exception
         ' Any exception is shown as its full text in a message box, and construction then
         ' continues.
         MsgBox(ex.ToString)
      End Try

   End Sub

   Public Sub New()

      InitializeComponent()
      ' Init must follow InitializeComponent, because the button fields it uses are only assigned
      ' there.
      Init()

   End Sub
End Class
