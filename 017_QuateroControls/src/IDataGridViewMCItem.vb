''' <summary>
''' CopyObject lets callers duplicate items without knowing the concrete type.
''' </summary>
Public Interface IDataGridViewMCItem
    Sub SetValues(ByVal dr As DataRow)
    Property DisplayValue() As String
    Function CopyObject() As IDataGridViewMCItem
End Interface
