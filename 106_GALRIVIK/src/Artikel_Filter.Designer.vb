Partial Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents btnFilterLöschen As System.Windows.Forms.Button
    Friend WithEvents Autor_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Sortierung_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents lblAlter As System.Windows.Forms.Label
    Friend WithEvents AlterBis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents AlterVon_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblJahr As System.Windows.Forms.Label
    Friend WithEvents JahrBis_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents JahrVon_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSortierung As System.Windows.Forms.Label
    Friend WithEvents Warengruppe_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblWarengruppe As System.Windows.Forms.Label
    Friend WithEvents Sachgruppe_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSachgruppe As System.Windows.Forms.Label
    Friend WithEvents EAN_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ISBN_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Sprache_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Titel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblEAN As System.Windows.Forms.Label
    Friend WithEvents lblISBN As System.Windows.Forms.Label
    Friend WithEvents lblSchlagwort As System.Windows.Forms.Label
    Friend WithEvents Schlagwort_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAutor As System.Windows.Forms.Label
    Friend WithEvents lblReihe As System.Windows.Forms.Label
End Class
