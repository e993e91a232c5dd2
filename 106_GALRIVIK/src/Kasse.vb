''' <summary>
''' Checkout form that keeps a clock display current and forwards quantity and ISBN input to an
''' article handler created with a reference to this form. Load starts the clock timer and builds
''' the handler. Entering the checkout menu tab restarts the timer and leaving it stops the timer.
''' Plus and minus buttons only rewrite the quantity text, and the TextChanged handler passes each
''' new value on to the handler.
''' </summary>
Public Class Kasse

    Private objKasseArtikelHandler As clsKasseArtikelHandler

    Private Sub Kasse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        timer_CurTime.Start()
        dtp_CurTime.Enabled = False

        objKasseArtikelHandler = New clsKasseArtikelHandler(Me)
    End Sub


    Private Sub timer_CurTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_CurTime.Tick
        dtp_CurTime.Value = Now()
    End Sub

    Private Sub cmd_MengePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_MengePlus.Click
        ' Setting Text raises TextChanged, so the handler receives the new quantity, e.g. "3"
        ' becomes 4.
        txt_Menge.Text = CInt(txt_Menge.Text) + 1
    End Sub

    Private Sub cmd_MengeMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_MengeMinus.Click
        txt_Menge.Text = CInt(txt_Menge.Text) - 1
    End Sub

    Private Sub txt_Menge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Menge.KeyPress
        ' Characters that IsNumeric rejects are discarded by marking the key press as handled.
        If Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txt_Menge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Menge.TextChanged
        objKasseArtikelHandler.setMenge(CInt((txt_Menge.Text)))
    End Sub

    Private Sub tab_KasseMenü_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tab_KasseMenü.Enter
        timer_CurTime.Start()
    End Sub

    Private Sub tab_KasseMenü_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tab_KasseMenü.Leave
        timer_CurTime.Stop()
    End Sub


    Private Sub cmd_ISBNEintragen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ISBNEintragen.Click
        objKasseArtikelHandler.ArtikelEintragen(txt_ISBN.Text)
    End Sub

    Private Sub cmd_NeuerKassenvorgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_NeuerKassenvorgang.Click
        tc_Kasse.SelectedTab = tab_KassenVorgang
    End Sub

    Private Sub txt_ISBN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_ISBN.KeyUp
        ' Pressing Enter in the ISBN box has the same effect as the entry button.
        If e.KeyCode = Keys.Enter Then
            objKasseArtikelHandler.ArtikelEintragen(txt_ISBN.Text)
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.      
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.      
        If ObjectHandler.GlobaleVariablen.Extensions.Schnellkasse_Status = AppStatus.demo Then
            Me.Text = "GALRIVIK Schnellkasse - Demoversion"
        End If

    End Sub
End Class
