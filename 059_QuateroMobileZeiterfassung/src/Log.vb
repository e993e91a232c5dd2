''' <summary>
''' Writes one message to the MZeitLog table with ProjektNr, MonteurNr and today's date without
''' time; any failure during the insert is caught and ignored, so callers never see an error.
''' </summary>
Public Class log

    Public Sub New()

    End Sub

    Sub write(ByVal ProjektNr As String, ByVal MonterNr As String, ByVal Text As String)
        Try

            Dim insert As New Basis.Datenbank.SqlShortInsert
            insert.TableName = "MZeitLog"
            insert.AddFeldWithValue("ProjektNr", ProjektNr)
            insert.AddFeldWithValue("MonteurNr", MonterNr)
            insert.AddFeldWithValue("Datum", Date.Today)
            insert.AddFeldWithValue("Meldung", Text)
            insert.Execute()


        Catch ex As Exception

        End Try

    End Sub

End Class
