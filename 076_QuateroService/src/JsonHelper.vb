Imports System.IO
Imports System.Runtime.Serialization.Json

''' <summary>
''' Reads the JSON answers of the vehicle web APIs into their data contracts.
''' </summary>
Friend Class JsonHelper
    Public Shared Function JsonDeserialize(Of T)(Json As String) As T
        Using ms As New MemoryStream(Text.Encoding.UTF8.GetBytes(Json))
            Return CType(New DataContractJsonSerializer(GetType(T)).ReadObject(ms), T)
        End Using
    End Function
End Class
