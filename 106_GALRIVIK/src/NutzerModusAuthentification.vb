' Shows a sign-in dialog where the user picks a user group in a combo box: index 0 is admin, 1 is
' restricted and 2 is customer. Picking a group sets modus and clears the password. Each keystroke
' re-checks the password and enables the confirm button only on a match. Confirming by button or
' Enter calls anmelden and then closes the form. On first start, closing without a login falls
' back to customer mode.
Imports Quatero.Basis.Forms

Public Class NutzerModusAuthentification
    Inherits LightForm
    Dim objUtil As clsUtils

    Dim modus As Integer
    ''' <summary>
    ''' Stays True until anmelden runs; FormClosing reads it to decide whether to force Kunde mode.
    ''' </summary>
    Dim firstStart As Boolean

    Public Sub New(ByVal firstStart As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.firstStart = firstStart

        ' On later starts the warning is hidden and the texts switch to a plain sign-in prompt.
        If Not firstStart Then
            lbl_warnung.Visible = False
            lbl_ueberschrift.Text = "Bitte melden Sie sich an."
            btn_anmelden.Text = "Aktivieren"
        End If
    End Sub

    Private Sub btn_anmelden_Click(sender As Object, e As EventArgs) Handles btn_anmelden.Click
        anmelden()

        Me.Close()

    End Sub

    Private Sub txt_password_TextChanged(sender As Object, e As EventArgs) Handles txt_password.TextChanged
        checkPasswort()
    End Sub

    ''' <summary>
    ''' Needs an exact, case-sensitive match. For mode 2 nothing changes here, so the button state
    ''' set by the selection handler stands.
    ''' </summary>
    Private Sub checkPasswort()
        If modus = 0 Then 'admin
            If txt_password.Text.Equals(ObjectHandler.Grunddaten.Benutzergruppenmodus.Admin_Kennwort) Then
                btn_anmelden.Enabled = True
                btn_anmelden.ForeColor = Color.Black
            Else
                btn_anmelden.Enabled = False
                btn_anmelden.ForeColor = Color.LightGray
            End If

        ElseIf modus = 1 Then 'eingeschraenkt
            If txt_password.Text.Equals(ObjectHandler.Grunddaten.Benutzergruppenmodus.Eingeschraenktes_Kennwort) Then
                btn_anmelden.Enabled = True
                btn_anmelden.ForeColor = Color.Black
            Else
                btn_anmelden.Enabled = False
                btn_anmelden.ForeColor = Color.LightGray
            End If

        End If
    End Sub

    Private Sub txt_password_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_password.KeyDown

        ' Enter logs in only when the button is enabled, so it obeys the same password check as a
        ' click.
        If e.KeyCode = Keys.Enter AndAlso btn_anmelden.Enabled Then
            anmelden()
            Me.Close()
        End If
    End Sub

    Private Sub anmelden()

        If modus = 0 Then
            ObjectHandler.GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Admin)
        ElseIf modus = 1 Then
            ObjectHandler.GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Eingeschraenkt)
        ElseIf modus = 2 Then
            ObjectHandler.GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Kunde)
        End If

        ' Clearing the flag before Close stops FormClosing from overwriting the chosen mode with
        ' Kunde.
        firstStart = False
    End Sub

    Private Sub NutzerModusAuthentification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts in admin mode, so the admin password is expected until another group is picked.
        cmb_benutzergruppe.SelectedIndex = 0
        modus = cmb_benutzergruppe.SelectedIndex
    End Sub

    Private Sub cmb_benutzergruppe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_benutzergruppe.SelectedIndexChanged
        modus = cmb_benutzergruppe.SelectedIndex
        If modus = 2 Then 'Kunde
            txt_password.Enabled = False
            btn_anmelden.Enabled = True
            btn_anmelden.ForeColor = Color.Black
        Else
            txt_password.Enabled = True
            btn_anmelden.Enabled = False
            btn_anmelden.ForeColor = Color.LightGray
        End If

        ' A password typed for one group never carries over to another; checkPasswort then
        ' disables the button for modes 0 and 1.
        txt_password.Clear()
        checkPasswort()
    End Sub

    Private Sub NutzerModusAuthentification_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If the form closes without a login on first start, for example through the window's
        ' close box, the user mode still ends up as Kunde.
        If firstStart Then
            ObjectHandler.GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Kunde)
        End If
    End Sub
End Class
