' The data contracts of VelbefenRegService that the code and the client use but that no file holds,
' with the members the code reads and writes.
Namespace VelbefenRegService

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class Login
    End Class

    <System.Runtime.Serialization.CollectionDataContractAttribute(ItemName:="int", [Namespace]:="http://www.registration-service.example/Registrierung")>
    Public Class ArrayOfInt
        Inherits System.Collections.Generic.List(Of Integer)
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class Ausloese
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class Notiz
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.registration-service.example/Registrierung")>
    Partial Public Class RAAdressgruppe
    End Class

End Namespace
