Partial Public MustInherit Class clsFunction
    Public Enum FuncResultType
        NUMERIC = 1 'Rückgabewert ist eine Zahl
        TEXT    = 2 'Rückgabewert ist ein String
        DATUM   = 3 'Rückgabewert ist ein Datum
    End Enum
    Public MustOverride ReadOnly Property ResultType() As FuncResultType
    Public MustOverride Property AnzahlParameter() As Byte
End Class
