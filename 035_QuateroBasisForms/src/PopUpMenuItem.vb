''' <summary>
''' Thin wrapper that passes text, an image string and an enabled flag unchanged to the
''' PopUpCoreMenuItem base constructors.
''' </summary>
Public Class PopUpMenuItem
	Inherits Quatero.Basis.FormsCore.PopUpCoreMenuItem

	Public Sub New(ByVal text As String)
		MyBase.New(text)
	End Sub
	Public Sub New(ByVal text As String, ByVal image As String)
		MyBase.New(text, image)
	End Sub

	Public Sub New(ByVal text As String, ByVal image As String, ByVal Enabled As Boolean)
		MyBase.New(text, image, Enabled)
	End Sub

End Class
