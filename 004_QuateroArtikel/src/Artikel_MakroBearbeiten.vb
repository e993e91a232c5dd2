' Defines the designer-generated half of a Windows form derived from EvrovanForm, declaring the
' controls and the private state that other members of the partial class use. The controls fall
' into two tab pages: one with macro combo boxes, a range group and a macro element grid, and one
' with print template choices, output radio buttons, price options and preview and print buttons.
' Dispose releases the designer's component container before handing off to the base form.
Option Explicit On

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Artikel.clsMakroSql
Imports Quatero.Basis.DataSets
Imports quatero.Druckengine
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.clsArtikelSql
Imports Quatero.Basis.Datentypen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_MakroBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when the designer created no disposable
        ' components, and disposing is False on the finalizer path, where managed objects must not
        ' be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths and whether or not components existed, so base form cleanup is never
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows Handles clauses in other parts of this partial class to bind to these
    ''' controls, and Friend exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents cboVonMakroNummer As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnLöschenAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Daten As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Drucken As System.Windows.Forms.TabPage
    Friend WithEvents cboBisMakro As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cboVonMakro As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpEingrenzung As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents FormVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents AuswahlVorlage As Quatero.Controls.evrovanDruckVorlageComboBox
    Friend WithEvents grpAusgabeArt As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpEkPreise As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpVK As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkZuAuftrag As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chkZuRegie As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chkListe As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chk_Kurzliste As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chkDatail As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chkEkDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxStundenSatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbxMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpDruckvorlage As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpArtikelDaten As System.Windows.Forms.GroupBox
    Friend WithEvents grpMakroDaten As System.Windows.Forms.GroupBox
    Friend WithEvents grdMakroElemente As Quatero.Controls.EvrovanDataGridView

#Region "Declarations"

    ''' <summary>
    ''' Each DataTable is kept beside the SqlConnectResult declared with it, one pair named for
    ''' macros and one for macro elements.
    ''' </summary>
    Private sqlRe_Makro As SqlConnectResult
    Private sqlDt_Makro As DataTable
    Private sqlRe_MakroElemente As SqlConnectResult
    Private sqlDt_MakroElemente As DataTable

    Private m_MakroHKZ As String
    Private m_MakroNummer As String
    Private m_Bezeichnung01 As String
    Private m_Bezeichnung02 As String
    Private m_MakroBild As String
    Private m_ZeilenNummer As Long
    Private m_VKZ As Integer
    Private MakroDatenAnzeigen As Artikel_FormularControls.MakroControlls.enumAnzeige
    ''' <summary>
    ''' An auto-implemented Boolean, so it starts as False until some member of the class sets it.
    ''' </summary>
    Private Property BeimLaden As Boolean

#End Region

End Class
