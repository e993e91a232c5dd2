' Defines one measurement column as JSON "spalte", carrying its number, internal name, display
' label, a type given as free text, and a visibility flag.
Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Definition von Spaltendaten für Messwerte.
''' </summary>
<DataContract(Name:="spalte")>
Public Class MWSpalte

#Region "Eigenschaften"

    <DataMember(Name:="spaltenNr", Order:=1)>
    Public Property SpaltenNr() As Integer

    <DataMember(Name:="spaltenName", Order:=2)>
    Public Property SpaltenName() As String

    <DataMember(Name:="bezeichnung", Order:=3)>
    Public Property Bezeichnung() As String

    ''' <summary>
    ''' Plain string with no validation, so any type name passes through serialization unchanged.
    ''' </summary>
    <DataMember(Name:="typ", Order:=4)>
    Public Property Typ() As String

    <DataMember(Name:="visible", Order:=5)>
    Public Property Visible() As Boolean

#End Region

End Class

End Namespace
