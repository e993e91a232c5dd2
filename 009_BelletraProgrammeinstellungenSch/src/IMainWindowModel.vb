' Contract for the main settings window model: the loaded setting definitions, the selected tree
' text, the current content view, the info label and the search term.
Imports Quatero.Basis.Vorgaben

Public Interface IMainWindowModel
    ReadOnly Property CurrentVorgabeDefinitionen As VorgabeDefinitionCollection
    Function GetSelectedTreeItemText() As String
    Function VSZTGetSelectedTreeItemText()

    Property CurrentContentView As Object
    Property InfoLabelText As String
    Property SuchBegriff As String
End Interface
