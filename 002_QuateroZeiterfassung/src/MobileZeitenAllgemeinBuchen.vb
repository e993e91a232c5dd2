' Gathers the values of one time booking in properties and turns them into field values for a
' SqlShortInsert on the ZeitErf_TOMTOMBuchungen table. The defaults -1, empty string and 1/1/1900
' mean "not set". ZeitenBuchen requires MonteurNr, skips every unset field except the date, and
' reports any failure through a message box.
Imports Quatero.Basis.Datenbank

Public Class MobileZeitenAllgemeinBuchen

    'Pflichtfelder
    Public Property SqlRe As SqlConnectResult
    Public Property Art As String = ""
    Public Property VorgangsNr As String = ""
    ''' <summary>
    ''' -1 means unset, and ZeitenBuchen throws while it still holds -1.
    ''' </summary>
    Public Property MonteurNr As Integer = -1
    Public Property KundenNr As Integer = -1
    Public Property KundenGr As Integer = -1

    'Zeitmaße
    Public Property Datum As Date = #1/1/1900#
    ''' <summary>
    ''' Leaving ZeitVon or ZeitBis at 1/1/1900 omits that field.
    ''' </summary>
    Public Property ZeitVon As Date = #1/1/1900#
    Public Property ZeitBis As Date = #1/1/1900#
    Public Property Stunden As Double = -1

    'Sonstiges
    Public Property Bemerkung As String = ""
    Public Property Kostenstelle As String = ""
    Public Property Lohnart As Integer = 0
    Public Property Multi As Double = -1
    Public Property Lohnkosten As Double = 0
    Public Property TagesIstAZ As Double = 0

    ''' <summary>
    ''' Shows the exception text in a message box and returns False on any failure, otherwise
    ''' returns True.
    ''' </summary>
    Public Function ZeitenBuchen() As Boolean
        Try

            Dim siEintragen As New SqlShortInsert("ZeitErf_TOMTOMBuchungen")

            If MonteurNr = -1 Then
                Throw New Exception("MonteurNr wurde nicht gesetzt")
            End If

            siEintragen.AddFeldWithValue("RechnerID", ZeitErfConnect.SqlConnector.GetSqlComputerId)

            If Art <> "" Then
                siEintragen.AddFeldWithValue("Art", Art)
            End If

            If VorgangsNr <> "" Then
                siEintragen.AddFeldWithValue("VorgangsNr", VorgangsNr)
            End If

            If KundenNr <> -1 Then
                siEintragen.AddFeldWithValue("KundenNr", KundenNr)
            End If

            If KundenGr <> -1 Then
                siEintragen.AddFeldWithValue("KundenGr", KundenGr)
            End If

            ' An unset Datum falls back to Now, so the Datum field always gets a value.
            If Datum = #1/1/1900# Then
                siEintragen.AddFeldWithValue("Datum", Now)
            Else
                siEintragen.AddFeldWithValue("Datum", Datum)
            End If

            If ZeitVon <> #1/1/1900# Then
                siEintragen.AddFeldWithValue("ZeitVon", ZeitVon)
            End If

            If ZeitBis <> #1/1/1900# Then
                siEintragen.AddFeldWithValue("ZeitBis", ZeitBis)
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

        Return True
    End Function

End Class
