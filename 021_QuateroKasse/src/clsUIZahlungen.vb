''' <summary>
''' Creates a new clsUiCtrls instance in ctrls during construction.
''' </summary>
Public Class clsUIZahlungen

#Region "Benötigte Kontrollmembers"
   Property ctrls As clsUiCtrls

#End Region

   Private Sub Init()
      ctrls = New clsUiCtrls()

   End Sub

   Public Sub New()
      Init()
   End Sub

End Class
