' Maps an ISBN to a publisher name when publisher mergers are enabled, by matching it against the
' prefixes stored in Artikel_Verlagszuweisung and falling back to the name the caller passed in.
' Both lookup functions compare prefixes and ISBN with hyphens removed and return on the first row
' that matches. GetVerlagsBezeichnung also records whichever name it returns in
' Artikel_HistoryVerlage through HistoryVerlagErgänzen.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

Partial Public Module modArtikel

    Public Function GetVerlagsBezeichnung(ISBN As String, VerlagsBezeichnung As String) As String
        'Checken ob es sich um einen Verlag handelt, der mit einem anderen zusammengeschlossen wurde
        If GlobalVar.VerlagsZusammenschlussVerwenden() Then
            Dim VerlagsRow As DataRow
            Dim dsArtikel_Verlagszuweisung As DataSet
            Dim ZusammenschlussISBNPräfix As String
            ' Descending order means that when one stored prefix extends another and both are
            ' written the same way, the longer, more specific prefix is tried first.
            dsArtikel_Verlagszuweisung = OpenRecordset("SELECT * FROM Artikel_Verlagszuweisung ORDER BY Artikel_Verlagszuweisung.ISBNPräfix DESC")
            If dsArtikel_Verlagszuweisung.Tables(0).Rows.Count > 0 Then
                For Each VerlagsRow In dsArtikel_Verlagszuweisung.Tables(0).Rows
                    ' Rows with a null or empty prefix are skipped, because a zero-length prefix
                    ' would match every ISBN.
                    If Not StringLeer(Nz(VerlagsRow.Item("ISBNPräfix"), "")) Then
                        ZusammenschlussISBNPräfix = Replace(VerlagsRow.Item("ISBNPräfix"), "-", "")
                        ISBN = ISBN.Replace("-", "")
                        ' For example, prefix "978-3-12" becomes "978312" and ISBN
                        ' "978-3-12-345678-9" becomes "9783123456789"; the first six characters
                        ' are "978312", so the row matches.
                        If ZusammenschlussISBNPräfix = Left(ISBN, Len(ZusammenschlussISBNPräfix)) Then
                            If Not IsDBNull(VerlagsRow.Item("Bezeichnung")) AndAlso VerlagsRow.Item("Bezeichnung") <> "" Then
                                HistoryVerlagErgänzen(VerlagsRow.Item("Bezeichnung"))
                                Return VerlagsRow.Item("Bezeichnung")
                            Else
                                ' A matching row with no name only raises a warning, with 120
                                ' passed as the second argument; the loop then goes on to later,
                                ' shorter prefixes.
                                clsPushNotification.showPushInfo("Achtung: Zu dem Verlagszusammenschluss mit dem Präfix " + ZusammenschlussISBNPräfix + " konnte kein Name gefunden werden. " + vbNewLine +
                                                 "Bitte Prüfen Sie Ihre Verlagszusammenschlüsse!", 120)
                            End If
                        End If
                    End If
                Next
            End If
            dsArtikel_Verlagszuweisung = Nothing
            VerlagsRow = Nothing
        End If
        ' Reached when the feature is off or no matching row has a name, so the caller's own name
        ' is recorded and returned.
        HistoryVerlagErgänzen(VerlagsBezeichnung)
        Return VerlagsBezeichnung
    End Function

    ''' <summary>
    ''' Matches like GetVerlagsBezeichnung but returns VerlagZusammenschlussBezeichnung, with no
    ''' warning and no history entry; an empty value is returned as it is, and only a null lets the
    ''' loop continue.
    ''' </summary>
    Public Function GetAuslieferungBezeichnung(ISBN As String, VerlagsBezeichnung As String) As String
        'Checken ob es sich um einen Verlag handelt, der mit einem anderen zusammengeschlossen wurde
        If GlobalVar.VerlagsZusammenschlussVerwenden() Then
            Dim VerlagsRow As DataRow
            Dim dsArtikel_Verlagszuweisung As DataSet
            Dim ZusammenschlussISBNPräfix As String
            dsArtikel_Verlagszuweisung = OpenRecordset("SELECT * FROM Artikel_Verlagszuweisung ORDER BY Artikel_Verlagszuweisung.ISBNPräfix DESC")
            If dsArtikel_Verlagszuweisung.Tables(0).Rows.Count > 0 Then
                For Each VerlagsRow In dsArtikel_Verlagszuweisung.Tables(0).Rows
                    If Not StringLeer(Nz(VerlagsRow.Item("ISBNPräfix"), "")) Then
                        ZusammenschlussISBNPräfix = Replace(VerlagsRow.Item("ISBNPräfix"), "-", "")
                        ISBN = ISBN.Replace("-", "")
                        If ZusammenschlussISBNPräfix = Left(ISBN, Len(ZusammenschlussISBNPräfix)) Then
                            If Not IsDBNull(VerlagsRow.Item("VerlagZusammenschlussBezeichnung")) Then Return VerlagsRow.Item("VerlagZusammenschlussBezeichnung")
                        End If
                    End If
                Next
            End If
            dsArtikel_Verlagszuweisung = Nothing
            VerlagsRow = Nothing
        End If
        Return VerlagsBezeichnung
    End Function

    ''' <summary>
    ''' Adds a publisher name to the history table only if it is not already there; empty names are
    ''' ignored.
    ''' </summary>
    Private Sub HistoryVerlagErgänzen(Verlagsname As String)
        Dim dsHistoryVerlage As DataSet
        Try
            If Not StringLeer(Verlagsname) Then
                ' Single quotes are doubled so a name such as "O'Reilly" stays inside the SQL
                ' string literal.
                dsHistoryVerlage = OpenRecordset("SELECT VerlagBez FROM Artikel_HistoryVerlage WHERE VerlagBez='" & Replace(Verlagsname, "'", "''") & "'")
                If dsHistoryVerlage.Tables(0).Rows.Count = 0 Then
                    Dim sqlcmd As New System.Data.SqlClient.SqlCommand
                    sqlcmd = SQLConnect.CreateSqlCommand()
                    sqlcmd.CommandText = "INSERT INTO Artikel_HistoryVerlage (VerlagBez) Values(@VerlagBez)"
                    sqlcmd.Parameters.AddWithValue("@VerlagBez", Verlagsname)
                    sqlcmd.ExecuteNonQuery()
                    sqlcmd = Nothing
                End If
            End If
        Catch ex As Exception
            ' Failures are logged and swallowed, so a history error never stops the name lookup
            ' from returning.
            writeLog("Fehler beim Schreiben der VerlagsHistory", ex.GetType.ToString, "HistoryVerlagErgänzen", ex.Message)
        End Try
        dsHistoryVerlage = Nothing
    End Sub

End Module
