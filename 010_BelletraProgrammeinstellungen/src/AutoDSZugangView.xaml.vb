' Loads the value stored under the key FTPMOD_Verschluesselung into a password box when the view
' loads. It writes the box's content back under the same key after the base class has unloaded the
' control.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Vorgaben
Imports Belletra.Programmeinstellungen.Schnittstellen

Class AutoDSZugangView
    Inherits VorgabeViewControl

    Private Sub AutoDSZugangView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded


        ' Without a MainWindowModel the password box stays as it is.
        If MainWindowModel Is Nothing Then
            Exit Sub
        End If


        FTPMOD_Verschluesselung.Password = VorgabeStr.GetVorgabewert("FTPMOD_Verschluesselung", "")

    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)


        MyBase.UnloadControl(sender, e)

        If FTPMOD_Verschluesselung.Password IsNot Nothing Then VorgabeStr.SaveVorgabewert("FTPMOD_Verschluesselung", FTPMOD_Verschluesselung.Password)

    End Sub

End Class
