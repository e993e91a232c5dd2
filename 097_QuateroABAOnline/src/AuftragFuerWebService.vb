' Declares the controls and the per-form state of one part of a designer-generated partial form
' class derived from EvrovanForm, which shows and edits Aufträge with two address blocks,
' positions, Ausstattung, Messwerte, hours and documents. Every control is a Friend WithEvents
' field, so the designer's initialization code can assign the instances and event handlers in the
' class can attach to them with Handles clauses. Each of the four grids (orders, positions,
' Ausstattung, Messwerte) has a BindingSource, a BindingNavigator and its own SqlConnectResult
' field. Private m_ fields carry the editing state between handlers: load and create flags,
' address group and number pairs, article flags, and the current Messwert and Ausstattung indexes.
' Two Shared members hold one form reference and one price flag for all instances of the form.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen

Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Terminplaner
Imports Quatero.Dokumente
Imports Quatero.Controls
Imports Quatero.RegieDaten
Imports Quatero.Regie_Utilities
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.Dokumente.Daten
Imports Quatero.ABA_Online.Unterschrift


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Menue is the form's toolbar. The ToolStripButton, ToolStripSeparator, ToolStripLabel and
    ''' ToolStripComboBox fields below are ToolStrip items rather than controls, so they are shown
    ''' only when placed in a ToolStrip container such as this one or a binding navigator.
    ''' </summary>
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnAufträgeEinblenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAufträgeAbgleich As System.Windows.Forms.ToolStripButton
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpRechnungsAdresse As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpBaustellenAdresse As Quatero.Controls.EvrovanGroupBox
    ''' <summary>
    ''' grdAufträge, bNavAufträge and BsAufträge together make up the order list. A BindingNavigator
    ''' moves the Position of the BindingSource assigned to it, so the navigator, its count label
    ''' and the grid stay in step only while they share the same source.
    ''' </summary>
    Friend WithEvents grdAufträge As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnBearbeiten As System.Windows.Forms.Button
    Friend WithEvents bNavAufträge As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAuftragDazu As Quatero.Controls.EvrovanButton
    ''' <summary>
    ''' The text boxes with the _B suffix match the unsuffixed ones field for field (Anrede, Name1
    ''' to Name3, Straße, Land, PLZ, Ort, Telefon, Email). This gives two parallel address blocks,
    ''' and a field added to one block needs a twin in the other to keep the pairs symmetric.
    ''' </summary>
    Friend WithEvents tbxOrt_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxTelefon_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPLZ_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxLand_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxStraße_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName3_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAnrede_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName2_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName1_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnBearbeitenAdr_Rechnung As System.Windows.Forms.Button
    Friend WithEvents btnPlusAdr_Rechnung As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxEmail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxTelefon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnBearbeitenAdr_Baustelle As System.Windows.Forms.Button
    Friend WithEvents btnPlusAdr_Baustelle As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxEmail_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    ''' <summary>
    ''' datErteiltAm, datTermin and datZeit use the custom ctlDatumEingabe control rather than a
    ''' plain DateTimePicker, so their value handling is defined by that control's own members.
    ''' </summary>
    Friend WithEvents datErteiltAm As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents datTermin As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxAuszuführendeArbeiten As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' The multi-column combo box sits next to tbxAuszuführendeArbeiten, and cboAusgeführteArbeiten
    ''' sits next to tbxAusgeführteArbeiten in the same way. This gives two pick-list and free-text
    ''' pairs for the work fields.
    ''' </summary>
    Friend WithEvents cboAuszuführendeArbeiten As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents BsAufträge As System.Windows.Forms.BindingSource
    Friend WithEvents btnBaustelleGleichRgAdr As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton
    ''' <summary>
    ''' Eight TabPage fields are declared in this file: tabAuftrag, TabPositionen, tabReport,
    ''' tabInfos, tabStunden, tabBemerkung, TabAusstattung and TabMesswerte. A TabPage is displayed
    ''' only after it is added to the TabPages of a TabControl such as tabs.
    ''' </summary>
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabAuftrag As System.Windows.Forms.TabPage
    Friend WithEvents TabPositionen As System.Windows.Forms.TabPage
    Friend WithEvents grpPositionen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpArtikelDaten As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' grdPositionen, bNavPositionen and bsPositionen form the positions list in the same grid,
    ''' navigator and binding source pattern as the order list. The article editing fields that
    ''' follow (Menge, Mengeneinheit, Text, Vk) describe a single position.
    ''' </summary>
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cbxMengeneinheit As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxMenge As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxText2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblKurztext As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxVk As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVK As Quatero.Controls.evrovanLabel
    Friend WithEvents btnArtikelzuAuftrag As Quatero.Controls.EvrovanButton
    ''' <summary>
    ''' drpAbgleichRichtung is a ToolStripComboBox, so code reads its choice from SelectedItem or
    ''' SelectedIndex. SelectedIndex is -1 while nothing is selected.
    ''' </summary>
    Friend WithEvents drpAbgleichRichtung As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSenden As System.Windows.Forms.Button
    Friend WithEvents datZeit As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents lblStatus As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnDokumente As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxStatusZeile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnBaustelleFelderLöschen As System.Windows.Forms.Button
    Friend WithEvents btnBRechnungFelderLöschen As System.Windows.Forms.Button
    Friend WithEvents EvrovanLabel15 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel14 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel11 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel16 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel21 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel20 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel19 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel18 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel17 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel27 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel28 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel29 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel30 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel31 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel32 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel24 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel25 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel22 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel26 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel23 As Quatero.Controls.evrovanLabel
    ''' <summary>
    ''' bsPositionen is the positions counterpart of BsAufträge. Its Current item is Nothing
    ''' whenever the list is empty.
    ''' </summary>
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents btnArbeitenDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxText1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxBestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbxMobilesGerät As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents tabReport As System.Windows.Forms.TabPage
    Friend WithEvents tabInfos As System.Windows.Forms.TabPage
    Friend WithEvents btnTerminanfrage As System.Windows.Forms.Button
    Friend WithEvents btnFelderLeer As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox6 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents tbxAusgeführteArbeiten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox7 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel34 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblAusstattung As Quatero.Controls.evrovanLabel
    Friend WithEvents lblMesswerte As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxMesswerte As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAusstattung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxHistorie As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tabStunden As System.Windows.Forms.TabPage
    ''' <summary>
    ''' subFrmStunden is a SubFormHolder, so the hours editing lives in a separate form hosted
    ''' inside this one. The m_TerminÄndern flag below exists because such a sub form can change an
    ''' appointment without saving the whole form.
    ''' </summary>
    Friend WithEvents subFrmStunden As Quatero.Controls.SubFormHolder
    Friend WithEvents btnAblehnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDirektEmpfangen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbxVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxErteiltDurch As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAgbs As System.Windows.Forms.ToolStripButton
    Friend WithEvents EvrovanLabel33 As Quatero.Controls.evrovanLabel
    Friend WithEvents cboAusgeführteArbeiten As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnAdresseSuchen_B As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAdresseSuchen_R As Quatero.Controls.EvrovanButton
    Friend WithEvents btnArbeitenDazu2 As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDirektSenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSendenTeil As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' strSepAbgelehnt is the only separator given a meaningful name instead of a designer number.
    ''' This lets code address it directly, for example to change its Visible property together with
    ''' neighbouring buttons.
    ''' </summary>
    Friend WithEvents strSepAbgelehnt As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPostAusgang As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbxAdressInfoZeile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbArtikelArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnArtikelSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents HKZ As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' tbxSuchBegriff is an EvrovanTextBoxMitBeschreibung and works together with btnArtikelSuchen,
    ''' btnSucheLöschen and cmbArtikelArt. The m_Suchbegriff field below holds the term that is
    ''' handed to the search functions.
    ''' </summary>
    Friend WithEvents tbxSuchBegriff As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents btnSucheLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnDoks_Note As System.Windows.Forms.Button
    Friend WithEvents btnDoks_Büro As System.Windows.Forms.Button
    Friend WithEvents tbxRevNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxArtikelNummer As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' These are plain Windows Forms text boxes, unlike the Evrovan text boxes used for the other
    ''' address fields.
    ''' </summary>
    Friend WithEvents tbx_BaustelleSuchName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because these are System.Windows.Forms.TextBox controls, Text is always a String.
    ''' tbx_BaustelleNr and tbx_RechnungNr must therefore be converted before they are compared with
    ''' the Integer fields m_ADRNummer_Baustelle and m_ADRNummer_Rechnung.
    ''' </summary>
    Friend WithEvents tbx_BaustelleNr As System.Windows.Forms.TextBox
    Friend WithEvents tbx_RechnungSuchName As System.Windows.Forms.TextBox
    Friend WithEvents tbx_RechnungNr As System.Windows.Forms.TextBox
    Friend WithEvents tabBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents tbxBeschreibung As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' tbxID is an ordinary EvrovanTextBox field. Whatever identifier it shows is text and needs
    ''' converting before it is used as a number.
    ''' </summary>
    Friend WithEvents tbxID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnSendenDokumente As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' tbxLangtext is a rich text box. Its Text property returns plain text, while its Rtf property
    ''' carries the formatting, so code must read the same property that it later writes back.
    ''' </summary>
    Friend WithEvents tbxLangtext As Quatero.Controls.Evrovan_RichTextBox
    Friend WithEvents btnUGLDateiAuswählen As Quatero.Controls.EvrovanButton
    Friend WithEvents TabAusstattung As System.Windows.Forms.TabPage
    Friend WithEvents grdAusstattung As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents TabMesswerte As System.Windows.Forms.TabPage
    Friend WithEvents grdMesswerte As Quatero.Controls.EvrovanDataGridView
    ''' <summary>
    ''' A PowerPacks LineShape is drawn only when its Parent is a ShapeContainer. This file declares
    ''' two containers and two lines, one for each.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' bNavAusstattung, BSAusstattung and grdAusstattung form the equipment list. bNavMesswerte,
    ''' bsMesswerte and grdMesswerte below form the measured-value list in the same pattern.
    ''' </summary>
    Friend WithEvents bNavAusstattung As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bNavMesswerte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSAusstattung As System.Windows.Forms.BindingSource
    Friend WithEvents bsMesswerte As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The plus, minus and Rückgängig buttons for Ausstattung and Messwerte act on those two lists.
    ''' The m_AusstattungBearbeiten and m_MesswerteBearbeiten flags track whether an edit of each
    ''' list is in progress.
    ''' </summary>
    Friend WithEvents btnAusstattungMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAusstattungPlus As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMesswerteDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents btnRückgängigAusstattung As Quatero.Controls.EvrovanButton
    Friend WithEvents btnRückgängigMesswerte As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxText3 As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' These are the column objects of a measurement grid. clmBrennstoff is a
    ''' DataGridViewComboBoxColumn, so every value bound into it must match one of its items or its
    ''' DataSource. Otherwise the grid raises its DataError event when the value is shown.
    ''' </summary>
    Friend WithEvents colDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMesswertID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBaumID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBrennstoff As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAbgasTemperatur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRaumtemperatur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmKohlendioxyd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSauerstoff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRußzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmKohlenmonoxyd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStickstoffmonoxyd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbgasverlust As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmWirkungsgrad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' clmFeld13 to clmFeld24 are twelve general-purpose text columns that follow the named
    ''' measurement columns. Their meaning comes only from the data bound to them.
    ''' </summary>
    Friend WithEvents clmFeld13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeld24 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two plain Labels belong to the Ausstattung and Messwerte lists. Their names mark the
    ''' case where a list has no rows.
    ''' </summary>
    Friend WithEvents lblKeineAusstattung As System.Windows.Forms.Label
    Friend WithEvents lblKeineMesswerte As System.Windows.Forms.Label


#Region " Attribute "

    ' Beim Laden eines Auftrages = True
    Private m_BeimLaden As Boolean

    ' Auftrag wird **gerade** angelegt = True oder bearbeitet = False
    Private m_BeimAnlegen As Boolean

    ' Gibt an ob während der Bearbeitung eine Nummer verbraucht wurde
    Private m_Vorgang As String
    ' Aktuelle Ausstattungs Nummer
    Private m_AusstattungsNummer As Long
    ' Gibt an, ob der Standort Büro oder Baustelle ist
    Private m_Standort As AuftragsTyp
    ' Gibt an, ob der Standort Büro oder Büro erstelle wurde
    ' Hinweis:
    ' Die Datagrids schauen immer nach der TempNummer.
    ' Diese wird in der aktuellen nummer gespeichert, falls sie ungültig sind.
    ' Dies hat allerdings bei der Neuanlage den Effekt, dass nicht
    ' die angelegte sondern die Tempnummer angezeigt wird. Deshalb muss
    ' man immer die Originalen angelegten nummer nehmen.
    Private m_GeräteNummer As Integer
    ' Eingeloggter Benutzer (DB Monteurname)
    Private m_Monteur As String

    'Guid des aktuellen Auftrages
    Private m_AuftragGuid As String

    'MonteurNummer
    Private m_MonteurNummer As Integer

    'GeSuchter Freier Termin
    Private m_LfdNr_Termin As String

    'SQL Ergebnis des GrdAufträge
    Private m_grdAuftragSQLRe As SqlConnectResult
    ''' <summary>
    ''' These fields are the positions, Ausstattung and Messwerte counterparts of m_grdAuftragSQLRe,
    ''' one query result per grid.
    ''' </summary>
    Private m_grdPositionsSQLRe As SqlConnectResult
    Private m_grdAusstattungSQLRe As SqlConnectResult
    Private m_grdMesswerteSQLRe As SqlConnectResult

    ''' <summary>
    ''' An address is identified by a pair: a Short group and an Integer number. The site and
    ''' billing addresses each keep their own pair, so both halves must be updated together when an
    ''' address changes.
    ''' </summary>
    Private m_ADRGruppe_Baustelle As Short
    Private m_ADRGruppe_Rechnung As Short
    Private m_ADRNummer_Baustelle As Integer
    Private m_ADRNummer_Rechnung As Integer

    ''' <summary>
    ''' m_clsDaten is a reference field and stays Nothing until it is assigned, so any code that
    ''' uses it must run after that assignment.
    ''' </summary>
    Private m_clsDaten As Quatero.RegieDaten.Daten

    ''' <summary>
    ''' m_ArtikelGeändert is a Boolean flag for the article fields. It starts as False.
    ''' </summary>
    Private m_ArtikelGeändert As Boolean

    ''' <summary>
    ''' m_ArtikelAnlegen and m_ArtikelIdent work as a pair for articles: a Boolean
    ''' create-versus-edit flag and an Integer identifier. m_ArtikelIdent defaults to 0 before it is
    ''' set.
    ''' </summary>
    Private m_ArtikelAnlegen As Boolean
    Private m_ArtikelIdent As Integer

    ''' <summary>
    ''' m_ArchivierteAnzeigen is a Boolean and therefore starts as False.
    ''' </summary>
    Private m_ArchivierteAnzeigen As Boolean


    ' Vom Monteurname ausgehend, welches Mobile Device
    Private m_MobilesGerätDesAuftrags As Integer

    ''' <summary>
    ''' This field is Shared, so one reference serves every instance of the form. It is separate
    ''' from the Shared AuftragWebForm property below, which keeps its own backing field, so
    ''' assigning one does not change the other.
    ''' </summary>
    Private Shared m_AuftragFuerWebService As AuftragFuerWebService
    ''' <summary>
    ''' PreiseAnzeigen is a Public Shared field. Setting it through any instance, or through the
    ''' class name, changes it for all open instances at once.
    ''' </summary>
    Public Shared PreiseAnzeigen As Boolean

    ' Rechnungsadresse wird angezeigt = True
    Private m_RechnungsAdresseAnzeigen As Boolean

    ' Wird gesetzt, da in einer Subform eine Termnie nändertn wird ohne das Speichern der gesamten Form
    Private m_TerminÄndern As Boolean

    ''' <summary>
    ''' m_MesswerteBearbeiten and m_AusstattungBearbeiten are plain Booleans, so both start as
    ''' False.
    ''' </summary>
    Private m_MesswerteBearbeiten As Boolean

    Private m_AusstattungBearbeiten As Boolean

    ''' <summary>
    ''' clsAllgemein has the type name Allgemein, which is declared in more than one of the imported
    ''' namespaces. The compiler resolves it through the Imports list.
    ''' </summary>
    Private clsAllgemein As Allgemein


    ''' <summary>
    ''' UnterschriftAsByte and Pdf are auto-properties holding byte arrays. They are Nothing until
    ''' assigned, so callers need to tell Nothing apart from an empty array.
    ''' </summary>
    Public Property UnterschriftAsByte() As Byte()

    Public Property Pdf() As Byte()

    ''' <summary>
    ''' UnterschriftName is a String auto-property and is Nothing until it is assigned.
    ''' </summary>
    Public Property UnterschriftName() As String

    ''' <summary>
    ''' BestätigungsEmailSenden is a Boolean auto-property that defaults to False, and
    ''' EmailEmpfänger is the recipient property next to it.
    ''' </summary>
    Public Property BestätigungsEmailSenden() As Boolean

    ''' <summary>
    ''' Empfänger der Email, mit dem Link zur Rückantwort
    ''' </summary>
    Public Property EmailEmpfänger() As String


    ' Es steht ein Update des Programmes an und das Programm muss nach kurzer
    ' Zeit neu gestartet werden
    Private m_ProgrammMussNeuGestartetWerden As Boolean

    'Suchgriff, der den Suchfunktionen mitgegeben wird
    Private m_Suchbegriff As String

    'ID Der aktuellen Position
    Private m_AktPosID As Int32

    ''' <summary>
    ''' StatusNichtAufBearbeitet is a public Boolean auto-property, so code outside the form can set
    ''' it, and it starts as False.
    ''' </summary>
    Public Property StatusNichtAufBearbeitet() As Boolean

    ''' <summary>
    ''' Auftragsstatus beim Laden -> Handy / Desktop
    ''' </summary>
    Private m_BearbeitungsStatus As BearbteitungsStatus

    ''' <summary>
    ''' This is a Shared auto-property with its own hidden backing field, distinct from
    ''' m_AuftragFuerWebService, and it stays Nothing until it is set.
    ''' </summary>
    Public Shared Property AuftragWebForm() As AuftragFuerWebService

    ''' <summary>
    ''' MaxMesswertID is a public Integer that starts at 0 until it is assigned.
    ''' </summary>
    Public Property MaxMesswertID As Integer

    ''' <summary>
    ''' These two flags record separately whether a new address was created for the _B block and for
    ''' the billing block. Both default to False.
    ''' </summary>
    Private Neue_B_AdresseAngelegt As Boolean
    Private Neue_R_AdresseAngelegt As Boolean

    ''' <summary>
    ''' m_KundeDataTable stays Nothing until a table is assigned, so code must check for Nothing
    ''' before reading its Rows.
    ''' </summary>
    Private m_KundeDataTable As DataTable

    ''' <summary>
    ''' Indexnummer des Hauptmesswertes in der BindingSource bsMesswerte
    ''' </summary>
    Public Property m_AktMesswertIndex As Integer

    ''' <summary>
    ''' Zeile des aktuellen Messwertes
    ''' </summary>
    Public Property m_AktMesswertZeile As Integer

    ''' <summary>
    ''' m_AktAusstattungIndex is the Ausstattung counterpart of m_AktMesswertIndex, holding a row
    ''' index into the equipment list. As an Integer it starts at 0, which is also a valid first-row
    ''' index.
    ''' </summary>
    Public Property m_AktAusstattungIndex As Integer

    ''' <summary>
    ''' Despite the m_ prefix, this is a public auto-property, so other classes can read and set
    ''' this Boolean flag directly.
    ''' </summary>
    Public Property m_BeimMesswerteSpeichern As Boolean

#End Region

End Class
