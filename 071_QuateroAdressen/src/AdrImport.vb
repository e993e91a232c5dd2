' Declares part of the AdrImport form, derived from VorgabeForm: two controls, plus private state
' for SqlConnectResult values, a String array, a flag and a constant.
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Adressen.Allgemein
Imports System.ComponentModel
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AdrImport
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to these controls.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnNummernChecken As Quatero.Controls.EvrovanButton

#Region "Members"
    Private m_SqlRe As SqlConnectResult
    Private m_SqlReZuord As SqlConnectResult
    Private m_SqlReProfilStellen As SqlConnectResult
    ''' <summary>
    ''' Nothing until assigned, because no size is declared.
    ''' </summary>
    Private m_FileZeilen() As String

    Private Init As Boolean

    Private Const MAX_ANZAHL_FELDER As Integer = 25

#End Region

End Class
