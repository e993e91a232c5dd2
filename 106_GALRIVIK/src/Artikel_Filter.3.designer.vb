Partial Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents StichwortPhonetisch As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAutorPhonetisch As System.Windows.Forms.Label
    Friend WithEvents AutorPhonetisch_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAutorteile As System.Windows.Forms.Label
    Friend WithEvents Autorteile_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTitelArt As System.Windows.Forms.Label
    Friend WithEvents Titelart_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTitelkategorisierung As System.Windows.Forms.Label
    Friend WithEvents Titelkategorisierung_Filter_text As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Band_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblBand As System.Windows.Forms.Label
    Friend WithEvents lblEinband As System.Windows.Forms.Label
    Friend WithEvents Einband_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents MassstabVon_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblMassstab As System.Windows.Forms.Label
    Friend WithEvents lblSprachschluessel As System.Windows.Forms.Label
    Friend WithEvents Sprachschluessel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblLaenderkenschluessel As System.Windows.Forms.Label
    Friend WithEvents Laenderkennschluessel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblDDCSachgruppe As System.Windows.Forms.Label
    Friend WithEvents lblProduktform As System.Windows.Forms.Label
    Friend WithEvents DDCSachgruppe_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Produktform_Filter As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblEinschraenkung As System.Windows.Forms.Label
    Friend WithEvents Einschraenkung_Filter As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblErscheinungsjahr As System.Windows.Forms.Label
    Friend WithEvents Erscheinungsjahr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTeilschlagwort As System.Windows.Forms.Label
End Class
