''' <summary>
''' Writes an object to an XML file and reads one back with XmlSerializer. Serialization uses the
''' object's runtime type and creates or overwrites the file; errors are printed to the console and
''' swallowed. Deserialization returns Nothing for a missing file and the read object on success.
''' When reading fails it returns a plain new Object, so callers must check the returned type.
''' </summary>
Public Class XMLSerializer

    Public Sub XMLSerialize(Of t)(Obj As t, FileName As String)
        Try
            Dim serializer As New System.Xml.Serialization.XmlSerializer(Obj.GetType())
            Dim stream As New IO.FileStream(FileName, IO.FileMode.Create)
            serializer.Serialize(stream, Obj)
            stream.Close()
        Catch ex As InvalidOperationException
            Console.WriteLine(ex.Message)
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Public Function XMLDeserialize(Path As String, objType As Type) As Object
        Dim result As Object = New Object()
        If IO.File.Exists(Path) Then
            Dim reader As New IO.StreamReader(Path)
            Dim serializer As New System.Xml.Serialization.XmlSerializer(objType)
            Try
                result = serializer.Deserialize(reader)
                reader.Close()
            Catch ex As System.Xml.XmlException
                Console.WriteLine(ex.Message)
            Catch ex As IO.IOException
                Console.WriteLine(ex.Message)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            Return result
        Else
            Return Nothing
        End If
    End Function

End Class
