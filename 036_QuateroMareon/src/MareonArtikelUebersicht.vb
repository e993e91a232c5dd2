''' <summary>The fixed-price articles fetched from the portal (Mareon_FestpreisListe), all agreements of this computer.</summary>
Public Class MareonArtikelÜbersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' The grid's query runs once, when the form is built, and shows only this computer's rows,
    ''' keyed by the RechnerID that SqlConnector.GetSqlComputerId returns.
    ''' </summary>
    Public Sub New()
        Text = "Mareon Artikelübersicht"
        Size = New Size(800, 500)
        Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .DataSource = MareonConnect.SqlConnector.GetData("SELECT SubUNR As Unternehmen, Festpreisabkommen, KeyNummer As [Key], Kurztext, Preis, Einheit, Typ, GültigVon, GültigBis " &
                " FROM Mareon_FestpreisListe WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "'")})
    End Sub
End Class
