''' <summary>
''' Plain data holder with three settable string properties and no logic of its own.
''' </summary>
Public Class Ausgaben_Texte_Felder

  Public Property Bezeichnung As String
  Public Property Fibu_Konto As String
  Public Property MwstKz As String

End Class
