Partial Class KontoüberwKontoBew
	Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Vom Designer verwaltet"

	Friend WithEvents TabControl As System.Windows.Forms.TabControl
	Friend WithEvents TabImport As System.Windows.Forms.TabPage
	Friend WithEvents TabEinstellungen As System.Windows.Forms.TabPage
	Friend WithEvents grdImport As Quatero.Controls.EvrovanDataGridView
	Friend WithEvents btnOPZuordnen As Quatero.Controls.EvrovanButton
	Friend WithEvents btnOPBuchen As Quatero.Controls.EvrovanButton
	Friend WithEvents btnKassenbuchBuchen As Quatero.Controls.EvrovanButton
	Friend WithEvents btnNeueDatei As Quatero.Controls.EvrovanButton
	Friend WithEvents btnAnzeigeZurück As Quatero.Controls.EvrovanButton
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
	Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
	Friend WithEvents btnNeu As Quatero.Controls.EvrovanButton
	Friend WithEvents cmbProfile As Quatero.Controls.EvrovanComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmbBuchdatum As Quatero.Controls.EvrovanComboBox
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents cmbVZ2 As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbVZ1 As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbWährung As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbHaben As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbSoll As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbBetrag As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbAbsEmpf As Quatero.Controls.EvrovanComboBox
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents cmbTrennzeichen As Quatero.Controls.EvrovanComboBox
	Friend WithEvents cmbKassenkonten As Quatero.Controls.EvrovanComboBox
	Friend WithEvents txtProfilname As Quatero.Controls.EvrovanTextBox
	Friend WithEvents chkErsteZeileAnders As System.Windows.Forms.CheckBox
#End Region 'Vom Designer verwaltet

End Class
