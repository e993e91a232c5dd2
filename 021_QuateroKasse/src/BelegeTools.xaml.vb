' Code-behind for a WPF window whose Closing and Loaded handlers are empty. Its only logic resets
' the receipt-number text box when it loses focus holding non-numeric text.
Imports System.Windows
Imports system.Windows.Controls
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Kasse.Daten.Vorgabenverwalten
Imports quatero.basis.Datentypen.Utils
Imports Quatero.Basis.Vorgaben

Public Class BelegeTools

    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub BelegeTools_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub BelegeTools_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

    Private Sub tbxBelegNr_LostFocus(sender As Object, e As RoutedEventArgs)
        ' IsNumeric accepts any text Visual Basic can convert to a number, so an entry such as
        ' "abc" is replaced by 0 while "12" is left as typed.
        If Not IsNumeric(tbxBelegNr.Text) Then
            tbxBelegNr.Text = 0
        End If

    End Sub
End Class
