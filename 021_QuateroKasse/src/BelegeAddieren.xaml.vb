' Code-behind for a WPF window that adds up receipts. The constructor loads the XAML and then
' focuses the amount-given text box. A cell handler lets a single click edit a grid cell, and the
' back button closes the window.
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentyp
Imports Quatero.Basis.Nachrichten
Imports Quatero.Kasse.Preisgrenzen
Imports Quatero.Basis.Datenbank
Imports System.Runtime.CompilerServices
Imports BelleTra.Drucken
Imports Quatero.Basis.Forms
Imports LiBraS.Artikel.Datenzugriff
Imports BelleTra.Artikel
Imports Quatero.Basis.WPF

Public Class BelegeAddieren
    Inherits Quatero.Basis.WPF.EvrovanWindow

    ''' <summary>
    ''' One click puts an editable, non-read-only cell into edit mode and focuses it. Checkbox
    ''' content is toggled here directly, and marking the event handled stops the click from being
    ''' processed any further.
    ''' </summary>
    Private Sub DataGridCell_PreviewMouseLeftButtonDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)

        Dim uiElement As System.Windows.Controls.DataGridCell

        uiElement = TryCast(sender, System.Windows.Controls.DataGridCell)

        If Not uiElement Is Nothing Then
            If Not uiElement.IsEditing AndAlso Not uiElement.IsReadOnly Then

                If Not uiElement.IsEditing Then
                    uiElement.IsEditing = True
                End If

                If Not uiElement.IsFocused Then
                    uiElement.Focus()
                End If

            End If

            ' This test sits outside the edit condition, so it also runs for read-only cells.
            If TypeOf uiElement.Content Is System.Windows.Controls.CheckBox Then
                uiElement.Content.IsChecked = Not uiElement.Content.isChecked
                e.Handled = True
            End If

        End If
    End Sub


    Private Sub btnZurück_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

        Me.Close()

    End Sub

    Private Sub Init()

        ' Den Fokus auf die TextBox
        Me.tbxGegeben.Focus()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Init must follow InitializeComponent, because tbxGegeben exists only after the XAML is
        ' loaded.
        Call Init()


    End Sub

End Class
