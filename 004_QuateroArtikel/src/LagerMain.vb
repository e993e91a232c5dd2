' Holds the field declarations of a designer-generated partial form derived from EvrovanForm. It
' declares two binding sources, paired input controls and private state: loading and change flags,
' SQL results, current identifiers and the mask mode. Because the class is Partial, these fields
' are shared with every other declaration of LagerMain.
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Artikel.Datenmanager

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LagerMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to the binding source's events.
    ''' </summary>
    Private WithEvents BS_Lager As System.Windows.Forms.BindingSource
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' Several controls come in parallel pairs that share a base name, one suffixed _UGS and one
    ''' _ZuAb.
    ''' </summary>
    Friend WithEvents rdBtnRegie_UGS As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdBtnProjekt_UGS As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents tbxMaterialSchein_UGS As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbxKstStelle_ZuAb As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxKstStelle_UGS As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxFakturaArt_ZuAb As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxFakturaArt_UGS As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnVorgangSuchen_UGS As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorgangSuchen_ZuAb As Quatero.Controls.EvrovanButton
    Friend WithEvents btnImExport As Quatero.Controls.EvrovanButton
    Friend WithEvents Chk_IsRetoure As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Retoure As System.Windows.Forms.Label
    Friend WithEvents tbx_KostenRetoure As Quatero.Controls.EvrovanTextBox
    Private WithEvents BS_Bewegung As System.Windows.Forms.BindingSource

#Region " Deklarationen "

    ''' <summary>
    ''' Boolean fields default to False, so this flag, FelderGebunden and BeimLaden start unset.
    ''' </summary>
    Private LagerDatenGeändert As Boolean

    Private m_Hauptform As Artikel_Finder
    Private m_EKPreiseAnzeigen As Boolean

    Private m_ArtikelMain As ArtikelMain

    Private FelderGebunden As Boolean

    Private SqlRe As Datenbank.SqlConnectResult
    Private m_SqlString As String
    Private m_AktHKZ As String
    Private m_AktBestellNr As String

    Private sqlRe_UnterArtikel As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_AktReferenzNr As String

    ''' <summary>
    ''' The values default to 0, 1 and 2, so an unassigned m_DatenStatus reads as Bearbeiten.
    ''' </summary>
    Enum MaskenStatus   'Derzeitige Modus der Maske
        Bearbeiten
        Übernehmen
        Gesehen
    End Enum


    Private m_DatenStatus As MaskenStatus

    Private BeimLaden As Boolean

    ''' <summary>
    ''' A Double field starts at 0 until assigned.
    ''' </summary>
    Private m_LagerWert As Double
    Private EK_VorBuchung As Double ' Vorher ermittelter EK-Preis (z.B. per Lager-Fifo), der für das Buchen eines Einkaufes verwendet wird.

    ''' <summary>
    ''' SqlConnectResult fields stay Nothing until a result is assigned.
    ''' </summary>
    Private m_grdDataSQLRe_Bewegung As Datenbank.SqlConnectResult

#End Region ' Deklarationen

End Class
