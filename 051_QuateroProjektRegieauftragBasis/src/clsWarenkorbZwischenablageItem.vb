' A clipboard entry for a received shopping basket that keeps the basket's ID and recipient HKZ.
Imports Evrovan.Allgemein
Imports Quatero.Warenkorb

Public Class clsWarenkorbZwischenablageItem
    Inherits clsEvrovanZwischenablageItem

    Public ReadOnly Property WarenkorbID As Integer
    Public ReadOnly Property HKZ As String
    Public Sub New(ByVal AWarenkorb As clsWarenkorb_KopfEntity, ByVal NameEmpfänger As String)
        MyBase.New("", Nothing)
        _WarenkorbID = AWarenkorb.WarenkorbID
        ' The header shows "Empfangen am", the received value, the HKZ and then the recipient
        ' name.
        strHeader = "Empfangen am " & AWarenkorb.Empfangen & " " & AWarenkorb.EmpfängerHKZ & " " & NameEmpfänger
        _HKZ = AWarenkorb.EmpfängerHKZ
    End Sub
End Class
