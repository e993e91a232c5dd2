''' <summary>
''' Inherits all of its behaviour from the shared settings view control base and adds none of its
''' own.
''' </summary>
Public Class ExterneGeräteView
    Inherits Schnittstellen.VorgabeViewControl
End Class
