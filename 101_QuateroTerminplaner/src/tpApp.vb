' Opens resources embedded in the executing assembly by matching the end of their manifest names,
' so callers can pass a short name such as a file name. GetRessource resolves the full name
' through GetResourceName and then opens that resource's stream.
Imports System.Reflection
Imports System.IO


Public Class tpApp

    Public Shared Function GetRessource(ByVal Name As String) As Stream

        Dim R As Stream
        R = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(GetResourceName(Name))
        Return R

    End Function

    ''' <summary>
    ''' The first trimmed manifest name that ends with the name wins, in array order, so a name like
    ''' "logo.png" matches "A.logo.png" before "B.logo.png". GetRessource never passes
    ''' caseSensitive, so its lookups always ignore case.
    ''' </summary>
    Private Shared Function GetResourceName(ByVal name As String, Optional ByVal caseSensitive As Boolean = False) As String
        Dim array() As String = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceNames
        ' A Nothing or blank name returns Nothing before any search is made.
        If name Is Nothing OrElse name.Trim.Length = 0 Then
            Return Nothing
        ElseIf array.Length = 0 Then
            Return Nothing
        Else
            name = name.Trim
            If caseSensitive = False Then
                ' Lowering both sides, here and in the loop, lets "Logo.PNG" match "App.logo.png".
                name = name.ToLower
            End If
            For i As Integer = 0 To array.GetUpperBound(0)
                If caseSensitive = True Then
                    If array(i).Trim.EndsWith(name) = True Then
                        Return array(i).Trim
                    End If
                Else
                    If array(i).Trim.ToLower.EndsWith(name) = True Then
                        Return array(i).Trim
                    End If
                End If
            Next
            Return Nothing
        End If
    End Function

End Class
