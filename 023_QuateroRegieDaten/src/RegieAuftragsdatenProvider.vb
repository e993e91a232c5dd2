' Deletes an order for the provider interface by loading Auftragsdaten for its number and then
' calling Löschen(False).
Imports Quatero.Basis.Datentypen

Public Class RegieAuftragsdatenProvider
	Implements Quatero.Basis.IRegieAuftragProvider

	Public Sub RegieAuftragLöschen(Nummer As String) Implements Quatero.Basis.IRegieAuftragProvider.RegieAuftragLöschen
		Dim RD As New Auftragsdaten(UtilString.NZ(Nummer))
		RD.Löschen(False)
	End Sub
End Class
