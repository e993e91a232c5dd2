' Adds to the form three public settable options and two private helpers: one reads the group
' combo box's selected value, and one tracks a new-search flag.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Quatero
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.FormsCore
Imports QuateRo.Basis.IxmeTo

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region " Properties, die einen TimerTick brauchen "
#End Region

    Public Property HKZ As String

    Private ReadOnly Property GetMakroGruppe As Integer
        Get
            ' With an empty list the selection is never read and 0 is returned; otherwise
            ' SelectedValue is converted implicitly to Integer.
            If (cbxMakroGruppe.Items.Count > 0) Then
                Return cbxMakroGruppe.SelectedValue
            End If
            Return 0
        End Get
    End Property

    Private Property m_NeuerSuchVorgang As Boolean
        Get
            Return m_boolNeuerSuchVorgang
        End Get
        Set(value As Boolean)
            m_boolNeuerSuchVorgang = value
            ' Only True triggers the call; assigning False leaves the state from
            ' ZurückSchalterEnable untouched.
            If m_boolNeuerSuchVorgang Then ZurückSchalterEnable(False)
        End Set
    End Property

    Public Property MitKupfer As Boolean

    Public Property EkPreiseAnzeigen As Boolean

End Class
