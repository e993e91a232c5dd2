Option Compare Text

Partial Public Class clsKleinteilElementeEntity

    ''' <summary>
    ''' The colour the line is shown in; left empty, the view's colour applies.
    ''' </summary>
    Public Property ForeColor As System.Windows.Media.Color

    ''' <summary>
    ''' Writes the short text of a surcharge or subtotal line from the order's print templates,
    ''' e.g. 'Zuschlag 10% der Summe von 3 bis 7 EUR'. Without a range end, or when a range end
    ''' is not among the lines (by Zähler), Kurz1 stays as it is.
    ''' </summary>
    Protected Sub UpdateZuschlagSummeKurztext()
        If BisPos <= 0 OrElse ParentPositionCollection Is Nothing OrElse Regieauftrag Is Nothing Then Return
        Dim VonPosition As clsKleinteilElementeEntity = ParentPositionCollection.FirstOrDefault(Function(p) p.Zähler = VonPos)
        Dim BisPosition As clsKleinteilElementeEntity = ParentPositionCollection.FirstOrDefault(Function(p) p.Zähler = BisPos)
        If VonPosition Is Nothing OrElse BisPosition Is Nothing Then Return
        Dim strWKZ As String = ParentPositionCollection.WährungsUmrechnung.GetWKZString(Regieauftrag.Druckwaehrung)
        If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
            Kurz1 = Regieauftrag.DruckStandardtexte.Format_ZuschlagText(Menge, VonPosition.OZFormatiert, BisPosition.OZFormatiert, VonPosition.LfdNummer, BisPosition.LfdNummer, strWKZ)
        ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
            Kurz1 = Regieauftrag.DruckStandardtexte.Format_Zwischensumme(VonPosition.OZFormatiert, BisPosition.OZFormatiert, VonPosition.LfdNummer, BisPosition.LfdNummer, strWKZ, ZuschlagAufMaterial, ZuschlagAufLohn)
        End If
    End Sub

End Class
