' Builds the creditor payment filter dialog, embedding a KrediVerwEingrenzung subform and adding
' its own payment-specific choices. The constructor fills the combo boxes and default dates, and
' the checkboxes switch their date fields on or off. After OK closes the dialog, the caller reads
' GetFilter, which takes the subform's filter and overwrites the payment fields.
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class KrediVerwZahlEingrenzung

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Must follow InitializeComponent, since LoadFormular uses the designer-created controls.
        LoadFormular()
    End Sub

    Private Sub KrediVerwZahlEingrenzung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub LoadFormular()
        FormHolderEingrenzung.SubForm = New KrediVerwEingrenzung()
        txtSkontoDatum.Text = Date.Today.ToShortDateString()
        txtFälligDatum.Text = Date.Today.ToShortDateString()
        ' The string alternates value and display text, so 2 shows "ohne Bankeinzug" and the
        ' default 0 shows "alle".
        cmbBankeinzug.DataSource = ComboBoxWert.GetComboBoxDataTable("2;ohne Bankeinzug;1;mit Bankeinzug;0;alle")
        cmbBankeinzug.DisplayMember = "Display"
        cmbBankeinzug.ValueMember = "Value"
        cmbBankeinzug.SelectedValue = 0

        cmbZahlungGesperrt.DataSource = ComboBoxWert.GetComboBoxDataTable("1;gesperrt;0;nicht gesperrt;-1;alle")
        cmbZahlungGesperrt.DisplayMember = "Display"
        cmbZahlungGesperrt.ValueMember = "Value"
        cmbZahlungGesperrt.SelectedValue = -1

        ' CheckedChanged does not fire at load, so the date fields' enabled state is set here
        ' once.
        txtSkontoDatum.Enabled = chkSkontoabzugfähig.Checked
        txtFälligDatum.Enabled = chkFällige.Checked
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub chkSkontoabzugfähig_CheckedChanged(sender As Object, e As EventArgs) Handles chkSkontoabzugfähig.CheckedChanged
        txtSkontoDatum.Enabled = chkSkontoabzugfähig.Checked
    End Sub

    Private Sub chkFällige_CheckedChanged(sender As Object, e As EventArgs) Handles chkFällige.CheckedChanged
        txtFälligDatum.Enabled = chkFällige.Checked
    End Sub

    Public Function GetFilter() As KrediFilter
        Dim frmVerwEingrenzung As KrediVerwEingrenzung
        frmVerwEingrenzung = FormHolderEingrenzung.SubForm
        Dim filter As KrediFilter = frmVerwEingrenzung.GetFilter()
        filter.Skontoabzugfähig = chkSkontoabzugfähig.Checked
        filter.Fällig = chkFällige.Checked
        ' The combo values are cast straight to the enums, so each listed number must exist as a
        ' member.
        filter.Bankeinzug = CType(CInt(cmbBankeinzug.SelectedValue), KrediFilterBankeinzug)
        filter.ZahlungGesperrt = CType(CInt(cmbZahlungGesperrt.SelectedValue), KrediFilterZahlungGesperrt)
        ' CDate throws if the text is not a date; an unchecked Skonto box falls back to today.
        If filter.Skontoabzugfähig Then filter.VonSkontoDatum = CDate(txtSkontoDatum.Text) Else filter.VonSkontoDatum = Date.Today
        If filter.Fällig Then filter.BisFälligDatum = CDate(txtFälligDatum.Text)
        Return filter
    End Function


End Class
