' Declares the controls and three private references for a partial form class that derives from
' EvrovanForm and implements IAdrDetailForm. Each control is a Friend WithEvents field, so other
' parts of this partial class can attach handlers through Handles clauses, and other code in the
' same assembly can reach the controls.
Imports Belletra.Basis.Enumerations
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class AdrDetailsLieferant
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Renaming any of these fields also breaks every Handles clause that names it, because
    ''' WithEvents handlers bind by field name.
    ''' </summary>
    Friend WithEvents txt_Rabatt_Binding As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLief_Kalkulationsfaktor As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents grpLieferantZuordnung As GroupBox
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbReklamationAn As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents cmbRemissionAn As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents cmbBestellungAn As ComboBox
    Friend WithEvents lblZusammenschluss As Label
    Friend WithEvents cmbZusammenschluss As ComboBox
    Friend WithEvents lblAuslieferung As Label
    Friend WithEvents cmbAuslieferung As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbLieferantTyp As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbAbbestellungAn As ComboBox
    Friend WithEvents cmdLoschenAuslieferung As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdLoschenZusammenschluss As Quatero.Controls.EvrovanButton
    Friend WithEvents Label22 As Label
    Friend WithEvents txt_GLN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnZeitenEintragen As Quatero.Controls.EvrovanButton
    Friend WithEvents check_isBarsortiment As CheckBox
    Friend WithEvents cmbBarsortimentProfil As ComboBox
    Friend WithEvents check_VEBestellungImmerEinzelstück As CheckBox
    Friend WithEvents cmdRemidatenNachtraeglichSetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label17 As Label
    Friend WithEvents cmbAbteilung As ComboBox

    ''' <summary>
    ''' These references are private to the class and hold Nothing until they are assigned.
    ''' </summary>
    Private m_Adresse As Adresse

    Private m_MainForm As AdrMain

    Private m_BaumBuilder As AdrInteressenBaumBuilder

End Class
