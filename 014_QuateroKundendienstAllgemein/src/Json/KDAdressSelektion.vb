' Serializes a JSON object "adressSelektion" holding twelve user-defined fields, each a label
' (UserDefNBez) paired with a value (UserDefN). All values travel as strings, but fields 11 and 12
' are backed by DateTime properties that are left out of the JSON. Those two string properties
' convert to and from their DateTime on each get and set.
Imports System.Runtime.Serialization

Namespace Json

<DataContract(Name:="adressSelektion")>
Public Class KDAdressSelektion

    ''' <summary>
    ''' Orders alternate so that each label comes directly before its value: odd numbers are labels
    ''' and even numbers are values, up to 24.
    ''' </summary>
    <DataMember(Name:="userDef1Bez", Order:=1)>
    Public Property UserDef1Bez() As String

    <DataMember(Name:="userDef1", Order:=2)>
    Public Property UserDef1() As String

    <DataMember(Name:="userDef2Bez", Order:=3)>
    Public Property UserDef2Bez() As String

    <DataMember(Name:="userDef2", Order:=4)>
    Public Property UserDef2() As String

    <DataMember(Name:="userDef3Bez", Order:=5)>
    Public Property UserDef3Bez() As String

    <DataMember(Name:="userDef3", Order:=6)>
    Public Property UserDef3() As String

    <DataMember(Name:="userDef4Bez", Order:=7)>
    Public Property UserDef4Bez() As String

    <DataMember(Name:="userDef4", Order:=8)>
    Public Property UserDef4() As String

    <DataMember(Name:="userDef5Bez", Order:=9)>
    Public Property UserDef5Bez() As String

    <DataMember(Name:="userDef5", Order:=10)>
    Public Property UserDef5() As String

    <DataMember(Name:="userDef6Bez", Order:=11)>
    Public Property UserDef6Bez() As String

    <DataMember(Name:="userDef6", Order:=12)>
    Public Property UserDef6() As String

    <DataMember(Name:="userDef7Bez", Order:=13)>
    Public Property UserDef7Bez() As String

    <DataMember(Name:="userDef7", Order:=14)>
    Public Property UserDef7() As String

    <DataMember(Name:="userDef8Bez", Order:=15)>
    Public Property UserDef8Bez() As String

    <DataMember(Name:="userDef8", Order:=16)>
    Public Property UserDef8() As String

    <DataMember(Name:="userDef9Bez", Order:=17)>
    Public Property UserDef9Bez() As String

    <DataMember(Name:="userDef9", Order:=18)>
    Public Property UserDef9() As String

    <DataMember(Name:="userDef10Bez", Order:=19)>
    Public Property UserDef10Bez() As String

    <DataMember(Name:="userDef10", Order:=20)>
    Public Property UserDef10() As String

    <DataMember(Name:="userDef11Bez", Order:=21)>
    Public Property UserDef11Bez() As String

    ''' <summary>
    ''' Stores no string of its own and reads and writes UserDef11DateType, so any text set here is
    ''' normalised on the next read.
    ''' </summary>
    <DataMember(Name:="userDef11", Order:=22)>
    Public Property UserDef11() As String
        Get
            ' Always returns round-trip "o" text, even when nothing was set, which gives the
            ' minimum DateTime instead of an empty string.
            Return UserDef11DateType.ToString("o")
        End Get
        Set(value As String)
            ' TryParse uses the current culture and never throws. On bad or empty input it sets
            ' DateTime.MinValue, which VB writes back through the ByRef property.
            DateTime.TryParse(value, UserDef11DateType)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from the JSON so the date appears only as the string in UserDef11.
    ''' </summary>
    <IgnoreDataMember()>
    Public Property UserDef11DateType() As DateTime

    <DataMember(Name:="userDef12Bez", Order:=23)>
    Public Property UserDef12Bez() As String

    ''' <summary>
    ''' Same string-over-DateTime conversion as UserDef11, backed by UserDef12DateType.
    ''' </summary>
    <DataMember(Name:="userDef12", Order:=24)>
    Public Property UserDef12() As String
        Get
            Return UserDef12DateType.ToString("o")
        End Get
        Set(value As String)
            ' Unparseable input silently becomes DateTime.MinValue here too.
            DateTime.TryParse(value, UserDef12DateType)
        End Set
    End Property

    <IgnoreDataMember()>
    Public Property UserDef12DateType() As DateTime

End Class

End Namespace
