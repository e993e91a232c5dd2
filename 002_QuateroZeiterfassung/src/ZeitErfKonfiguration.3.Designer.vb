Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Partial Class ZeitErfKonfiguration
    Inherits VorgabeForm

End Class
