''' <summary>
''' Helferklasse für Long-Funktionen
''' </summary>
Public Class UtilLong

    ''' <summary>
    ''' Wandelt sicher in Long; Nothing, DBNull und Text ohne Zahl ergeben den DefaultValue.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object, Optional ByVal DefaultValue As Object = 0) As Long
        Try
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return CLng(DefaultValue)
            Return CLng(value)
        Catch ex As Exception
            Return CLng(DefaultValue)
        End Try
    End Function
End Class
