''' <summary>
''' Holds plain auto-properties with no logic: paired Eigen/Fremd totals for net, gross, open and
''' due amounts, the matching integer counts, and three further Double figures. Every value stays
''' zero until a caller assigns it.
''' </summary>
Public Class AdrStatistikSummen
    Public Property SummeNettoEigen As Double
    Public Property SummeNettoFremd As Double
    Public Property SummeBruttoEigen As Double
    Public Property SummeBruttoFremd As Double
    Public Property SummeOffenEigen As Double
    Public Property SummeOffenFremd As Double
    Public Property SummeFälligEigen As Double
    Public Property SummeFälligFremd As Double
    Public Property AnzahlEigen As Integer
    Public Property AnzahlFremd As Integer
    Public Property DGV_JahresUmsatz As Double
    Public Property UmsatzJahre As Double
    Public Property DGV_Mahnstufe As Double
End Class
