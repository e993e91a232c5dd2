Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Partial Public Class Auszahlung
    ''' <summary>
    ''' Set to True just before each Close triggered by the cancel or payout button.
    ''' </summary>
    Private SchließenOK As Boolean = False


    Private Sub Init()
        cboInitialien.FocusSetzen = True
    End Sub
   
    Private Sub BetragVonKunde_KeyDown(sender As Object, e As KeyEventArgs)
        'vom Kunden erhaltener Betrag wurde via Tastatur eingegeben
        If Not Me.DataContext Is Nothing Then
            ' DataContext is typed Object, so this call is late-bound; both Nothing checks are
            ' needed before it. The window itself, the sender and the key arguments are passed on.
            If Not Me.DataContext.objAuszahlung Is Nothing Then Me.DataContext.objAuszahlung.KundeBetrag_KeyDown(Me, sender, e)
        End If
    End Sub
    Private Sub BetragVonKundeNullen(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' A mouse click resets the amount to "0" and selects it, so the next typed digits replace
        ' it.
        BetragVonKunde.Text = CStr(0)
        BetragVonKunde.SelectAll()
    End Sub

    Private Sub cbxAuszahlungGrund_KeyDown(sender As Object, e As KeyEventArgs)
        ' Enter moves on to the amount; Escape only moves focus to the cancel button and does not
        ' close the dialog.
        If e.Key = Key.Enter Then
            BetragVonKunde.Focus()
        ElseIf e.Key = Key.Escape Then
            btnAbbrechen.Focus()
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub
    Private Sub btnAuszahlung_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)

    End Sub
    Private Sub btnAbbrechen_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Me.Close()
        Exit Sub

    End Sub

    Private Sub Auszahlung_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As RoutedEventArgs)

        SchließenOK = True
        Me.Close()
    End Sub

    Private Sub btnAuszahlung_Click(sender As Object, e As RoutedEventArgs)
        ' The button stays disabled while the amount is checked, which blocks a second click. It
        ' is re-enabled on every path.
        btnAuszahlung.IsEnabled = False

        ' Wenn Betrag 0 oder leer ist
        If UtilDouble.NumLeer(BetragVonKunde.Text) Then 'Kein Betrag
            EvrovanWpfMsgBox.Show("Kasse", "Auszahlung", "Auszahlungsbetrag ist 0", "Kein Betrag", "OK", Nothing)
            BetragVonKunde.Focus()
        Else
            If (Not Me.DataContext Is Nothing) AndAlso (Me.DataContext.objAuszahlung.toDoKassierenFertig) Then
                ' Schließen
                SchließenOK = True
                Me.Close()
            Else
                BetragVonKunde.Focus()
            End If
        End If
        btnAuszahlung.IsEnabled = True
    End Sub

    Private Sub Auszahlung_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        ' The amount box gets focus on load.
        BetragVonKunde.Focus()
    End Sub
End Class
