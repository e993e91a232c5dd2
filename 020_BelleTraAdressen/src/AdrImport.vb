' Declares part of a form class derived from VorgabeForm: its designer-managed controls, plus
' private fields for three database connection results, an array of text lines, an initialisation
' flag and a field-count limit of 25.
Option Explicit On
Option Strict On
Imports System.Environment
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AdrImport
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls.
    ''' </summary>
    Friend WithEvents cmbUntergruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnNummernChecken As Quatero.Controls.EvrovanButton

    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_SqlReZuord As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_SqlReProfilStellen As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Declared without bounds, this array stays Nothing until it is assigned.
    ''' </summary>
    Private m_FileZeilen() As String
    Private Init As Boolean
    Private Const MAX_ANZAHL_FELDER As Integer = 25

End Class
