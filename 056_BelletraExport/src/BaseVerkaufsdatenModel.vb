' Models one sales record that Newtonsoft.Json turns into JSON, with the field names set by the
' JsonProperty attributes. LiBraSDatum is kept out of the JSON and feeds the derived Uhrzeit and
' Verkaufsdatum strings. ArtVerkauf is also excluded; subclasses provide its output form through
' ArtVerkaufOutput. Subclasses also fill the record from a DataRow with LoadFromRow and produce a
' text line with getLine.
Option Strict On
Imports Newtonsoft.Json
Public MustInherit Class BaseVerkaufsdatenModel

    Public Enum eVerkaufArt
        bar
        Rechnung
    End Enum

    <JsonIgnore> Public Property LiBraSDatum As Date

    ''' <summary>
    ''' Uses a 24-hour clock, so 3:05:09 pm is written as "15:05:09".
    ''' </summary>
    <JsonProperty("Uhrzeit")> Public Overridable ReadOnly Property Uhrzeit As String
        Get
            Return LiBraSDatum.ToString("HH:mm:ss")
        End Get
    End Property
    ''' <summary>
    ''' Overridable, so a subclass can replace the ISO-style "yyyy-MM-dd" output with its own
    ''' format.
    ''' </summary>
    <JsonProperty("Verkaufsdatum")> Public Overridable ReadOnly Property VerkaufsDatum As String
        Get
            Return LiBraSDatum.ToString("yyyy-MM-dd")
        End Get
    End Property
    <JsonProperty("Warengruppe")> Public Property Warengruppe As String
    <JsonProperty("GTIN")> Public Property GTIN As String
    <JsonProperty("Artikelbezeichnung1")> Public Property Artikelbezeichnung1 As String
    <JsonProperty("Artikelbezeichnung2")> Public Property Artikelbezeichnung2 As String
    <JsonProperty("Menge")> Public Property Menge As Double
    <JsonProperty("Einzelpreis")> Public Property Einzelpreis As Double
    <JsonIgnore> Public Property ArtVerkauf As eVerkaufArt
    <JsonProperty("Land")> Public Property Land As String
    <JsonProperty("Postleitgebiet")> Public Property Postleitgebiet As String
    <JsonProperty("GeschlechtKaeufer")> Public Property GeschlechtKaeufer As String
    <JsonProperty("AlterKunde")> Public Property AlterKunde As Integer

    Public MustOverride Property ArtVerkaufOutput As String

    ''' <summary>
    ''' The Art argument is passed separately from the row, so a subclass can set ArtVerkauf from
    ''' it.
    ''' </summary>
    Public MustOverride Function LoadFromRow(ByVal row As DataRow, ByVal Art As eVerkaufArt) As Boolean
    Public MustOverride Function getLine() As String
End Class
