Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' The sub-group of an address, and whether addresses of the group are exported.
''' </summary>
<DataContract(Name:="adressGruppe")>
Public Class KDAdressGruppe

    <DataMember(Name:="gruppenNr", Order:=1)>
    Public Property GruppenNr() As Integer

    <DataMember(Name:="bezeichnung", Order:=2)>
    Public Property Bezeichnung() As String

    <DataMember(Name:="exportieren", Order:=3)>
    Public Property Exportieren() As Boolean

End Class

End Namespace
