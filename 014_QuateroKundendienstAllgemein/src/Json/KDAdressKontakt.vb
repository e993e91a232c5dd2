Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' A contact line of an address (phone, mail, ...): line number, type, label and value.
''' </summary>
<DataContract(Name:="adressKontakt")>
Public Class KDAdressKontakt

    <DataMember(Name:="zeilenNr", Order:=1)>
    Public Property ZeilenNr() As Integer

    <DataMember(Name:="typ", Order:=2)>
    Public Property Typ() As Integer

    <DataMember(Name:="bezeichnung", Order:=3)>
    Public Property Bezeichnung() As String

    <DataMember(Name:="wert", Order:=4)>
    Public Property Wert() As String

End Class

End Namespace
