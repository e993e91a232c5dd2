' Declares a class that adds no members to VorgabeForm, so it keeps all of VorgabeForm's behavior
' unchanged.
Imports Quatero.Basis.Vorgaben
Public Class Zugangsdaten
    Inherits VorgabeForm

End Class
