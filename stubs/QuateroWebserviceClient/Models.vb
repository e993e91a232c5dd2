' Stand-in for the maker's web-service client library (stubs/QuateroWebserviceClient): the models
' of the OAuftrag service as 076_QuateroService uses them, sent as JSON.
Namespace OAuftrag.Models

    Public Class AuthUser
        Public Property Version As String
        Public Property EvrovanKdNr As Integer
        Public Property UserName As String
        Public Property Password As String
    End Class

    Public Class BaseResult
        Public Property ok As Boolean
        Public Property message As String
    End Class

    Public Class ArrayResult(Of T)
        Inherits BaseResult
        Public Property values As List(Of T)
    End Class

    ''' <summary>An account (a mobile device) registered with the service.</summary>
    Public Class Device
        Public Property Benutzer As String
    End Class

    Public Enum StammTyp
        Adressen
        Adressen_Historien
        Ausstattungen_Strukturen
        Ausstattungsliste
        Ausstattungen_Historien
        Brennstoffe
        Messwerte_Strukturen
        Messwerte
    End Enum

    Public Enum StammPackTyp
        JSON
    End Enum

    ''' <summary>One part of a master-data upload; the parts of one type share UploadGUID.</summary>
    Public Class StammElement
        Public Property Bezeichnung As String
        Public Property Dateiname As String
        Public Property StammdatenTyp As StammTyp
        Public Property PackTyp As StammPackTyp
        Public Property UploadPart As Integer
        Public Property UploadGUID As String
        Public Property Daten As Byte()
    End Class

End Namespace
