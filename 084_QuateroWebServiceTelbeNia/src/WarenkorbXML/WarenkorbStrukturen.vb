Imports System.Xml.Serialization

Namespace WarenkorbXML

    ''' <summary>
    ''' The appointment of a cart (Warenkorb.Termin): day and start time of the work.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/Warenkorb/")>
    Public Class TerminTyp
        Public Property AusfuehrungAm As Date
        <XmlIgnore()> Public Property AusfuehrungAmSpecified As Boolean
        Public Property StartZeit As String
    End Class

    ''' <summary>
    ''' The Evrovan block of a cart (Warenkorb.Evrovan).
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/Warenkorb/")>
    Public Class EvrovanTyp
    End Class

    ''' <summary>
    ''' One work-time entry of a cart (Warenkorb.Arbeitszeit); the Specified flags tell the serializer
    ''' which of the times are written.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="http://www.vendor.example/Warenkorb/")>
    Public Class ArbeitszeitStruct
        <XmlElement(DataType:="integer")> Public Property LfdNr As String
        Public Property ZeitTyp As ArbeitszeitTyp
        Public Property Anfang As Date
        <XmlIgnore()> Public Property AnfangSpecified As Boolean
        Public Property Ende As Date
        <XmlIgnore()> Public Property EndeSpecified As Boolean
        Public Property Dauer As Date
        <XmlIgnore()> Public Property DauerSpecified As Boolean
        Public Property FahrStrecke As String
        Public Property ZeitMonteurNr As String
    End Class

End Namespace
