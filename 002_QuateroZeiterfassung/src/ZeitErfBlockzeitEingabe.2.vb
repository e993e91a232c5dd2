Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Basis.Forms.EvrovanForm

End Class
