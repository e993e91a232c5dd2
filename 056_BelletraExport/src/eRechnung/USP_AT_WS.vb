Imports System.Xml.Serialization

Namespace eRechnung.USP_AT_WS
    ' The messages of the federal e-invoice delivery web service, as frmeRechnung fills and reads
    ' them (only the members it uses). clsDeliver sends them.

    Public Class DeliveryType
        Public Property Settings As DeliverySettingsType
        Public Property Invoice As DeliveryInvoiceType
        <XmlElement("EmbeddedAttachment")>
        Public Property EmbeddedAttachment As DeliveryEmbeddedAttachmentType()
    End Class

    Public Class DeliverySettingsType
        <XmlAttribute> Public Property language As String
        <XmlAttribute> Public Property test As Boolean
        Public Property TechnicalContact As String
        Public Property EmailSettings As DeliveryEmailSettingsType
    End Class

    Public Class DeliveryEmailSettingsType
        <XmlElement("ResponseEmailBCC")>
        Public Property ResponseEmailBCC As String()
    End Class

    Public Class DeliveryPropertyType
    End Class

    ''' <summary>A file sent with the request: its bytes (base64 in the XML) and its encoding.</summary>
    Public Class DeliveryInvoiceType
        <XmlAttribute> Public Property encoding As String
        <XmlText(DataType:="base64Binary")> Public Property Value As Byte()
    End Class

    Public Class DeliveryEmbeddedAttachmentType
        <XmlAttribute> Public Property name As String
        <XmlAttribute> Public Property encoding As String
        <XmlText(DataType:="base64Binary")> Public Property Value As Byte()
    End Class

    ''' <summary>The answer: Item is a DeliverySuccessType or a DeliveryErrorType.</summary>
    Public Class DeliveryResponseType
        <XmlElement("Success", GetType(DeliverySuccessType)), XmlElement("Error", GetType(DeliveryErrorType))>
        Public Property Item As Object
    End Class

    Public Class DeliverySuccessType
        Public Property SupplierInvoiceNumber As String
    End Class

    Public Class DeliveryErrorType
        <XmlElement("ErrorDetail")>
        Public Property ErrorDetail As DeliveryErrorDetailType()
    End Class

    Public Class DeliveryErrorDetailType
        Public Property Message As String
    End Class
End Namespace
