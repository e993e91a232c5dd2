' Describes one equipment set for the JSON exchange: the anlage and makro ids, a label, a status
' and its rows as KDZeile items, written under the lowercase names in the given Order.
Imports System.Runtime.Serialization

Namespace Json
  <DataContract(Name:="ausstattung")> _
  Public Class KDAusstattung
    'Datenelemente der Klasse
    <DataMember(Name:="anlageId", Order:=1)> _
    Public Property AnlageID As Int32
    <DataMember(Name:="makroId", Order:=2)> _
    Public Property MakroID As Int32
    <DataMember(Name:="bezeichnung", Order:=3)> _
    Public Property Bezeichnung As String
    <DataMember(Name:="status", Order:=4)> _
    Public Property Status As Int32
    <DataMember(Name:="zeilen", Order:=5)> _
    Public Property Zeilen As List(Of KDZeile)
  End Class
End Namespace
