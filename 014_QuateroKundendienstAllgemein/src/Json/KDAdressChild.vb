Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Diese Deklaration wird benötigt, um von Adresse gezielte Angaben zu übermitteln, zB Untergruppe.
''' </summary>
<DataContract(Name:="adressChild")>
Public Class KDAdressChild

    <DataMember(Name:="nummer", Order:=1)>
    Public Property Nummer() As Integer

    <DataMember(Name:="suchName", Order:=2)>
    Public Property SuchName() As String

    <DataMember(Name:="name1", Order:=3)>
    Public Property Name1() As String

    <DataMember(Name:="ort", Order:=4)>
    Public Property Ort() As String

    ''' <summary>
    ''' The sub-group is sent as a nested object. If none is set, it is written as null.
    ''' </summary>
    <DataMember(Name:="untergruppe", Order:=5)>
    Public Property Untergruppe() As KDAdressGruppe

End Class

End Namespace
