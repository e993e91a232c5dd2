' Exception type for GIF decoding errors; its protected SerializationInfo constructor lets
' serialization rebuild instances, as the Serializable attribute requires.
Imports System.Runtime.Serialization
Imports System.Security.Permissions

<Serializable()> _
Friend Class GifDecoderException
    Inherits Exception
    Friend Sub New()
    End Sub

    Friend Sub New(message As String)
        MyBase.New(message)
    End Sub

    Friend Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub

    Protected Sub New(info As SerializationInfo, context As StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class
