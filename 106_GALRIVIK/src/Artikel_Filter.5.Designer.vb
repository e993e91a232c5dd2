Partial Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents Brand_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents City_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblComposer As System.Windows.Forms.Label
    Friend WithEvents Composer_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblConductor As System.Windows.Forms.Label
    Friend WithEvents Conductor_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblManufacturer As System.Windows.Forms.Label
    Friend WithEvents Hersteller_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblMusicLabel As System.Windows.Forms.Label
    Friend WithEvents MusicLabel_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAudienceRating As System.Windows.Forms.Label
    Friend WithEvents AudienceRating_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblDirector As System.Windows.Forms.Label
    Friend WithEvents Director_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents Artist_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Volltext_filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVolltext As System.Windows.Forms.Label

    Friend WithEvents MusicFormat_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents lblMusicFormat As System.Windows.Forms.Label
    Friend WithEvents lblFilmFormat As System.Windows.Forms.Label
    Friend WithEvents FilmFormat_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Medium_BookLooker_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents lblMediumBooklooker As System.Windows.Forms.Label
    Friend WithEvents lbl_ISBN_EAN As System.Windows.Forms.Label
    Friend WithEvents Schulbuchnummer_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSchulbuchnr As System.Windows.Forms.Label

    Friend WithEvents FlowPanelKrit As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Sprache_Filter_KNV As System.Windows.Forms.ComboBox
    Friend WithEvents Sprache_Filter_Bratavan As System.Windows.Forms.ComboBox
End Class
