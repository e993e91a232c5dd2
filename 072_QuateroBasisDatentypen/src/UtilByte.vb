''' <summary>
''' Utility-Klasse für Byte-Datentyp
''' </summary>
''' <remarks></remarks>
Public Class UtilByte

    ''' <summary>
    ''' Returns Nothing, which becomes 0 as a Byte, for Nothing, DBNull, non-numeric input or a
    ''' failed conversion; e.g. 300 overflows CByte, is caught and gives 0, while 2.5 rounds to 2.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As Byte
        Try
            If value Is Nothing Then Return Nothing
            If IsDBNull(value) Then Return Nothing

            If Not IsNumeric(value) Then
                Return Nothing
            End If

            Return CByte(value)


        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same checks, but falls back to DefaultValue, which is converted to Byte on return.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As Byte

        Try
            If value Is Nothing Then Return DefaultValue
            If IsDBNull(value) Then Return DefaultValue

            If Not IsNumeric(value) Then
                Return DefaultValue
            End If

            Return CByte(value)

        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function

    Public Shared Function Convert(ByVal value As Object) As Byte
        Return NZ(value)
    End Function


    Public Shared Function Convert(ByVal value As Object, ByVal DefaultValue As Byte) As Byte
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>
    ''' Walks both arrays from index 0 and the first differing byte decides; equal lengths with
    ''' identical bytes give 0.
    ''' </summary>
    Public Shared Function Compare(ByVal A1 As Byte(), ByVal A2 As Byte()) As Integer
        '-1 = A1<A2
        '0 = A1=A2
        '1 = A1>A2

        If A1.Length = A2.Length Then

            Dim idx As Integer
            For idx = 0 To A1.Length - 1

                If A1(idx) < A2(idx) Then Return -1
                If A1(idx) > A2(idx) Then Return 1
            Next
            Return 0

        Else

            If A1.Length < A2.Length Then

                Dim idx As Integer
                For idx = 0 To A1.Length - 1

                    If A1(idx) < A2(idx) Then Return -1
                    If A1(idx) > A2(idx) Then Return 1

                Next
                ' All bytes of the shorter A1 matched the start of A2, so the result is 1; e.g.
                ' {1,2} against {1,2,3} gives 1, and swapped gives -1 below.
                Return 1

            Else

                Dim idx As Integer
                For idx = 0 To A2.Length - 1

                    If A1(idx) < A2(idx) Then Return -1
                    If A1(idx) > A2(idx) Then Return 1

                Next
                Return -1
            End If
        End If
    End Function

End Class
