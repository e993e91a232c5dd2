' Describes one row of an equipment set for the JSON exchange, with its row number, a status and
' its values as a list of strings.
Imports System.Runtime.Serialization

Namespace Json
  <DataContract(Name:="zeile")> _
  Public Class KDZeile
    'Datenelemente der Klasse
    <DataMember(Name:="zeilenNr", Order:=1)> _
    Public Property ZeilenNr As Int32
    <DataMember(Name:="status", Order:=2)> _
    Public Property Status As Int32
    <DataMember(Name:="werte", Order:=3)> _
    Public Property Werte As List(Of String)
  End Class
End Namespace
