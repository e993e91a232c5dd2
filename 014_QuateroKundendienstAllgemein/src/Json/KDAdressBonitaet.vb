Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' The credit rating of an address: level, traffic-light colour and label.
''' </summary>
<DataContract(Name:="adressBonitaet")>
Public Class KDAdressBonitaet

    <DataMember(Name:="stufe", Order:=1)>
    Public Property Stufe() As Integer

    <DataMember(Name:="ampelfarbe", Order:=2)>
    Public Property Ampelfarbe() As Integer

    <DataMember(Name:="bezeichnung", Order:=3)>
    Public Property Bezeichnung() As String

End Class

End Namespace
