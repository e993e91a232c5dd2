Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

''' <summary>
''' The pool of customer numbers a bookshop of the Alpha chain gets from its head office (table
''' AdrNummernPool): how many are still unused, and whether that is down to the warning limit
''' (setting Alpha_MinAnzahlAdrNrPool).
''' </summary>
Partial Public Class Nummernkreise

    Public Shared ReadOnly Property AnzahlVerfügbareAlphaKundenNr As Integer
        Get
            Return SqlConnect.DCount("Nummer", "AdrNummernPool p", "NOT EXISTS (SELECT 1 FROM Adressen a WHERE a.Gruppe=1 AND a.Nummer=p.Nummer)")
        End Get
    End Property

    Public Shared ReadOnly Property MinAnzahlVerfügbareAlphaKundenNrErreicht As Boolean
        Get
            Return AnzahlVerfügbareAlphaKundenNr <= VorgabeInt.GetVorgabewert("Alpha_MinAnzahlAdrNrPool", 20)
        End Get
    End Property

End Class
