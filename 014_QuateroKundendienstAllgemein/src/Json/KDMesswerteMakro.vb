' Describes a measurement macro as JSON "messwerteMakro": its MakroID and label, followed by an
' ordered list of MWSpalte column definitions.
Imports System.Runtime.Serialization

Namespace Json
''' <summary>
''' Definition eines Messwerte-Makros.
''' </summary>
<DataContract(Name:="messwerteMakro")>
Public Class KDMesswerteMakro

#Region "Eigenschaften"

    <DataMember(Name:="makroId", Order:=1)>
    Public Property MakroID() As Integer

    <DataMember(Name:="makroBezeichnung", Order:=2)>
    Public Property MakroBezeichnung() As String

    ''' <summary>
    ''' Column order in this list is independent of each column's SpaltenNr value.
    ''' </summary>
    <DataMember(Name:="spalten", Order:=3)>
    Public Property Spalten() As Generic.List(Of MWSpalte)

#End Region

End Class

End Namespace
