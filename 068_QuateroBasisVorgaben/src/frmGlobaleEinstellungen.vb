' Edits the global billing defaults: whether Regie and Projekt work is billed by hours or by
' Arbeitswerte, and the Arbeitswert step size that both share. The constructor fills both combo
' boxes. Load reads the stored step from the Vorgabe settings into txtArbeitswert, and FormClosing
' writes it back, so the settings are saved whenever the form closes. A 100 ms timer started in
' Load shows the web service settings button only while Shift is held. One text box serves both
' combos; it is enabled when either combo selects Arbeitswerte and is reset to 0 otherwise.
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen

Public Class frmGlobaleEinstellungen

    ''' <summary>
    ''' Polls the Shift key state; it is started in Load and stopped in FormClosing.
    ''' </summary>
    Private _Timer As New Timer

    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' The combos are filled here, before Load, so their lists already exist when
        ' LoadArbeitswerte checks SelectedIndex.
        LoadCmbArbeitswerte()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub frmGlobaleEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer_Tick takes no parameters; VB relaxed delegate conversion still lets it handle
        ' Tick.
        AddHandler _Timer.Tick, AddressOf Timer_Tick
        _Timer.Interval = 100
        _Timer.Start()

        LoadArbeitswerte()

    End Sub

    Private Sub frmGlobaleEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, so changed combos or values are stored without any confirmation
        ' step.
        SaveArbeitswerte()

        Try
            _Timer.Stop()
        Catch ex As Exception
            Debug.Print("frmGlobaleEinstellungen_FormClosing: " & ex.Message)
        End Try
    End Sub

    Private Sub Timer_Tick()
        ' Checked every 100 ms, so the button appears or hides within about a tenth of a second of
        ' Shift being pressed or released.
        If UtilDienst.IsShiftPressed() Then
            btnWebserviceConfig.Visible = True
        Else
            btnWebserviceConfig.Visible = False
        End If
    End Sub

    Private Sub btnWebserviceConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebserviceConfig.Click
        Dim x As frmVorgabeWebservices
        x = New frmVorgabeWebservices
        x.ShowDialog()
    End Sub

    Private Sub LoadCmbArbeitswerte()
        ' Arbeitszeit-Art als kombobox auswählen
        cmbProjektAZArt.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;Nach Stunden abrechnen;1;Nach Arbeitswerten abrechnen")
        cmbProjektAZArt.DisplayMember = "Display"
        cmbProjektAZArt.ValueMember = "Value"

        cmbRegieAZArt.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;Nach Stunden abrechnen;1;Nach Arbeitswerten abrechnen")
        cmbRegieAZArt.DisplayMember = "Display"
        cmbRegieAZArt.ValueMember = "Value"

    End Sub

    Private Sub LoadArbeitswerte()
        ' Each later positive stored value overwrites the text, so the last one wins: with
        ' Regie_KDA 6 and Regie_FKT 10 the box shows 10, and a positive Projekt value overrides
        ' every Regie value. Keys that are zero or unset leave the text unchanged.
        If cmbRegieAZArt.SelectedIndex = 1 Then
            ' In der Regie ist Arbeitswertabrechnung aktiviert, Zeit in Minuten der in der Regie verwendeten Arbeitswertstufe abrufen
            If UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_KDA_AW_Taktung", "0")) > 0 Then txtArbeitswert.Text = UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_KDA_AW_Taktung", "0"))
            If UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_KDW_AW_Taktung", "0")) > 0 Then txtArbeitswert.Text = UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_KDW_AW_Taktung", "0"))
            If UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_FKT_AW_Taktung", "0")) > 0 Then txtArbeitswert.Text = UtilInt.Convert(Vorgabe.GetVorgabewert("Regie_FKT_AW_Taktung", "0"))
        End If

        If cmbProjektAZArt.SelectedIndex = 1 Then
            ' Im Projekt ist Arbeitswertabrechnung aktiviert, Zeit in Stunden der im Projekt verwendeten Arbeitswertstufe abrufen
            If UtilInt.Convert(Vorgabe.GetVorgabewert("Projekt_FKT_AW_Taktung", "0")) > 0 Then txtArbeitswert.Text = UtilInt.Convert(Vorgabe.GetVorgabewert("Projekt_FKT_AW_Taktung", "0"))
        End If
    End Sub

    Private Sub SaveArbeitswerte()
        If cmbRegieAZArt.SelectedIndex = 1 Then
            ' In der Regie ist Arbeitswertabrechnung aktiviert, Zeit in Minuten des bearbeiteten Arbeitswertes speichern
            Vorgabe.SaveVorgabewert("Regie_KDA_AW_Taktung", UtilInt.Convert(txtArbeitswert.Text), "0")
            Vorgabe.SaveVorgabewert("Regie_KDW_AW_Taktung", UtilInt.Convert(txtArbeitswert.Text), "0")
            Vorgabe.SaveVorgabewert("Regie_FKT_AW_Taktung", UtilInt.Convert(txtArbeitswert.Text), "0")
        Else
            ' With hour billing the keys are reset to "0", which LoadArbeitswerte treats as not
            ' set.
            Vorgabe.SaveVorgabewert("Regie_KDA_AW_Taktung", "0", "0")
            Vorgabe.SaveVorgabewert("Regie_KDW_AW_Taktung", "0", "0")
            Vorgabe.SaveVorgabewert("Regie_FKT_AW_Taktung", "0", "0")
        End If

        If cmbProjektAZArt.SelectedIndex = 1 Then
            ' Im Projekt ist Arbeitswertabrechnung aktiviert, Zeit in Stunden des bearbeiteten Arbeitswertes speichern
            Vorgabe.SaveVorgabewert("Projekt_FKT_AW_Taktung", UtilInt.Convert(txtArbeitswert.Text), "0")
        Else
            Vorgabe.SaveVorgabewert("Projekt_FKT_AW_Taktung", "0", "0")
        End If
    End Sub

    Private Sub txtArbeitswert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArbeitswert.KeyPress
        ' Typed characters other than digits and control keys such as Backspace are dropped.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRegieAZArt.SelectedIndexChanged, cmbProjektAZArt.SelectedIndexChanged
        ' If either combo is on Arbeitswerte, the shared field is enabled.
        If cmbProjektAZArt.SelectedIndex = 1 Or cmbRegieAZArt.SelectedIndex = 1 Then
            txtArbeitswert.Enabled = True
            lblAW1.Enabled = True
            lblAW2.Enabled = True
        Else
            txtArbeitswert.Enabled = False
            lblAW1.Enabled = False
            lblAW2.Enabled = False
            ' Resetting to 0 means that re-enabling the field starts from 0 rather than from a
            ' stale value.
            txtArbeitswert.Text = CStr(0)
        End If
    End Sub

End Class
