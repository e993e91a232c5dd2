''' <summary>
''' Converts a value to Double with CDbl. Nothing, DBNull, text that IsNumeric rejects, and any
''' conversion error all give the default, which is 0 unless another value is passed.
''' </summary>
Public Class UtilDouble

    Public Shared Function NZ(ByVal value As Object) As Double
        Return UtilDouble.NZ(value, 0)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As Double
        Try
            If IsNothing(value) Then Return CDbl(DefaultValue)
            If IsDBNull(value) Then Return CDbl(DefaultValue)
            If Not IsNumeric(value) Then Return CDbl(DefaultValue)
            Return CDbl(value)
        Catch ex As Exception
            Return CDbl(DefaultValue)
        End Try
    End Function

End Class
