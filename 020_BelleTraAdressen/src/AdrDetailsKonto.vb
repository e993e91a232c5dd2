' Declares the designer-side fields of the AdrDetailsKonto form, which derives from EvrovanForm
' and implements IAdrDetailForm. The controls are Friend WithEvents fields. Friend lets other
' classes in the assembly reach them. WithEvents means event handlers bound with Handles clauses
' follow whatever control instance each field currently holds. Because the class is Partial, the
' three fields at the end (an Adresse, an AdrMain and a SqlConnectResult) are shared with every
' part of the class and hold Nothing until assigned.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports BelleTra.Allgemein
Imports Quatero.Basis.Forms
Imports BelleTra.Basis.Forms.Tools
Imports BelleTra.Basis.StringConstants
Imports BelleTra.Basis.Datenbank.Tools
Imports BelleTra.Basis.Datenbank.Tools.SqlConnectParamList
Imports BelleTra.Adressen.Allgemein
Imports belleTra
Imports BelleTra.Basis.Forms.Steuerelemente
Imports belleTra.Adressen.Access
Imports Quatero.Controls.EvrovanMaskedTextBox.TextMaskFormat
Imports Quatero.Controls
Imports BelleTra.Basis.Forms.Experts.Base
Imports BelleTra.Basis.Forms.Experts
Imports Quatero.Basis.Forms.EvrovanForm
Imports BelleTra.Basis.Constants
Imports BelleTra.Faktura.Access
Imports BelleTra.Export.FontAwesome
Imports BelleTra.Basis.Controls.Tools.WindowsKonstanten
Imports Belletra.Basis.Tools_For_DataGridViewHelper
Imports BelleTra.Basis.Datenbank.Tools.ObjectHelper
Imports Belletra.Basis.Tools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AdrDetailsKonto
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

    'Erforderlich vom Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields detaches the Handles-bound
    ''' handlers from the old instance and attaches them to the new one. Setting a field to Nothing
    ''' leaves its handlers attached to no control at all.
    ''' </summary>
    Friend WithEvents txtSkontoSatz_Regie_Binding As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRegieRabatt_Binding As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkRgVierNachkommastellen As System.Windows.Forms.CheckBox
    Friend WithEvents txtLieferscheinKopien As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkFirmenkunde As System.Windows.Forms.CheckBox
    Friend WithEvents lblFakturaTyp As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbFakturaTyp As System.Windows.Forms.ComboBox
    Friend WithEvents chkStaffelrabattAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents chkBeiRechnungImmerPdfErstellen As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbPreisgruppenTyp As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbPreisgruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EditGlobaleStaffelrabatte As Quatero.Controls.EvrovanButton
    Friend WithEvents lblLieferantPreisbasis As System.Windows.Forms.Label
    Friend WithEvents cmbLieferantPreisBasis As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_LeitwegID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbBonArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txt_Kennung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents check_ImmerXRechnung As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_XrechnungVariante As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtGegenkonto_Voll As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblGegenKto_Voll As System.Windows.Forms.Label
    Friend WithEvents txtGegenkonto_Halb As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblGegenKto_Halb As System.Windows.Forms.Label
    Friend WithEvents txtGegenkonto_Ohne As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents check_RechnungenAnHauptadressNummer As System.Windows.Forms.CheckBox
    Friend WithEvents txt_EndpointID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label


    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so only code inside this class can reach this
    ''' Adresse reference. It is Nothing until assigned, so reads must come after that assignment.
    ''' </summary>
    Dim m_Adresse As Adresse

    ''' <summary>
    ''' Also Private through Dim; the AdrMain reference stays Nothing until something in the class
    ''' sets it.
    ''' </summary>
    Dim m_MainForm As AdrMain


    ''' <summary>
    ''' The SqlConnectResult starts as Nothing, so any member that uses it depends on an earlier
    ''' assignment.
    ''' </summary>
    Private m_SqlReKostenestellen As SqlConnectResult

End Class
