' Designer-maintained part of a form class deriving from EvrovanForm: it declares the labels, text
' boxes and per-form state fields, and on disposal frees the component container before the base
' form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZeitErfTagesIntModell
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtÜ5E As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtÜ5B As Quatero.Controls.EvrovanTextBox

    Dim dtTIntervalle As DataTable
    Dim MaNr As Integer
    Dim TMID As Integer
    Dim ZEArbeitszeiten As ZeitErfArbeitszeiten
    Dim AktTagesAbweichungID As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, and only if it was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so that base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
