Partial Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents gbMitarbeiter As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bnMitarbeiter As Quatero.Controls.EvrovanBindingNavigator

    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dgvMitarbeiter As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox

    Friend WithEvents bnDatum As Quatero.Controls.EvrovanBindingNavigator

    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dgvDatum As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSMitarbeiter As System.Windows.Forms.BindingSource
    Friend WithEvents BSDatum As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel15 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel14 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel11 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtÜ4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtÜ3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtÜ2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtÜ1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü4StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü3StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü2StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü1StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtÜberstunden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNormalstunden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblNormalstunden As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtSollAZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel44 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel43 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel42 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel41 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel40 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtZeitKonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel39 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel38 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel37 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel36 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtAuszuZahlÜbStunden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZeitausgleich2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSollarbeitszeit2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLeistungsstunden2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel35 As Quatero.Controls.evrovanLabel
    Friend WithEvents lbZeitA As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel33 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel32 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel57 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtUrlaubVM As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel56 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel55 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel54 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel50 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel51 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel52 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel53 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel46 As Quatero.Controls.evrovanLabel

End Class
