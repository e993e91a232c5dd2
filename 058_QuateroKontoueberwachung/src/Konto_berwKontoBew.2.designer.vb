Partial Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents cmbUmschlusszeichen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents grdVorschau As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Label20 As Label
    Friend WithEvents bs As BindingSource
    Friend WithEvents cmbVorzeichen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents lblDatei As Label
    Friend WithEvents lblGrdVorschauLeer As Label
    Friend WithEvents lblDateiPfadVorschau As Label
    Friend WithEvents btnDateiVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents txtAbsEmpfVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAbsEmpfBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents chkSpaltenstellenFest As CheckBox
    Friend WithEvents Label24 As Label
    Friend WithEvents chkLetzteZeileSummen As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtHabenBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtHabenVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSollBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents txtSollVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVorzeichenBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents txtVorzeichenVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBuchdatumBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents txtBuchdatumVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVZ2Bis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtVZ2Von As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVZ1Bis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtVZ1Von As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtWährBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblWährungBindestrich As Label
    Friend WithEvents txtWährVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBetragBis As Quatero.Controls.EvrovanTextBox
End Class
