''' <summary>
''' Adds nothing beyond calling the base VorgabenVerwalten constructor.
''' </summary>
Public Class Vorgaben
  Inherits Quatero.Artikel.Suchen.VorgabenVerwalten

  Public Sub New(
  )

    MyBase.New()

  End Sub

End Class
