''' <summary>
''' The filter of the debtors' open-item list (procedure GetDebitoren_OPListe): "##" in a text
''' field leaves that field out of the search.
''' </summary>
Partial Public Class DebiGetOPFilter
    Public Property Art As DebiRechArt = DebiRechArt.Alle
    Public Property Grp As DebiGruppierung = DebiGruppierung.RechNr
    Public Property KdName As String = "##"
    Public Property KdNr As String = "##"
    Public Property VorgNr As String = "##"
    Public Property RechNr As String = "##"
    Public Property RechDatumVon As Date = New Date(1900, 1, 1)
    Public Property RechDatumBis As Date = New Date(2099, 12, 31)
    Public Property OPBetragVon As Double = Double.MinValue
    Public Property OPBetragBis As Double = Double.MaxValue
End Class
