''' <summary>
''' The filter of the creditors' open-item list: "##" in a text field leaves that field out of the
''' search.
''' </summary>
Partial Public Class KrediGetOPFilter
    Public Property Art As KrediRechArt = KrediRechArt.Alle
    Public Property Grp As KrediGruppierung = KrediGruppierung.alsRechnung
    Public Property LiefName As String = "##"
    Public Property LiefNr As String = "##"
    Public Property RechNr As String = "##"
    Public Property BelegNr As String = "##"
    Public Property Kommission As String = "##"
    Public Property RechDatumVon As Date = New Date(1900, 1, 1)
    Public Property RechDatumBis As Date = New Date(2099, 12, 31)
    Public Property OPBetragVon As Double = Double.MinValue
    Public Property OPBetragBis As Double = Double.MaxValue
End Class
