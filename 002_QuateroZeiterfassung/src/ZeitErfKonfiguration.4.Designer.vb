Partial Class ZeitErfKonfiguration
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

End Class
