' Serializes the measured values of one Anlage as JSON "messwerte": the identifiers and a label
' first, then a list of MWZeile rows. Each row carries its own values as strings.
Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Allgemeine Definition von Messwerte-Daten.
''' </summary>
<DataContract(Name:="messwerte")>
Public Class KDMesswerte

#Region "Eigenschaften"

    <DataMember(Name:="anlageId", Order:=1)>
    Public Property AnlageID() As Integer

    <DataMember(Name:="makroId", Order:=2)>
    Public Property MakroID() As Integer

    <DataMember(Name:="bezeichnung", Order:=3)>
    Public Property Bezeichnung() As String

    <DataMember(Name:="baumId", Order:=4)>
    Public Property BaumID() As Integer

    ''' <summary>
    ''' Rows arrive in list order; the ZeilenNr of each row is not checked against that order.
    ''' </summary>
    <DataMember(Name:="zeilen", Order:=5)>
    Public Property Zeilen() As Generic.List(Of MWZeile)

#End Region

End Class

End Namespace
