' Describes the JSON shape of one address for DataContract serialization. Each DataMember fixes
' the JSON name, and Order fixes the position, so the output keeps this field sequence whatever
' the declaration order. The group, selection, rating and parent are written as nested objects
' with their own contracts. Contacts, child addresses and installations are written as JSON
' arrays. KDAdresseKeyedCollection indexes the addresses of one export by Nummer for lookup inside
' the assembly.
Imports System.Runtime.Serialization

Namespace Json

''' <summary>
''' An address of the export (AdrSelectExportAuswahl) with its group, selection fields, credit rating, parent, contacts, child addresses and installations.
''' </summary>
<DataContract(Name:="adresse")>
Public Class KDAdresse

    ''' <summary>
    ''' Nummer is also the key in KDAdresseKeyedCollection.
    ''' </summary>
    <DataMember(Name:="nummer", Order:=1)>
    Public Property Nummer() As Integer

    <DataMember(Name:="suchName", Order:=2)>
    Public Property SuchName() As String

    <DataMember(Name:="anrede", Order:=3)>
    Public Property Anrede() As String

    <DataMember(Name:="name1", Order:=4)>
    Public Property Name1() As String

    <DataMember(Name:="name2", Order:=5)>
    Public Property Name2() As String

    <DataMember(Name:="name3", Order:=6)>
    Public Property Name3() As String

    <DataMember(Name:="zuHaenden", Order:=7)>
    Public Property ZuHaenden() As String

    <DataMember(Name:="strasse", Order:=8)>
    Public Property Strasse() As String

    <DataMember(Name:="land", Order:=9)>
    Public Property Land() As String

    ''' <summary>
    ''' The JSON name is "pLZ" exactly as written, and readers must match this casing.
    ''' </summary>
    <DataMember(Name:="pLZ", Order:=10)>
    Public Property PLZ() As String

    <DataMember(Name:="ort", Order:=11)>
    Public Property Ort() As String

    <DataMember(Name:="telefon", Order:=12)>
    Public Property Telefon() As String

    <DataMember(Name:="mobil", Order:=13)>
    Public Property Mobil() As String

    <DataMember(Name:="eMail", Order:=14)>
    Public Property EMail() As String

    <DataMember(Name:="vertretenDurch", Order:=15)>
    Public Property VertretenDurch() As String

    <DataMember(Name:="interneBemerkung", Order:=16)>
    Public Property InterneBemerkung() As String

    <DataMember(Name:="externeBemerkung", Order:=17)>
    Public Property ExterneBemerkung() As String

    <DataMember(Name:="meldung", Order:=18)>
    Public Property Meldung() As String

    <DataMember(Name:="untergruppe", Order:=19)>
    Public Property Untergruppe() As KDAdressGruppe

    <DataMember(Name:="selektion", Order:=20)>
    Public Property Selektion() As KDAdressSelektion

    <DataMember(Name:="bonitaet", Order:=21)>
    Public Property Bonitaet() As KDAdressBonitaet

    ''' <summary>
    ''' The parent uses the same short type as the entries of ChildAdressen.
    ''' </summary>
    <DataMember(Name:="parentAdresse", Order:=22)>
    Public Property ParentAdresse() As KDAdressChild

    ''' <summary>
    ''' A list left at Nothing is written as null, not as an empty array.
    ''' </summary>
    <DataMember(Name:="kontakte", Order:=23)>
    Public Property Kontakte() As List(Of KDAdressKontakt)

    <DataMember(Name:="childAdressen", Order:=24)>
    Public Property ChildAdressen() As List(Of KDAdressChild)

    <DataMember(Name:="anlagen", Order:=25)>
    Public Property Anlagen() As List(Of KDAdressAnlage)

End Class

''' <summary>
''' The addresses of one export, found by their number.
''' </summary>
Friend Class KDAdresseKeyedCollection
    Inherits ObjectModel.KeyedCollection(Of Integer, KDAdresse)

    ''' <summary>
    ''' Because Nummer is the key, adding a second address with the same number throws
    ''' ArgumentException. Changing Nummer on an address already in the collection does not re-key
    ''' it.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(item As KDAdresse) As Integer
        Return item.Nummer
    End Function

End Class

End Namespace
