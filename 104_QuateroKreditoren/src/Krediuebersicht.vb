' Declares the fields of a form class derived from EvrovanForm: the controls it places, filter and
' selection state, the values last used when creating an invoice, two SQL connection results, and
' access-right flags. Option Strict Off allows late binding and implicit narrowing conversions in
' this class's code. Every field is an instance member except s_Filter, which is Shared, so one
' value is held by all instances of the form.
Option Strict Off

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Krediuebersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Container of the form's components; the WithEvents fields below let methods attach to these
    ''' controls' events through Handles clauses.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRechBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label31 As Label
    Friend WithEvents cmbDruckWährung As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents bNavGrdOPs As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents bs As BindingSource
    Friend WithEvents SplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents SplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents grdBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsRech As BindingSource
    Friend WithEvents FormHolderBuchen As Quatero.Controls.SubFormHolder
    Friend WithEvents btnLieferant As Button
    Friend WithEvents btnMenue As Quatero.Controls.EvrovanButton
    Friend WithEvents FormHolderDetails As Quatero.Controls.SubFormHolder
    Friend WithEvents btnRefreshData As ToolStripButton
    Friend WithEvents grdOPsFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents btnFunktionen2 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegenKey As Quatero.Controls.EvrovanButton
    Friend WithEvents txtSkontoVorschlag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkZahlungGesperrt As CheckBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents txtBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIBAN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechBetragNetto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents btnKostenBuchen As Quatero.Controls.EvrovanButton

#Region "Declaration"
    '*************************************************************************************
    Private Shared s_Filter As Quatero.Kreditoren.Allgemein.KrediGetOPFilter

    ''' <summary>
    ''' Dim at class level makes these fields Private; the m_Sel pair is kept apart from m_RechNr
    ''' and m_LiefNr so that both pairs can hold different numbers at once.
    ''' </summary>
    Dim m_RechNr As String
    Dim m_LiefNr As String
    Dim m_SelRechNr As String
    Dim m_SelLiefNr As String

    Private m_UngenaueSuche As Boolean

    ''' <summary>
    ''' Unlike the Shared s_Filter, this filter belongs to one form instance only.
    ''' </summary>
    Private m_Filter As Quatero.Kreditoren.Allgemein.KrediGetOPFilter

#End Region

#Region "Daten"

    ' zuletzt eingegebene Rechnungs- und Valutadaten

    Private m_CurrentAnlegenRechBetrag As Double

    ''' <summary>
    ''' Integer fields start at zero until they are assigned.
    ''' </summary>
    Private m_Zahlziel As Integer

    Private m_Skontoziel As Integer

    ''' <summary>
    ''' Both month-end flags start as False.
    ''' </summary>
    Private m_ZahlzielZuMonatsende As Boolean

    Private m_SkontozielZuMonatsende As Boolean

    ''' <summary>
    ''' Sqlverbindung zur Selektion der Rechungsdaten
    ''' </summary>
    ''' <remarks></remarks>
    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' A second connection result beside SqlRe, so two result sets can be held at the same time.
    ''' </summary>
    Private SqlReBuch As SqlConnectResult

#End Region

#Region "Zugriffsrechte"
    ''' <summary>
    ''' Zugriffsrecht: Zahlungsfreigabe aufheben
    ''' </summary>
    Dim _Zugriffsrecht_ZahlungGesperrt_Setzen As Boolean

    ''' <summary>
    ''' Zugriffsrecht: Zahlungsfreigabe entfernen
    ''' </summary>
    Dim _Zugriffsrecht_ZahlungGesperrt_Entfernen As Boolean

    ''' <summary>
    ''' Standard Zahlungs-Sperre an neuen Rechnungen
    ''' </summary>
    Dim _DefaultZahlungGesperrt As Boolean

    ''' <summary>
    ''' Declared with Dim, so Private, and False until set.
    ''' </summary>
    Dim _LiefNrGeändertRunning As Boolean

#End Region

End Class
