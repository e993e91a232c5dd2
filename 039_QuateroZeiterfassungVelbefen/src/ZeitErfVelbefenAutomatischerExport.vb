''' <summary>
''' Form that exposes a settable lastdate and a public CloseForm method that closes it.
''' </summary>
Public Class ZeitErfVelbefenAutomatischerExport

	Property lastdate As Date

	Public Sub CloseForm()
		Me.Close()
	End Sub

	Private Sub ZeitErfVelbefenAutomatischerExport_Load(sender As Object, e As EventArgs) Handles Me.Load


	End Sub

End Class
