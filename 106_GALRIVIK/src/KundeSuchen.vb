' Declares the state and designer-generated control fields of the partial form class KundeSuchen,
' and overrides Dispose so the designer's component container is released before the base form is
' disposed. The class holds a clsKundenDB object, a clsKundenAdresse, a Boolean mode flag and a
' separate SqlConnection, alongside buttons, labels, a text box, combo boxes, a check box and a
' tab page with an EvrovanDataGridView.
Imports Quatero.Basis.sqlDatenbankverknüpfung
Imports System.Data.SqlClient
Imports GALRIVIK.My.Resources
Imports Quatero.Basis.Utils
Imports Quatero.Controls
Imports GALRIVIK.ShopwareAPI
Imports System.ServiceModel
Imports GALRIVIK.LibrasService

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KundeSuchen
    Inherits Form

#Region "Declarations"
    Private objCon As clsKundenDB
    Private m_Kundenadresse As clsKundenAdresse
    Private isLiBraSMode As Boolean
    Private objConLibras As SqlConnection
#End Region

#Region "Windows-Formularhersteller-generierter Code"
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even when disposing the container throws, so the
        ' form's own resources are still freed.
        Try
            ' Components are released only on explicit disposal, when disposing is True. The
            ' Nothing check covers the case where the designer created no container-held
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so event handlers can bind to these controls through Handles clauses.
    ''' Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_KundennummerPräfix As System.Windows.Forms.TextBox
    Friend WithEvents tab_Statistik As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Statistik_Kundennummer As System.Windows.Forms.Label
    Friend WithEvents cmd_back2 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_Statistik_Bestellwert As System.Windows.Forms.Label
    Friend WithEvents lbl_Statistik_AnzahlBestellpositionen As System.Windows.Forms.Label
    Friend WithEvents lbl_Statistik_AnzahlBestellungen As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents line As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Statistik_BestellwertAverage As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents grd_Statistik As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmd_Berechnen As System.Windows.Forms.Button
    Friend WithEvents cmb_StatistikListen As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmb_Statistik_Kundennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_ImportDBF As System.Windows.Forms.Button
    Friend WithEvents check_DetailbereichAusbledenBeiSuche As System.Windows.Forms.CheckBox
#End Region

End Class
