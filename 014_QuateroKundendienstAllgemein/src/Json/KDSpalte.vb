' Describes one column of a makro for the JSON exchange: its number, a label, a maximum character
' count and a type held as a string.
Imports System.Runtime.Serialization

Namespace Json
  <DataContract(Name:="spalte")> _
  Public Class KDSpalte
    'Datenelemente der Klasse
    <DataMember(Name:="spaltenNr", Order:=1)> _
    Public Property SpaltenNr As Int32
    <DataMember(Name:="bezeichnung", Order:=2)> _
    Public Property Bezeichnung As String
    <DataMember(Name:="maxZeichen", Order:=3)> _
    Public Property MaxZeichen As Int32
    <DataMember(Name:="typ", Order:=4)> _
    Public Property Typ As String
  End Class
End Namespace
