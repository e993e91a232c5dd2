' Dialog that unlocks an app key with an entered code. ShowIstFreigeschalten returns True at once
' if the key already passes AppRegCheck with an empty code. Otherwise it offers a message box and,
' on Yes, opens this dialog.
Option Compare Text

Imports System.Windows

Public Class frmRegistrierungAppFreischalten
  Dim strAppKey As String

  Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    If EingabeFreischaltcode.Text <> "" Then
      ' A valid code is stored, and DialogResult True closes the modal window; an empty code does
      ' nothing, and an invalid one only shows the info text.
      If Registrierung.AppRegCheck(strAppKey, EingabeFreischaltcode.Text) Then
        Registrierung.SetAppRegistrierung(strAppKey, EingabeFreischaltcode.Text)
        DialogResult = True
      Else
        InfoText.Text = "Registrierung konnte NICHT durchgeführt werden"
      End If
    End If
  End Sub

  Public Sub New(ByVal AppKey As String)

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    strAppKey = AppKey
  End Sub

  Public Shared Function ShowIstFreigeschalten(ByVal AppKey As String) As Boolean
    If Registrierung.AppRegCheck(AppKey, "") Then
      Return True
    Else
      If EvrovanWpfMsgBox.ShowSimple("Dieses Tool steht Ihnen zur Zeit nicht zur Verfügung." & vbNewLine & "Für weitere Informationen kontaktieren Sie uns oder besuchen unseren quatero Webshop.", "Freischaltung", "Registrierungskey eintragen", "Abbrechen") = MessageBoxResult.Yes Then
        Dim frm As New frmRegistrierungAppFreischalten(AppKey)
        If frm.ShowDialog Then
          Return frm.DialogResult
        End If
      End If
      Return False
    End If
  End Function

End Class
