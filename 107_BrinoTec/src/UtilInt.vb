''' <summary>
''' Converts a value with CInt, so fractions round to the nearest even integer (2.5 gives 2, 3.5
''' gives 4). Nothing, DBNull and non-numeric values give the default, which is 0 unless another
''' value is passed.
''' </summary>
Public Class UtilInt

    Public Shared Function NZ(ByVal value As Object) As Integer
        Return UtilInt.NZ(value, 0)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As Integer
        Try
            If IsNothing(value) Then Return CInt(DefaultValue)
            If IsDBNull(value) Then Return CInt(DefaultValue)
            If Not IsNumeric(value) Then Return CInt(DefaultValue)
            Return CInt(value)
        Catch ex As Exception
            Return CInt(DefaultValue)
        End Try
    End Function

End Class
