' Declares the designer-managed half of a form that derives from VorgabeForm, holding its controls
' and the private state fields kept alongside them. The grid columns hold per-row values named for
' company, customer number, user and password presence, each both plain and for IDS, plus a combo
' column for an Evrovan user.
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Suchen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Händler
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared Friend WithEvents so handlers in this class can attach with Handles
    ''' clauses, and other code in the assembly can reach them.
    ''' </summary>
    Friend WithEvents TabWartung As System.Windows.Forms.TabPage
    Friend WithEvents btnEkBerechnen As System.Windows.Forms.Button
    Friend WithEvents btnTestDatanorm As Quatero.Controls.EvrovanButton
    Friend WithEvents Passwort_IDSSetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnManuelleFirma As Quatero.Controls.EvrovanButton
    Friend WithEvents colHKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirmenBez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKundenNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBenutzer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPasswort_Vorhanden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWarenkorb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKundenNummer_IDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBenutzer_IDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPasswort_IDS_Vorhanden As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only combo-box column, so its cells pick a value from the column's item list
    ''' rather than taking free text.
    ''' </summary>
    Friend WithEvents colEvrovanBenutzer As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btnrtfWandeln As System.Windows.Forms.Button
    Friend WithEvents btnMakros As System.Windows.Forms.Button

    Private SqlRe As SqlConnectResult

    Private CopyNummer As String
    Private ÜbergabeHKZ As String
    Private ÜbergabeArt As ArtikelHändlerStatus
    Private firmenListe As Datanorm_FirmenListe
    ''' <summary>
    ''' The grid is private but WithEvents, so this class can still handle its events with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents m_grdHändler As Suchen.EvrovanHändlerGridView
    Private m_ÜberVOrgabenAufgerufen As Boolean


    ''' <summary>
    ''' Like every Boolean field, this flag starts as False.
    ''' </summary>
    Private BeimLaden As Boolean

End Class
