''' <summary>
''' Holds one calculation default, the costing method for hourly wages; its Delete override has an
''' empty body.
''' </summary>
Public Class clsBaseKalkulationVorgaben
    Inherits Quatero.Basis.Datentypen.clsBaseDatenhandling


    Enum TypStundenLohnKalkart
        GemeinkostenWieBeiLohnminuten
        SelbstkostenWieBeiLohnminuten
    End Enum

    Property StundenlohnKalkulationArt As TypStundenLohnKalkart

    Public Overrides Sub Delete()

    End Sub
End Class
