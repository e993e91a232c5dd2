Partial Public Class ProgrammdesignView
    Inherits Schnittstellen.VorgabeViewControl
End Class
