' Maps a record named brennstoff to and from serialized form, with an integer id, a text
' designation and three single-precision values written in the fixed Order sequence.
Imports System.Runtime.Serialization

Namespace Json
<DataContract(Name:="brennstoff")>
Public Class KDBrennstoff

    <DataMember(Name:="id", Order:=1)>
    Public Property ID As Integer

    <DataMember(Name:="bezeichnung", Order:=2)>
    Public Property Bezeichnung As String

    <DataMember(Name:="a1", Order:=3)>
    Public Property A1 As Single

    <DataMember(Name:="a2", Order:=4)>
    Public Property A2 As Single

    <DataMember(Name:="b", Order:=5)>
    Public Property B As Single

End Class
End Namespace
