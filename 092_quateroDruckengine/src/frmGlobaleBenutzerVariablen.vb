''' <summary>
''' Dialog for the global user variables: the grid loads on Load and saves on every close, including
''' closing through the back button.
''' </summary>
Public Class frmGlobaleBenutzerVariablen
    Private Sub cmdZurück_Click(sender As System.Object, e As System.EventArgs) Handles cmdZurück.Click
        Me.Close()
    End Sub

    Private Sub frmGlobaleBenutzerVariablen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.EvrovanBenutzerVarsGridView1.SaveDruckForm()
    End Sub

    Private Sub frmGlobaleBenutzerVariablen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

		' An empty computer name and -1 for form and template number are passed here, not
		' caller-specific values.
		EvrovanBenutzerVarsGridView1.LoadDruckForm("", -1, -1)

	End Sub
End Class
