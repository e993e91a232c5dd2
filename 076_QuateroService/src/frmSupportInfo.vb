' Shows whether automatic support-info sending is active and lets the user send support
' information manually, keeping all state in stored settings read and written through VorgabeBool
' and VorgabeStr. On load and after each send, SetSupportInfoStatus derives the button and label
' text from the "SpInfo_SendenErlaubt" flag, then RefreshSupportInfoStatus fills the date boxes.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Vorgaben

Public Class frmSupportInfo
    Inherits VorgabeForm

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub frmGlobaleEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetSupportInfoStatus()

    End Sub

    Private Sub frmLokaleEinstellungen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If Me.VorgabeFormSaveValues Then


        End If

    End Sub

    Private Sub btnSupportInfoSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupportInfoSenden.Click

        ' SupportInfo Senden

        Cursor = Cursors.WaitCursor

        Dim SupportProvider As New SupportInfoProvider
        SupportProvider.SendSupportInformation()
        ' The button stays disabled afterwards, because neither status method re-enables it.
        btnSupportInfoSenden.Enabled = False

        ' Automatisches Senden aktivieren
        If VorgabeBool.GetVorgabewert("SpInfo_SendenErlaubt", False) = False Then
            ' Aktivierung
            VorgabeStr.SaveVorgabewert("SpInfo_SachbearbeiterJaGedrückt", UtilString.NZ(ZugriffRecht.GetCurrentUserName))
            ' Reached only while the flag is still False, so the user and timestamp record the
            ' first activation and later sends leave them unchanged.
            VorgabeStr.SaveVorgabewert("SpInfo_DatumJaGedrückt", Date.Today.ToShortDateString & " " & Date.Now.ToShortTimeString)
        End If
        ' Set on every click, so any manual send also turns automatic sending on.
        VorgabeBool.SaveVorgabewert("SpInfo_SendenErlaubt", True)
        ' Date and time are stored separately and joined with a space when displayed.
        VorgabeStr.SaveVorgabewert("SpInfo_LastSendDatum", Date.Today.ToShortDateString)
        VorgabeStr.SaveVorgabewert("SpInfo_LastSendUhrzeit", Date.Now.ToShortTimeString)

        SetSupportInfoStatus()

        Cursor = Cursors.Default
        txtLastSendDatum.Focus()

    End Sub

    Private Sub SetSupportInfoStatus()

        If VorgabeBool.GetVorgabewert("SpInfo_SendenErlaubt", False) Then
            btnSupportInfoSenden.Text = "Supportinfo jetzt senden"
            lblAktiviert.Text = "Automatischer Supportinfo Dienst erfolgreich aktiviert"
            lblAktiviert.ForeColor = Color.DarkGreen
        Else
            ' The doubled ampersand shows a literal "&" instead of marking a mnemonic key.
            btnSupportInfoSenden.Text = "Supportinfo aktivieren && senden"
            lblAktiviert.Text = "Supportinfo Dienst inaktiv"
            lblAktiviert.ForeColor = Color.Red
        End If

        RefreshSupportInfoStatus()
    End Sub

    Private Sub RefreshSupportInfoStatus()

        txtAktiviertDatum.Text = VorgabeStr.GetVorgabewert("SpInfo_DatumJaGedrückt", "")
        ' Before any send, both values default to empty, so the box shows a single space.
        txtLastSendDatum.Text = VorgabeStr.GetVorgabewert("SpInfo_LastSendDatum", "") & " " & VorgabeStr.GetVorgabewert("SpInfo_LastSendUhrzeit", "")

    End Sub


End Class
