Imports Quatero.Basis.Vorgaben

Partial Public Class SuchenWindowModel

    ''' <summary>
    ''' Searches the setting definitions of the running program module for all words of SuchBegriff
    ''' and lists the hits in the dialog's grid.
    ''' </summary>
    Public Sub Suchen()
        VorgabeDefinitionenList = VorgabeDefinition.DefinitionSuchen(SuchBegriff, Quatero.Basis.App.ProgrammModus.ProgrammModulModus).GefundeneVorgabeDefinitionen
    End Sub

End Class
