' Modal waiting window shown before a module can be used. ShowWartenfenstern calls
' SetAnzahlAufrufe, which derives the wait from the call count and starts a one-second timer. Once
' the countdown reaches zero, the continue button is enabled. Cancelling sets DialogResult False.
Imports System.Windows
Imports System.Windows.Threading
Imports System.Timers

Partial Public Class frmRegistrierungWartenFenster
  Inherits EvrovanWindow

  Public AktModul As Registrierung.Modul

  ''' <summary>
  ''' System.Timers.Timer raises Elapsed on a worker thread, so TimerTick changes controls only
  ''' through the dispatcher.
  ''' </summary>
  Private WithEvents objTimer As Timer

  Private Zeit As Integer

  Public Sub New()
    InitializeComponent()
    AddHandler ButtonWeiterarbeitenExtrem.Click, AddressOf ButtonWeiterarbeitenExtrem_Click
  End Sub

  Public Shared Function ShowWartenfenstern(ByVal AnzahlAufrufe As Integer, ByVal Modul As Registrierung.Modul) As Boolean
    Dim Form As New frmRegistrierungWartenFenster
    Form.SetAnzahlAufrufe(AnzahlAufrufe)
    Form.Modulname.Text = Registrierung.GetBeschreibung(Modul)
    Form.AktModul = Modul
    Form.ShowDialog()
    Return Form.DialogResult
  End Function

  Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    Me.DialogResult = False
  End Sub

  ''' <summary>
  ''' The button with the reason continues as Weiterarbeiten does, and only once the waiting time
  ''' is over: the wait stays in force.
  ''' </summary>
  Private Sub ButtonWeiterarbeitenExtrem_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    If ButtonWeiterarbeiten.IsEnabled Then ButtonWeiterarbeiten_Click(sender, e)
  End Sub

  Private Sub ButtonWeiterarbeiten_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles ButtonWeiterarbeiten.Click
    Me.DialogResult = True
    Me.Close()
  End Sub

  Private Sub TimerTick() Handles objTimer.Elapsed

    Zeit -= 1
    ' The timer also stops if the application has already shut down, and then no UI update is
    ' attempted.
    If (Zeit <= 0) OrElse (Application.Current Is Nothing) Then
      objTimer.Stop()
      objTimer = Nothing
      If (Application.Current IsNot Nothing) Then
        Application.Current.Dispatcher.Invoke(Sub()
                                                ButtonWeiterarbeiten.IsEnabled = True
                                                AnzahlSekunden.Text = "00:00:00"
                                              End Sub)
      End If
    Else
      If (Application.Current IsNot Nothing) Then
        Application.Current.Dispatcher.Invoke(Sub()
                                                ' Seconds are added to a zero time and shown as
                                                ' HH:mm:ss, e.g. 125 gives 00:02:05.
                                                AnzahlSekunden.Text = Format(TimeSerial(0, 0, 0).AddSeconds(Zeit), "HH:mm:ss")
                                              End Sub)
      End If
    End If
  End Sub

  Public Sub SetAnzahlAufrufe(ByVal AnzahlAufrufe As Integer)

    Me.AnzahlAufrufe.Text = AnzahlAufrufe.ToString

    objTimer = New Timer(1000)
    ' Below 50 calls the wait is (n/10)^3 seconds, e.g. 20 gives 8 and 49 about 118. From 50 it is
    ' (n/5)^4, e.g. 50 gives 10000. From 1000 it is Int16.MaxValue.
    If (AnzahlAufrufe < 50) Then
      Zeit = (AnzahlAufrufe / 10) ^ 3
    ElseIf (AnzahlAufrufe >= 1000) Then
      Zeit = Int16.MaxValue
    ElseIf (AnzahlAufrufe >= 50) Then
      Zeit = (AnzahlAufrufe / 5) ^ 4
    End If

    If Zeit < 15 Then

    ElseIf Zeit < 1 Then
      ButtonWeiterarbeiten.IsEnabled = True
    Else
      ' Larger results, such as 160000 for 100 calls, are capped at Int16.MaxValue seconds.
      If Zeit > Int16.MaxValue Then Zeit = Int16.MaxValue
    End If
    AnzahlSekunden.Text = Format(TimeSerial(0, 0, 0).AddSeconds(Zeit), "HH:mm:ss")
    objTimer.Start()
  End Sub

  Private Sub frmRegistrierungWartenFenster_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    ' A stored per-module count chooses the text of LabelGrund; any value other than 1 to 4 leaves
    ' it unchanged.
    Select Case Vorgaben.VorgabeInt.GetVorgabewert("AnzNAus_" & CInt(AktModul), 0)
      Case 1
        Me.LabelGrund.Content = "Heute wieder keine Zeit"
      Case 2
        Me.LabelGrund.Content = "Habe es sehr eilig"
      Case 3
        Me.LabelGrund.Content = "Ich brauch das jetzt dringend"
      Case 4
        Me.LabelGrund.Content = "Ups, ich habe vergessen zu kaufen"
    End Select

  End Sub
End Class
