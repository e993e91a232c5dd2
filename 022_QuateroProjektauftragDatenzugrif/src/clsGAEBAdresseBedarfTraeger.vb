''' <summary>
''' Address subclass whose DatenGruppe always returns GAEB_D51Fehler; the constructor only hands the
''' project order to the base class.
''' </summary>
Public Class clsGAEBAdresseBedarfTraeger
    Inherits clsGAEBAdresse

    Public Overrides ReadOnly Property DatenGruppe() As clsGAEBTools.TypGAEBZusatzTextArten
        Get
            DatenGruppe = clsGAEBTools.TypGAEBZusatzTextArten.GAEB_D51Fehler
        End Get
    End Property

    Public Sub New(ByVal APj As clsProjektauftrag)
        MyBase.New(APj)

    End Sub

End Class
