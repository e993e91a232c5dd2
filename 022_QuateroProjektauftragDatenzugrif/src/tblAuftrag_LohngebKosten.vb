Partial Public Class tblAuftrag_LohngebKosten

    Partial Public Class Auftrag_LohngebKostenRow

        ''' <summary>
        ''' Works out the wage-bound costs in percent of the productive wage, for the two wage
        ''' groups (columns ...M and ...A): the paid hours of the year (calendar days less weekends)
        ''' with holiday and other payments and the social charges (percent of the wage sum),
        ''' less the wage of the productive hours (paid days less holidays, leave, sickness,
        ''' school, training and tariff days, times the daily hours, less the unproductive hours).
        ''' </summary>
        Public Sub LohngebundeneKostenNeuBerechnen()
            Dim dblTage As Double = Wert("Kalendertage") - Wert("SamstageSonntage")
            Dim dblSozial As Double = Wert("Kranken") + Wert("Renten") + Wert("Arbeitslosen") + Wert("Ausgleichkasse") + _
                                      Wert("Berufsgenossenschaft") + Wert("Haftpflicht") + Wert("Sonstige")
            For Each strGr As String In {"M", "A"}
                Dim dblAusfall As Double = Wert("Feiertage") + Wert("Urlaubstage" & strGr) + Wert("Krankheitstage" & strGr) + _
                    Wert("Schultage" & strGr) + Wert("Fortbildung" & strGr) + Wert("TariflAusfalltage" & strGr)
                Dim dblLohn As Double = Wert("StundenLohn" & strGr)
                Dim dblProduktiv As Double = ((dblTage - dblAusfall) * Wert("ArbeitszeitProTag") - Wert("UnproduktiveStunden" & strGr)) * dblLohn
                Dim dblLohnsumme As Double = dblTage * Wert("ArbeitszeitProTag") * dblLohn + Wert("Urlaubsgeld" & strGr) + _
                    Wert("VLeistungen" & strGr) + Wert("SonstigeLeistungen" & strGr)
                If dblProduktiv > 0 Then
                    Me("Lohngebundene" & strGr) = Math.Round((dblLohnsumme * (1 + dblSozial / 100) - dblProduktiv) / dblProduktiv * 100, 2)
                End If
            Next
        End Sub

        Private Function Wert(ByVal Spalte As String) As Double
            If IsNull(Spalte) Then Return 0
            Return CDbl(Me(Spalte))
        End Function

    End Class

End Class
