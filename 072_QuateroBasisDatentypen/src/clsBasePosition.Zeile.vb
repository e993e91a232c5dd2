''' <summary>
''' State of a position's record: whether it waits to be written, and whether its row still
''' stands in its table.
''' </summary>
Partial Public MustInherit Class clsBasePosition

    ''' <summary>Set when the position is new or changed and waits to be written.</summary>
    Public Overridable Property Dirty As Boolean

    ''' <summary>True while the position has a row that is neither deleted nor taken out of its table.</summary>
    Public Function ValidRow() As Boolean
        Return objRow IsNot Nothing AndAlso Not PosAusDataTableGelöscht()
    End Function

    ''' <summary>True when the position's row has been deleted from its table or taken out of it.</summary>
    Public Function PosAusDataTableGelöscht() As Boolean
        Return objRow IsNot Nothing AndAlso (objRow.RowState = DataRowState.Deleted OrElse objRow.RowState = DataRowState.Detached)
    End Function
End Class
