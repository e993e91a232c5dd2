Partial Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents Reihe_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblStichwort As System.Windows.Forms.Label
    Friend WithEvents Stichwort_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVerlag As System.Windows.Forms.Label
    Friend WithEvents Verlag_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPreis As System.Windows.Forms.Label
    Friend WithEvents PreisBis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents PreisVon_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents lblSprache As System.Windows.Forms.Label
    Friend WithEvents lblUntertitel As System.Windows.Forms.Label
    Friend WithEvents Untertitel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Reihenkzl_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblReihenkzl As System.Windows.Forms.Label
    Friend WithEvents lblKOENr As System.Windows.Forms.Label
    Friend WithEvents KoeNr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblKNVNr As System.Windows.Forms.Label
    Friend WithEvents KNVNr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents WarengruppeBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents WarengruppeVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblWarengruppeVonBis As System.Windows.Forms.Label
    Friend WithEvents lblMeldeschlüssel As System.Windows.Forms.Label
    Friend WithEvents Meldeschluessel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAllgemein As System.Windows.Forms.Label
    Friend WithEvents AllgemeineSuche_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblStichwortPhonetisch As System.Windows.Forms.Label
End Class
