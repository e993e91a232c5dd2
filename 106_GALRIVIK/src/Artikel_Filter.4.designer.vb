Partial Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents Teilschlagwort_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents groupFilter As System.Windows.Forms.GroupBox
    Friend WithEvents lblAenderungsdatumVonBis As System.Windows.Forms.Label
    Friend WithEvents lblSchlagwortkette As System.Windows.Forms.Label
    Friend WithEvents Schlagwortkette_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblBSBestellNr As System.Windows.Forms.Label
    Friend WithEvents BSBestellNr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAuslieferung As System.Windows.Forms.Label
    Friend WithEvents Auslieferung_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Zugangsdatum_Bis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblZugangsdatumVonBis As System.Windows.Forms.Label
    Friend WithEvents MassstabBis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Erscheinungsjahr_bis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Erscheinungsjahr_von_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblErscheinungsjahrVonBis As System.Windows.Forms.Label
    Friend WithEvents btnSort As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents TimerRegister As System.Windows.Forms.Timer
    Friend WithEvents Zugangsdatum_von_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Aenderungsdatum_von_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Aenderungsdatum_bis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SearchIndex_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Kondition_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchIndex As System.Windows.Forms.Label
    Friend WithEvents lblCondition As System.Windows.Forms.Label
    Friend WithEvents lblBrand As System.Windows.Forms.Label
End Class
