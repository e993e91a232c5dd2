Partial Class Artikel_MakroBearbeiten
    Inherits Basis.Forms.EvrovanForm

    Friend WithEvents MakroPlus As Controls.EvrovanButton
    Friend WithEvents ArtikelPlus As Controls.EvrovanButton
    Friend WithEvents BS_Makro As System.Windows.Forms.BindingSource
    Friend WithEvents ArtikelMinus As Controls.EvrovanButton


    Friend WithEvents MakroPlus_a As Controls.EvrovanButton
    Friend WithEvents ArtikelPlus_a As Controls.EvrovanButton
    Friend WithEvents BS_MakroELemente As System.Windows.Forms.BindingSource
    Friend WithEvents Bearbeiten As System.Windows.Forms.Button
    Friend WithEvents grpSteuerung As Controls.EvrovanGroupBox

    Friend WithEvents grpKalkulation As Controls.EvrovanGroupBox
    Friend WithEvents grpDruckErscheinung As Controls.EvrovanGroupBox
    Friend WithEvents grpPositionsArt As Controls.EvrovanGroupBox
    Friend WithEvents grpPositionsTyp As Controls.EvrovanGroupBox
    Friend WithEvents Paket_Anfang As Controls.EvrovanRadioButton
    Friend WithEvents Position As Controls.EvrovanRadioButton
    Friend WithEvents Paket_Ende As Controls.EvrovanRadioButton
    Friend WithEvents Eventual As Controls.EvrovanRadioButton
    Friend WithEvents Alternativ As Controls.EvrovanRadioButton
    Friend WithEvents Normal As Controls.EvrovanRadioButton
    Friend WithEvents chk_OhneBerechnung As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fix As System.Windows.Forms.CheckBox
    Friend WithEvents chk_pauschal As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ignorieren As System.Windows.Forms.CheckBox
    Friend WithEvents chk_LangText As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EinzelpreiseDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OhneEinzelArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents EigenschaftenSpeichern As System.Windows.Forms.Button
    Friend WithEvents grdMakro As Controls.EvrovanDataGridView
    Friend WithEvents filedlgBildSuchen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Anzeige As Controls.EvrovanGroupBox
    Friend WithEvents EigeneAnzeigen As Controls.EvrovanRadioButton
    Friend WithEvents AlleAnzeigen As Controls.EvrovanRadioButton
    Friend WithEvents bNavMakro As Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bNavArtikel As Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblMakroGesamt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRunter As Controls.EvrovanButton
    Friend WithEvents btnRauf As Controls.EvrovanButton
    Friend WithEvents btnSteuerung As Controls.EvrovanButton
    Friend WithEvents picMakro As System.Windows.Forms.PictureBox
    Friend WithEvents grpAnlegen As System.Windows.Forms.GroupBox
    Friend WithEvents lblBezeichnung02 As System.Windows.Forms.Label
    Friend WithEvents Neu_Bez02 As Controls.EvrovanTextBox
    Friend WithEvents lblBezichnung01 As System.Windows.Forms.Label
    Friend WithEvents Neu_Bez01 As Controls.EvrovanTextBox
    Friend WithEvents lblMakronummer As System.Windows.Forms.Label
    Friend WithEvents Neu_MakroNummer As Controls.EvrovanTextBox
    Friend WithEvents grpStapellöschen As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VonHKZ As Controls.EvrovanMCComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboBisMakroNummer As Controls.EvrovanMCComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
