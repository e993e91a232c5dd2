Imports System.Xml.Serialization

Namespace EvrovanPadXML

    ''' <summary>
    ''' A fitter of the EvrovanPad exchange (Auftrag.Monteur, MonteurListe.Monteur): number and name.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/EvrovanPad/")>
    Public Class MonteurTyp
        Public Property PersonalNr As Integer
        Public Property MonteurName As String
    End Class

    ''' <summary>
    ''' A position of an EvrovanPad order (Auftrag.Position).
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/EvrovanPad/")>
    Public Class PositionsTyp
    End Class

    ''' <summary>
    ''' An attachment of an EvrovanPad order (Auftrag.Attachment).
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/EvrovanPad/")>
    Public Class AttachmentItemTyp
    End Class

    ''' <summary>
    ''' An article of the EvrovanPad article list (ArtikelListe.Artikel). The Specified flags tell the
    ''' serializer whether price and kind are written.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/EvrovanPad/")>
    Public Class ArtikelTyp
        Public Property HKZ As String
        Public Property ArtikelNr As String
        Public Property ArtikelID As String
        Public Property BestellNr As String
        Public Property KurzText1 As String
        Public Property KurzText2 As String
        Public Property KurzText3 As String
        Public Property Langtext As String
        Public Property Verkaufspreis As Decimal
        <XmlIgnore()> Public Property VerkaufspreisSpecified As Boolean
        Public Property MengenEinheit As String
        Public Property ArtikelArt As ArtikelArtTyp
        <XmlIgnore()> Public Property ArtikelArtSpecified As Boolean
    End Class

End Namespace
