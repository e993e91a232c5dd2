Partial Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents grpBox As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbTyp As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblLohnAusloese As Quatero.Controls.evrovanLabel
    Friend WithEvents txtStunden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblMitarbeiter As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdBuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents CBJITProj As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents btnNeuAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbÜstKat As Quatero.Controls.EvrovanComboBox
    Friend WithEvents ÜstKat As Quatero.Controls.evrovanLabel
    Friend WithEvents stbVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents stbBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents stbPause As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cdeDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents cmbMitarbeiter As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbProj As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbKST As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbLA As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents lblTag As Quatero.Controls.evrovanLabel
End Class
