' Wraps XmlSerializer to save any object to a file and to load one back by type.
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization

Public Class clsXML
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Uses the object's runtime type, and FileMode.Create overwrites an existing file. Errors are
    ''' only printed to the console, so the caller gets no sign of failure.
    ''' </summary>
    Public Sub XMLSerialize(Of t)(ByVal Obj As t, ByVal FileName As String)
        Try
            ' Create Xml Serializer 
            Dim ser As Serialization.XmlSerializer = New Serialization.XmlSerializer(Obj.[GetType]())
            ' Create FileStream
            Dim writer As FileStream = New FileStream(FileName, FileMode.Create)
            ' Serialize *Obj*
            ser.Serialize(writer, Obj)
            writer.Close()
        Catch ex1 As InvalidOperationException
            Console.WriteLine(ex1.Message)
        Catch ex2 As Exception
            Console.WriteLine(ex2.Message)
        End Try
    End Sub

    Public Function XMLDeserialize(ByVal Path As String, ByVal objType As Type) As Object
        Dim Obj As Object = New Object

        Dim validFile As Boolean = File.Exists(Path)

        ' A missing file returns Nothing; if deserializing fails, the plain Object created above
        ' is returned instead, which is not of objType.
        If validFile = True Then
            ' reader 
            Dim reader As StreamReader = New StreamReader(Path)

            ' XmlSerializer 
            Dim ser As Serialization.XmlSerializer = New Serialization.XmlSerializer(objType)

            ' Need to use Try clause in case there are serialization errors 
            Try
                Obj = ser.Deserialize(reader)

                reader.Close()
            Catch ex1 As XmlException
                Console.WriteLine(ex1.Message)
            Catch ex2 As IOException
                Console.WriteLine(ex2.Message)
            Catch ex3 As Exception
                Console.WriteLine(ex3.Message)
            End Try

            Return Obj
        End If

        Return Nothing
    End Function

End Class
