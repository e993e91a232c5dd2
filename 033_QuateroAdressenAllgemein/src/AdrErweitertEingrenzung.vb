Imports System.Data.OleDb
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AdrErweitertEingrenzung
    Inherits Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Private m_ErweitertFilter As AdrEingrenzFilterErweitert


    ''' Der Adressgruppen-Datensatz, dessen Eingrenzung gerade bearbeitet wird
    Private m_AdrGrp As AdrGruppe


End Class
