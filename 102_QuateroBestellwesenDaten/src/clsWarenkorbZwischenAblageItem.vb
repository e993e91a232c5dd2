' Wraps a Warenkorb header as an item that keeps the cart ID and recipient HKZ. Its header is
' built from the receipt date, HKZ and recipient name, and its Data stays Nothing.
Imports Quatero.Warenkorb

Public Class clsWarenkorbZwischenAblageItem
	Inherits clsEvrovanZwischenablageItem

	ReadOnly Property WarenkorbID As Integer
	ReadOnly Property HKZ As String


	Sub New(AWarenkorb As clsWarenkorb_KopfEntity, NameEmpfänger As String)
		MyBase.New("", Nothing)
		_WarenkorbID = AWarenkorb.WarenkorbID
		strHeader = "Empfangen am " & AWarenkorb.Empfangen & " " & AWarenkorb.EmpfängerHKZ & " " & NameEmpfänger
		_HKZ = AWarenkorb.EmpfängerHKZ
	End Sub


End Class
