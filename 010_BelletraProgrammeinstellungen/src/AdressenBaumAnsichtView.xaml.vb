''' <summary>
''' Settings view that uses only the behaviour it inherits from its base view control.
''' </summary>
Public Class AdressenBaumAnsichtView
    Inherits Schnittstellen.VorgabeViewControl


End Class
