''' <summary>Is told when the selection flag of a clsWaehlbarerDatensatz changes.</summary>
Public Interface IWaehlbarerDatensatzConsumer
    Sub SelectionChanged(Datensatz As Object)
End Interface
