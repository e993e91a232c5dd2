' Extension helpers on BitmapMetadata that look up a metadata query and return a caller-supplied
' fallback when the query is absent. GetQueryOrDefault converts the found value with
' Convert.ChangeType, while GetQueryOrNull uses TryCast, so a value of the wrong type also gives
' Nothing.
Imports System.Windows.Media.Imaging
Module BitmapMetadataExtension

    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetQueryOrDefault(Of T)(ByVal metadata As BitmapMetadata, ByVal query As String, ByVal defaultValue As T) As T 'Convert value check ob vorhanden.
        If metadata.ContainsQuery(query) Then
            Return CType(Convert.ChangeType(metadata.GetQuery(query), GetType(T)), T)

        Else
            Return defaultValue
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetQueryOrNull(Of T As Class)(ByVal metadata As BitmapMetadata, ByVal query As String) As T
        Dim value As T

        If metadata.ContainsQuery(query) Then
            value = TryCast(metadata.GetQuery(query), T)
        Else
            value = Nothing
        End If

        Return value
    End Function

End Module
