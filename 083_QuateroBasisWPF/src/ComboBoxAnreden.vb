' A combo box that fills itself on construction with the salutation rows, showing and selecting by
' their Anrede column; in design mode it stays empty.
Imports System.Windows
Imports Quatero.Basis.DataSets
Public Class ComboBoxAnreden
    Inherits EvrovanComboBox
    ' ComboBox bestückt sich selbst.
    Sub New()
        MyBase.New
        LoadData()
    End Sub
#Region "Funktionen"
    Private Sub LoadData()
        If ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
            Exit Sub
        End If
        Me.ItemsSource = New clsAnreden
        Me.DisplayMemberPath = "Anrede"
        Me.SelectedValuePath = "Anrede"
    End Sub
#End Region
End Class
