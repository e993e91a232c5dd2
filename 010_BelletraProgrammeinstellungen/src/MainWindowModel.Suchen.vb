Imports Quatero.Basis.Vorgaben

Partial Public Class MainWindowModel

    ''' <summary>
    ''' Searches the setting definitions of the running program module for all words of SuchBegriff
    ''' and shows the hits in the navigator tree.
    ''' </summary>
    Public Sub Suchen()
        Dim Ergebnis = VorgabeDefinition.DefinitionSuchen(SuchBegriff, Quatero.Basis.App.ProgrammModus.ProgrammModulModus)
        SuchErgebnisseAnzeigen(Ergebnis.GefundeneVorgabeDefinitionenKeyedCollection)
    End Sub

End Class
