''' <summary>
''' Converts any value to a DateTime with CDate. Nothing, anything IsDate rejects (such as DBNull or
''' "abc"), and any conversion error all give the default, which is MIN_VALUE unless another value
''' is passed.
''' </summary>
Public Class UtilDate
    Public Const MIN_VALUE As DateTime = #12/31/1899#
    Public Const MAX_VALUE As DateTime = #12/31/2999#

    Public Shared Function NZ(ByVal value As Object) As DateTime
        Return UtilDate.NZ(value, UtilDate.MIN_VALUE)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As DateTime) As DateTime
        Try
            If IsNothing(value) Then Return DefaultValue
            If IsDate(value) Then
                Return CDate(value)
            Else
                Return DefaultValue
            End If
        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function
End Class
