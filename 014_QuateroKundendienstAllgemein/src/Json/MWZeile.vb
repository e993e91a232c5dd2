' Holds one measurement row as JSON "zeile": its measurement id, its row number, an integer
' status, and the row's values.
Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' Definiert eine Zeile der Messwerte.
''' </summary>
<DataContract(Name:="zeile")>
Public Class MWZeile

#Region "Eigenschaften"

    <DataMember(Name:="messwertId", Order:=1)>
    Public Property MesswertID() As Integer

    <DataMember(Name:="zeilenNr", Order:=2)>
    Public Property ZeilenNr() As Integer

    <DataMember(Name:="status", Order:=3)>
    Public Property Status() As Integer

    ''' <summary>
    ''' All values are strings whatever the column type, so readers must convert them themselves.
    ''' </summary>
    <DataMember(Name:="werte", Order:=4)>
    Public Property Werte() As Generic.List(Of String)

#End Region

End Class

End Namespace
