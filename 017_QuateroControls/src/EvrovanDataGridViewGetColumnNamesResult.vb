''' <summary>
''' Members mirror the DataGridViewColumn properties Name, HeaderText and DataPropertyName.
''' </summary>
Public Enum EvrovanDataGridViewGetColumnNamesResult
    Name
    HeaderText
    DataPropertyName
End Enum
