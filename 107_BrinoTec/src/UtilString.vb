' Converts loosely typed values, such as database fields that may be Nothing or DBNull, into
' strings and tests them for emptiness without letting conversion errors escape. The NZ overloads
' do the conversion, NZLeft builds on them and then truncates through the Left wrapper, and
' IsStringLeer applies the same null and DBNull checks as a Boolean test.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server

Public Class UtilString

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Any exception raised while checking, such as Len failing on the value, counts as empty, so
    ''' the result is True rather than an error.
    ''' </summary>
    Public Shared Function IsStringLeer(ByVal value As Object) As Boolean

        Try
            If value Is Nothing Then
                Return True
            End If
            If IsDBNull(value) Then
                Return True
            End If
            If Len(value) <= 0 Then
                Return True
            End If

            Return False

        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' For example, NZLeft(DBNull.Value, 3) yields "" and NZLeft("abcdef", 3) yields "abc".
    ''' </summary>
    Public Shared Function NZLeft(ByVal value As Object, _
                           ByVal nLen As Integer) As String

        Return Left(NZ(value), nLen)

    End Function

    Public Shared Function NZLeft(ByVal value As Object, _
                                  ByVal DefaultValue As Object, _
                                  ByVal nLen As Integer) As String

        Return Left(NZ(value, DefaultValue), nLen)

    End Function

    ''' <summary>
    ''' Unlike the two-argument overload, an empty string passes through unchanged. Values that
    ''' cannot be cast to String also yield "".
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As String

        Try
            If value Is Nothing Then
                Return ""
            End If
            If IsDBNull(value) Then
                Return ""
            End If

            Return CType(value, String)

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' An empty value also falls back, so NZ("", "x") returns "x". The default itself is converted
    ''' with CStr.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As String

        Try
            If value Is Nothing Then
                Return CStr(DefaultValue)
            End If
            If IsDBNull(value) Then
                Return CStr(DefaultValue)
            End If
            If Len(value) <= 0 Then
                Return CStr(DefaultValue)
            End If

            Return CType(value, String)

        Catch ex As Exception
            Return CStr(DefaultValue)
        End Try

    End Function

    Public Shared Function Left(ByVal sText As String, ByVal nLen As Integer) As String

        Return Microsoft.VisualBasic.Left(sText, nLen)

    End Function

    Public Shared Function Right(ByVal sText As String, ByVal nLen As Integer) As String

        Return Microsoft.VisualBasic.Right(sText, nLen)

    End Function

    End Class
