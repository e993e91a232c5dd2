' Adds no members; behaves exactly like VorgabeForm under its own type.
Imports Quatero.Basis.Datentypen.UtilString

Public Class VorgabeDefaultForm
  Inherits VorgabeForm

End Class
