' Holds a GAEB version number and its description; deletion is overridden to do nothing.
Imports Quatero.ProjektRegieauftrag.Basis

Public Class clsGAEBVersion
    Inherits clsBaseDatenhandling

    Public Property Bezeichnung As String
    Public Property Version As String

    Public Overrides Sub Delete()
        ' Nichts tun
    End Sub

    ''' <summary>
    ''' Declaring only this constructor means callers must always supply both values.
    ''' </summary>
    Sub New(AVersionNr As String, Bez As String)
        Version = AVersionNr
        Bezeichnung = Bez
    End Sub

End Class
