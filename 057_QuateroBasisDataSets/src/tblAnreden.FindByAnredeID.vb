Partial Public Class tblAnreden
    Partial Public Class AnredenDataTable
        ''' <summary>The row of an AnredeID (the LiBraS key), Nothing when there is none or it was deleted.</summary>
        Public Function FindByAnredeID(ByVal AnredeID As Integer) As AnredenRow
            Return CType(Me.Select("AnredeID = " & AnredeID).FirstOrDefault, AnredenRow)
        End Function
    End Class
End Class
