''' <summary>
''' Null-coalescing helpers that turn Nothing or DBNull into an empty string or a caller default,
''' with Convert as aliases for them, plus a reflection setter for public instance properties by
''' name.
''' </summary>
Public Class UtilTypen

    ''' <summary>
    ''' Nothing and DBNull.Value both come back as an empty string, so a database NULL column reads
    ''' as "".
    ''' </summary>
    Public Shared Function NZ(value) As Object
        Try
            If value Is Nothing Then Return ""

            If IsDBNull(value) Then
                Return ""
            Else
                Return value
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Shared Function NZ(value, DefaultValue) As Object
        Try
            If value Is Nothing Then Return DefaultValue

            If IsDBNull(value) Then
                Return DefaultValue
            Else
                Return value
            End If
        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function

    Public Shared Function Convert(value As Object) As Object
        Return NZ(value)
    End Function

    Public Shared Function Convert(value As Object, DefaultValue As Object) As Object
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>
    ''' Returns False instead of throwing when the property is missing or read-only; a type mismatch
    ''' in SetValue still throws.
    ''' </summary>
    Public Shared Function SetPropertyValueByName(obj As Object, name As String, value As Object) As Boolean
        Dim property_ As Reflection.PropertyInfo

        property_ = obj.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
        If property_ Is Nothing OrElse Not property_.CanWrite Then Return False
        property_.SetValue(obj, value, Nothing)
        Return True
    End Function
End Class
