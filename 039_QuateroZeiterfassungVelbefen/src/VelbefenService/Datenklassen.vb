' The data contracts of VelbefenService that the code and the client use but that no file holds,
' with the members the code reads and writes.
Namespace VelbefenService

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class Login
        ''' <summary>
        ''' Login is the first member of each request body that carries one, so serverAdr travels
        ''' with every such call; if it is left as Nothing, it is written as a nil element rather
        ''' than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property serverAdr As String
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class Kostenstelle
        ''' <summary>
        ''' No Order is given, so the serializer writes these three alphabetically on the wire: Art,
        ''' Name, Nr. A value missing from a reply stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Nr As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Name As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Art As String
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class Textbaustein
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class MobilesGe
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class MGWS
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.zeitdienst.example/Velbefen")>
    Partial Public Class Arbeitszeitmodell
        ''' <summary>
        ''' Alphabetical ordering puts AZMNr before Bezeichnung. If a reply lacks AZMNr it stays 0,
        ''' which cannot be told apart from a model numbered 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property AZMNr As Integer
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property Bezeichnung As String
    End Class

End Namespace
