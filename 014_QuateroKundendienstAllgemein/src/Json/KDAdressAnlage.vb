Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Diese Deklaration wird benötigt, um von einer Adresse auf Anlagen liefern zu können.
''' </summary>
<DataContract(Name:="adressAnlage")>
Public Class KDAdressAnlage

    ''' <summary>
    ''' This uses the same anlageId key as KDHistorieAnlage and KDMesswerte.
    ''' </summary>
    <DataMember(Name:="anlageId", Order:=1)>
    Public Property AnlageID() As Integer

    <DataMember(Name:="makroId", Order:=2)>
    Public Property MakroID() As Integer

    <DataMember(Name:="bezeichnung", Order:=3)>
    Public Property Bezeichnung() As String

End Class

End Namespace
