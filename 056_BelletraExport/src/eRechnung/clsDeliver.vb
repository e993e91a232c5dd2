Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization
Imports Belletra.Export.eRechnung.USP_AT_WS

Namespace eRechnung
    ''' <summary>
    ''' Sends one delivery to the e-invoice web service: a SOAP envelope around the serialised
    ''' DeliveryType, posted with the user's credentials; the body of the answer is read back as a
    ''' DeliveryResponseType. A failed call is shown and gives Nothing.
    ''' </summary>
    Public Class clsDeliver
        Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

        Public Function Send(Delivery As DeliveryType, Endpoint As String, User As String, Password As String) As DeliveryResponseType
            Try
                Dim Request = CType(WebRequest.Create(Endpoint), HttpWebRequest)
                Request.Method = "POST"
                Request.ContentType = "text/xml; charset=utf-8"
                Request.Credentials = New NetworkCredential(User, Password)
                Request.PreAuthenticate = True
                Using Body = Request.GetRequestStream(), W = XmlWriter.Create(Body, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
                    W.WriteStartElement("soap", "Envelope", SoapNs)
                    W.WriteStartElement("soap", "Body", SoapNs)
                    Dim Ser As New Serialization.XmlSerializer(GetType(DeliveryType), New XmlRootAttribute("Delivery"))
                    Ser.Serialize(W, Delivery)
                    W.WriteEndElement()
                    W.WriteEndElement()
                End Using
                Using Response = Request.GetResponse(), R = XmlReader.Create(Response.GetResponseStream())
                    R.ReadToDescendant("Body", SoapNs)
                    R.Read()
                    R.MoveToContent()
                    Return CType(New Serialization.XmlSerializer(GetType(DeliveryResponseType), New XmlRootAttribute(R.LocalName)).Deserialize(R), DeliveryResponseType)
                End Using
            Catch ex As Exception
                MsgBox("Fehler beim Übertragen der eRechnung:" & vbNewLine & ex.Message)
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
