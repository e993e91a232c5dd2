Partial Class frmEinheitenumrechner
    Inherits Quatero.Basis.Forms.EvrovanForm

End Class
