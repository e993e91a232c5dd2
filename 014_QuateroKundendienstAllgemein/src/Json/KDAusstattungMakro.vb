' Describes a makro for the JSON exchange: its id, its label and the KDSpalte column definitions,
' serialized as "ausstattungMakro".
Imports System.Runtime.Serialization

Namespace Json
  <DataContract(Name:="ausstattungMakro")> _
  Public Class KDAusstattungMakro

    'Datenelemente der Klasse
    <DataMember(Name:="makroId", Order:=1)> _
    Public Property MakroID As Int32
    <DataMember(Name:="makroBezeichnung", Order:=2)> _
    Public Property MakroBezeichnung As String
    <DataMember(Name:="spalten", Order:=3)> _
    Public Property Spalten As List(Of KDSpalte)

  End Class
End Namespace
