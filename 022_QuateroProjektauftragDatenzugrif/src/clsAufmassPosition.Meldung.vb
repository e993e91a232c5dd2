Partial Public Class clsAufmassPosition

    ''' <summary>Reports several changed properties of the measurement line, one after the other.</summary>
    Public Overloads Sub PropertyChanged(ByVal ParamArray Namen() As String)
        For Each Name As String In Namen
            PropertyChanged(Name)
        Next
    End Sub
End Class
