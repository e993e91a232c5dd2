Public Interface IZUGFeRDErzeugung
  Enum Variante
        Basic
        Comfort
        Extended
        ZUGFeRD2_1
        ''' <summary>The German public-sector e-invoice: like ZUGFeRD 2.1, with postcode and country always written.</summary>
        XRechnung
    End Enum
    ''' <summary>
    ''' Writes the e-invoice data into DestDoc itself. SkontoTeilbeträge carries the discount
    ''' instalments.
    ''' </summary>
    Sub AddToDocument(ByVal DestDoc As Xml.XmlDocument, SkontoTeilbeträge As List(Of clsSkontoTeilbetrag), Leistungsdatum As Date)
    Function SetTestIndicator() As Boolean 'Werte sollten nur zu Testzwecken erzeugt werden. 


End Interface
