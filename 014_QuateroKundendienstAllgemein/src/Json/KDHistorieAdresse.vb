' Carries one address history entry as JSON "historieAdresse", pairing the numeric address key
' with free-text content, in that order.
Imports System.Runtime.Serialization

Namespace Json
''' <summary>
''' Historieneintrag einer Adresse.
''' </summary>
<DataContract(Name:="historieAdresse")>
Public Class KDHistorieAdresse

#Region "Eigenschaften"

    <DataMember(Name:="adrNummer", Order:=1)>
    Public Property AdrNummer() As Integer

    <DataMember(Name:="inhalt", Order:=2)>
    Public Property Inhalt() As String

#End Region

End Class

End Namespace
