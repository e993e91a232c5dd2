Imports Quatero.Basis

Public NotInheritable Class EvrovanStartScreen

    Private Sub EvrovanStartScreen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
      Me.Version.Text = "Version " & System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
      Me.Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub EvrovanStartScreen_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
      ' Paints the labels before the main form is built, since that work runs synchronously here.
      Me.Refresh()
      MainFormStarten()
    End Sub

    Private Sub MainFormStarten()
      Dim frm As MainFormProg = New MainFormProg(Me)
      frm.Show()
    End Sub

End Class
