Partial Public Class DesignView
    Inherits Schnittstellen.VorgabeViewControl
End Class
