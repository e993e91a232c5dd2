' Carries one Anlage history entry as JSON "historieAnlage", pairing the numeric Anlage key with
' free-text content, in that order.
Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Historieneintrag einer Anlage.
''' </summary>
<DataContract(Name:="historieAnlage")>
Public Class KDHistorieAnlage

#Region "Eigenschaften"

    <DataMember(Name:="anlageId", Order:=1)>
    Public Property AnlageID() As Integer

    <DataMember(Name:="inhalt", Order:=2)>
    Public Property Inhalt() As String

#End Region

End Class

End Namespace
