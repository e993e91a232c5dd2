' Declares the controls of a form derived from EvrovanForm: group boxes, four numbered combo
' pairs, six numbered rows of two text boxes and a label, six numbered check boxes, buttons and a
' selection combo. It also holds two private fields, an AdrEingrenzFilterErweitert and an
' AdrGruppe. Every control field is declared WithEvents, so Handles clauses in the class can bind
' to its events, and assigning a new instance to a field moves those handlers to it.
Imports VB = Microsoft.VisualBasic
Imports BelleTra.Adressen.Basis
Imports BelleTra.Basis.Collection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AdrErweitertEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Typed as IContainer, which extends IDisposable, so components placed in it can be disposed
    ''' as one group; it stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents BelletraGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents BelletraGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpInteressen As Quatero.Controls.EvrovanGroupBox
    ''' <summary>
    ''' Interest inputs pair by number: cmbInteresseN goes with cmbInteresseVerknpfN for N from 1 to
    ''' 4, and the pair for 1 is declared further down.
    ''' </summary>
    Friend WithEvents cmbInteresseVerknpf4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresse1 As Quatero.Controls.EvrovanComboBox
    ''' <summary>
    ''' Each numbered row N, from 1 to 6, groups txtVergleichVonN, txtVergleichBisN and
    ''' lblVergleichStrichN, so code that handles rows by number must keep all three names in step.
    ''' </summary>
    Friend WithEvents lblVergleichStrich1 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich6 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich5 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich4 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich3 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblVergleichStrich2 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnZurücksetzen As System.Windows.Forms.Button
    Friend WithEvents cmbVerknüpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbInteresseVerknpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNeu As Quatero.Controls.EvrovanButton
    ''' <summary>
    ''' Unlike the neighbouring buttons, this is a plain WinForms ComboBox, so only standard
    ''' ComboBox members are available on it.
    ''' </summary>
    Friend WithEvents cmbAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents chkMarkiert2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert3 As System.Windows.Forms.CheckBox
    Friend WithEvents check_LSUmsatz As System.Windows.Forms.CheckBox
    Friend WithEvents check_RGUmsatz As System.Windows.Forms.CheckBox
    Friend WithEvents check_KasseUmsatz As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes this field Private. Neither field is WithEvents, so no Handles
    ''' clause can bind to them, and both start as Nothing.
    ''' </summary>
    Dim m_ErweitertFilter As AdrEingrenzFilterErweitert
    Private m_AdrGrp As AdrGruppe

End Class
