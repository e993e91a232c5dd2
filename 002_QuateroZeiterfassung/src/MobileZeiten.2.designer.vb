Imports Quatero.Controls
Imports Quatero.CFG
Imports System.ComponentModel
Imports Quatero.Basis.Forms

Partial Class MobileZeiten
    Inherits EvrovanForm

    Friend WithEvents BSMZeiten As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVMZeiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdDelete As EvrovanSmallToolStripButton
    Friend WithEvents cmdAktuallisieren As EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents syBtnCloudImport As EvrovanSmallToolStripButton
    Friend WithEvents lblKeineZugangsdaten As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CIProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnBuchen As EvrovanButton
    Friend WithEvents lblIstAZ As evrovanLabel
    Friend WithEvents lblIstAzTxt As evrovanLabel
    Friend WithEvents lblSollAZ As evrovanLabel
    Friend WithEvents lblSollAZTxt As evrovanLabel
    Friend WithEvents lblPause As evrovanLabel
    Friend WithEvents lblPauseTxt As evrovanLabel
    Friend WithEvents lblEnde As evrovanLabel
    Friend WithEvents lblEndeTxt As evrovanLabel
    Friend WithEvents lblBeginn As evrovanLabel
    Friend WithEvents lblBeginnTxt As evrovanLabel
    Friend WithEvents lblTag As evrovanLabel
    Friend WithEvents BWCloudeImport As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWBuchen As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWDetailsAnzeigen As BackgroundWorker
    Friend WithEvents picBoxWait As PictureBox
    Friend WithEvents BWZeitenPruefen As BackgroundWorker
    Friend WithEvents BWAppZeitenImport As BackgroundWorker
    Friend WithEvents btnMobileAppUpload As EvrovanSmallToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Auswahl As DataGridViewCheckBoxColumn
    Friend WithEvents AW As DataGridViewTextBoxColumn
    Friend WithEvents Art As DataGridViewTextBoxColumn
    Friend WithEvents VorgangsNr As DataGridViewTextBoxColumn
    Friend WithEvents VorgangsName As DataGridViewTextBoxColumn
    Friend WithEvents MonteurNr As DataGridViewTextBoxColumn
    Friend WithEvents MonteurName As DataGridViewTextBoxColumn
    Friend WithEvents FahrzeugNr As DataGridViewTextBoxColumn
    Friend WithEvents KundenNr As DataGridViewTextBoxColumn
    Friend WithEvents Datum As DataGridViewTextBoxColumn
    Friend WithEvents ZeitVon As DataGridViewTextBoxColumn
    Friend WithEvents ZeitBis As DataGridViewTextBoxColumn
    Friend WithEvents Pause As DataGridViewTextBoxColumn
    Friend WithEvents Stunden As DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung As DataGridViewTextBoxColumn
    Friend WithEvents Kostenstelle As DataGridViewMultiColumnComboColumn
    Friend WithEvents Lohnart As DataGridViewMultiColumnComboColumn
    Friend WithEvents Multi As DataGridViewTextBoxColumn
    Friend WithEvents Lohnkosten As DataGridViewTextBoxColumn
    Friend WithEvents TagesIstAZ As DataGridViewTextBoxColumn
    Friend WithEvents AusloeseID As DataGridViewTextBoxColumn
    Friend WithEvents ZeitErfSonderTypen As DataGridViewTextBoxColumn
    Friend WithEvents MonatsabschlussGebucht As DataGridViewTextBoxColumn
End Class
