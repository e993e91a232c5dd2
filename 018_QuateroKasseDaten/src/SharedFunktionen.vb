''' <summary>
''' Date helpers of the register's statistics screens (TagesUmsatzImVergleich, AbschlussStatistik).
''' </summary>
Public NotInheritable Class SharedFunktionen
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The same weekday one year earlier (52 weeks back), so a Monday is compared with a Monday.
    ''' </summary>
    Public Shared Function WerkTagImLetztenJahr(Datum As Date) As Date
        Return Datum.AddDays(-364)
    End Function
End Class
