' Reads, inserts, updates and deletes the KD_Meßwerte rows that belong to one tree node (BaumID),
' and computes flue-gas loss and efficiency from one measurement. The reads either map rows into
' KDMesswerte objects with null-safe defaults, newest first, or return the raw DataTable oldest
' first. Writes use SqlCommand objects from KDConnect.SqlConnector. Inserts take a positional list
' of strings, and updates change one named column of one row. MesswerteSetGesperrt walks from a
' plant to its measurement node and sets the lock flag on that node's header record, creating the
' header if none exists.
Imports Quatero.Basis.Datentypen

Public Class KDMesswerteProvider
    ''' <summary>
    ''' Input for MesswerteBerechnen: the measured temperatures and gas shares, plus the fuel
    ''' selector and the fuel coefficients A1, A2 and B that the formula multiplies in.
    ''' </summary>
    Public Class BerechnungMesswerteParameter
        Public Property Abgastemperatur As Double
        Public Property Raumtemperatur As Double
        Public Property Kohlendioxyd As Double
        Public Property Sauerstoff As Double
        ''' <summary>
        ''' Must be greater than zero, or MesswerteBerechnen returns zeros; otherwise only the
        ''' coefficient properties enter the formula, not this value.
        ''' </summary>
        Public Property Brennstoff As Integer
        Public Property Brennstoff_A1 As Double
        Public Property Brennstoff_A2 As Double
        Public Property Brennstoff_B As Double
    End Class

    ''' <summary>
    ''' Both values are zero when MesswerteBerechnen cannot compute.
    ''' </summary>
    Public Class BerechnungMesswerteResult
        Public Property Abgasverlust As Double
        Public Property Wirkungsgrad As Double
    End Class

    ''' <summary>
    ''' Returns the measurements of one node sorted by date with the newest first. An empty
    ''' collection results when the query yields Nothing or no rows.
    ''' </summary>
    Public Shared Function GetMesswerte(ByVal nBaumID As Integer) As KDMesswerteCollection
        Dim nResult As New KDMesswerteCollection
        Dim dtMesswerte As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_Meßwerte] WHERE BaumID=" & nBaumID & " ORDER BY Datum DESC")
        Dim MW As KDMesswerte
        If Not dtMesswerte Is Nothing Then
            For Each drMesswerte As DataRow In dtMesswerte.Rows
                ' A new object per row, so the collection never holds the same instance twice.
                MW = New KDMesswerte
                MW.MesswerteID = UtilInt.NZ(drMesswerte("MeßwerteID"))
                MW.BaumID = UtilInt.NZ(drMesswerte("BaumID"))
                ' A null Datum becomes the DateSerial fallback rather than Date.MinValue, so a
                ' missing date sorts and displays as a fixed early date.
                MW.Datum = UtilDate.NZ(drMesswerte("Datum"), DateSerial(1900, 1, 1))
                MW.Brennstoff = UtilByte.NZ(drMesswerte("Brennstoff"))
                MW.Abgastemperatur = UtilDouble.NZ(drMesswerte("Abgastemperatur"))
                MW.Raumtemperatur = UtilDouble.NZ(drMesswerte("Raumtemperatur"))
                MW.Kohlendioxyd = UtilDouble.NZ(drMesswerte("Kohlendioxyd"))
                MW.Sauerstoff = UtilDouble.NZ(drMesswerte("Sauerstoff"))

                MW.Rußzahl = UtilByte.NZ(drMesswerte("Rußzahl"))
                MW.Kohlenmonoxyd = UtilDouble.NZ(drMesswerte("Kohlenmonoxyd"))
                MW.Stickstoffmonoxyd = UtilDouble.NZ(drMesswerte("Stickstoffmonoxyd"))
                MW.Abgasverlust = UtilDouble.NZ(drMesswerte("Abgasverlust"))
                MW.Wirkungsgrad = UtilDouble.NZ(drMesswerte("Wirkungsgrad"))
                MW.Bemerkung = UtilString.NZ(drMesswerte("Bemerkung"))
                nResult.Add(MW)
            Next
        End If
        Return nResult
    End Function

    ''' <summary>
    ''' Same filter as GetMesswerte but oldest first, returned unmapped for callers that bind the
    ''' table directly.
    ''' </summary>
    Public Shared Function GetAlleMesswerte(ByVal nBaumID As Integer) As DataTable
        Dim dtMesswerte As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_Meßwerte] WHERE BaumID=" & nBaumID & " ORDER BY Datum ASC")
        Return dtMesswerte
    End Function

    ''' <summary>
    ''' Rebinds every item to nBaumID and then persists it through its own Anlegen. The caller's
    ''' objects are changed in place. The result is True whenever the loop finishes, because an
    ''' exception from Anlegen leaves the function instead.
    ''' </summary>
    Public Shared Function MesswerteAnlegenFürBaumID(ByVal nBaumID As Integer, ByVal nkdMeWerte As KDMesswerteCollection) As Boolean
        For Each MW As KDMesswerte In nkdMeWerte
            MW.BaumID = nBaumID
            MW.Anlegen()
        Next
        Return True
    End Function

    ''' <summary>
    ''' Counts the MeßwerteID entries for the node via the connector's DCount helper.
    ''' </summary>
    Public Shared Function GetAnzahlMesswerte(ByVal nBaumID As Integer) As Integer
        Dim nCount As Integer = KDConnect.SqlConnector.DCount("MeßwerteID", "KD_Meßwerte", "BaumID=" & nBaumID)
        Return nCount
    End Function

    ''' <summary>
    ''' Removes every measurement row of the node. Zero or negative IDs are ignored, so a
    ''' not-yet-saved node cannot trigger a delete.
    ''' </summary>
    Public Shared Sub MesswerteLöschen(ByVal nBaumID As Integer)
        If nBaumID <= 0 Then Exit Sub
        Dim nSqlCom As System.Data.SqlClient.SqlCommand
        nSqlCom = KDConnect.SqlConnector.CreateSqlCommand
        nSqlCom.CommandText = "DELETE FROM KD_Meßwerte WHERE BaumID=@BaumID"
        nSqlCom.Parameters.AddWithValue("@BaumID", nBaumID)
        nSqlCom.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes one string value into column spalte of one row. The column name cannot be a
    ''' parameter, so it is bracketed with any closing bracket doubled to keep it a single
    ''' identifier.
    ''' </summary>
    Public Shared Sub MesswerteUpdate(ByVal baumID As Integer, ByVal mwID As Integer, ByVal mw As String, ByVal spalte As String)
        If baumID <= 0 Then Exit Sub
        Dim nSqlCom As System.Data.SqlClient.SqlCommand
        nSqlCom = KDConnect.SqlConnector.CreateSqlCommand

        nSqlCom.CommandText = "UPDATE KD_Meßwerte SET [" & Replace(spalte, "]", "]]") & "]=@Wert WHERE BaumID=@BaumID AND MeßwerteID=@MesswertID"
        nSqlCom.Parameters.AddWithValue("@BaumID", baumID)
        nSqlCom.Parameters.AddWithValue("@MesswertID", mwID)
        nSqlCom.Parameters.AddWithValue("@Spalte", spalte)
        nSqlCom.Parameters.AddWithValue("@Wert", mw)
        ' The first attempt sends the raw string and leaves the conversion to the server. If that
        ' fails, the value is reformatted for the column type and the command runs once more; a
        ' second failure propagates to the caller.
        Try
            nSqlCom.ExecuteNonQuery()
        Catch

            Dim wert As String = ""
            Select Case spalte
                Case "Bemerkung"
                    ' Bemerkung keeps only its first eight characters.
                    wert = mw.Substring(0, 8)
                Case "Brennstoff", "Rußzahl"
                    wert = Convert.ToInt16(mw).ToString
                Case "Datum"
                    wert = Convert.ToDateTime(mw).ToShortDateString
                Case "Feld13", "Feld14", "Feld15", "Feld16", "Feld17", "Feld18", "Feld19", "Feld20", "Feld21", "Feld22", "Feld23", "Feld24"
                    ' Feld13 to Feld24 are rounded as Decimal to 9 places, other numeric columns
                    ' as Double to 10, for example 1.23456789015 becomes 1.2345678902.
                    wert = Math.Round(Convert.ToDecimal(mw), 9, MidpointRounding.AwayFromZero).ToString
                Case Else
                    wert = Math.Round(Convert.ToDouble(mw), 10, MidpointRounding.AwayFromZero).ToString
            End Select

            nSqlCom.Parameters("@Wert").Value = wert

            nSqlCom.ExecuteNonQuery()
        End Try
    End Sub
    ''' <summary>
    ''' zeilen is positional: index 0 is not read, index 1 is the date, indices 2 to 24 map to fixed
    ''' columns, and higher indices are ignored by the Select. The column list and the value list
    ''' grow in step, so their orders stay aligned.
    ''' </summary>
    Public Shared Sub MesswerteInsert(ByVal baumID As Integer, ByVal zeilen As List(Of String))
        If baumID <= 0 Then Exit Sub
        Dim nSqlCom As System.Data.SqlClient.SqlCommand
        nSqlCom = KDConnect.SqlConnector.CreateSqlCommand
        nSqlCom.Parameters.AddWithValue("@BaumID", baumID)
        Dim sqlFelder As String = "BaumID, Datum"
        Dim sqlParameter As String = "@BaumID, @Datum"
        ' A missing date is replaced by the current time, so Datum is always part of the insert.
        If zeilen.Item(1) Is Nothing Then zeilen.Item(1) = System.DateTime.Now
        nSqlCom.Parameters.AddWithValue("@Datum", Convert.ToDateTime(zeilen(1)))

        For z As Integer = 2 To zeilen.Count - 1
            ' Nothing entries and, except for Bemerkung, empty strings leave their column out, so
            ' the database default or NULL applies.
            If zeilen.Item(z) IsNot Nothing Then
                Select Case z
                    Case 2
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Brennstoff"
                            sqlParameter &= ", @Brennstoff"
                            nSqlCom.Parameters.AddWithValue("@Brennstoff", Convert.ToInt16(zeilen.Item(z)))
                        End If
                    Case 3
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Abgastemperatur"
                            sqlParameter &= ", @Abgastemperatur"
                            nSqlCom.Parameters.AddWithValue("@Abgastemperatur", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 4
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Raumtemperatur"
                            sqlParameter &= ", @Raumtemperatur"
                            nSqlCom.Parameters.AddWithValue("@Raumtemperatur", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 5
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Kohlendioxyd"
                            sqlParameter &= ", @Kohlendioxyd"
                            nSqlCom.Parameters.AddWithValue("@Kohlendioxyd", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 6
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Sauerstoff"
                            sqlParameter &= ", @Sauerstoff"
                            nSqlCom.Parameters.AddWithValue("@Sauerstoff", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 7
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Rußzahl"
                            sqlParameter &= ", @Rußzahl"
                            nSqlCom.Parameters.AddWithValue("@Rußzahl", Convert.ToInt16(zeilen.Item(z)))
                        End If
                    Case 8
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Kohlenmonoxyd"
                            sqlParameter &= ", @Kohlenmonoxyd"
                            nSqlCom.Parameters.AddWithValue("@Kohlenmonoxyd", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 9
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Stickstoffmonoxyd"
                            sqlParameter &= ", @Stickstoffmonoxyd"
                            nSqlCom.Parameters.AddWithValue("@Stickstoffmonoxyd", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 10
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Abgasverlust"
                            sqlParameter &= ", @Abgasverlust"
                            nSqlCom.Parameters.AddWithValue("@Abgasverlust", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 11
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Wirkungsgrad"
                            sqlParameter &= ", @Wirkungsgrad"
                            nSqlCom.Parameters.AddWithValue("@Wirkungsgrad", Convert.ToDouble(zeilen.Item(z)))
                        End If
                    Case 12
                        ' Bemerkung is added even when empty, storing an empty string instead of
                        ' leaving the column out.
                        sqlFelder &= ", Bemerkung"
                        sqlParameter &= ", @Bemerkung"
                        nSqlCom.Parameters.AddWithValue("@Bemerkung", zeilen.Item(z))
                    Case 13
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld13"
                            sqlParameter &= ", @Feld13"
                            nSqlCom.Parameters.AddWithValue("@Feld13", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 14
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld14"
                            sqlParameter &= ", @Feld14"
                            nSqlCom.Parameters.AddWithValue("@Feld14", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 15
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld15"
                            sqlParameter &= ", @Feld15"
                            nSqlCom.Parameters.AddWithValue("@Feld15", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 16
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld16"
                            sqlParameter &= ", @Feld16"
                            nSqlCom.Parameters.AddWithValue("@Feld16", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 17
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld17"
                            sqlParameter &= ", @Feld17"
                            nSqlCom.Parameters.AddWithValue("@Feld17", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 18
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld18"
                            sqlParameter &= ", @Feld18"
                            nSqlCom.Parameters.AddWithValue("@Feld18", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 19
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld19"
                            sqlParameter &= ", @Feld19"
                            nSqlCom.Parameters.AddWithValue("@Feld19", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 20
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld20"
                            sqlParameter &= ", @Feld20"
                            nSqlCom.Parameters.AddWithValue("@Feld20", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 21
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld21"
                            sqlParameter &= ", @Feld21"
                            nSqlCom.Parameters.AddWithValue("@Feld21", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 22
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld22"
                            sqlParameter &= ", @Feld22"
                            nSqlCom.Parameters.AddWithValue("@Feld22", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 23
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld23"
                            sqlParameter &= ", @Feld23"
                            nSqlCom.Parameters.AddWithValue("@Feld23", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                    Case 24
                        If zeilen.Item(z).Length > 0 Then
                            sqlFelder &= ", Feld24"
                            sqlParameter &= ", @Feld24"
                            nSqlCom.Parameters.AddWithValue("@Feld24", Convert.ToDecimal(zeilen.Item(z)))
                        End If
                End Select
            End If
        Next

        ' INSERT … SELECT with only parameters produces exactly one row, for example "INSERT INTO
        ' KD_Meßwerte (BaumID, Datum, Brennstoff) SELECT @BaumID, @Datum, @Brennstoff".
        nSqlCom.CommandText = "INSERT INTO KD_Meßwerte (" & sqlFelder & ") SELECT " & sqlParameter
        nSqlCom.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Deletes one row, matched by both node and measurement ID, so an ID from another node deletes
    ''' nothing.
    ''' </summary>
    Public Shared Sub MesswerteDelete(ByVal baumID As Integer, ByVal mwID As Integer)
        If baumID <= 0 Then Exit Sub
        Dim nSqlCom As System.Data.SqlClient.SqlCommand
        nSqlCom = KDConnect.SqlConnector.CreateSqlCommand
        nSqlCom.CommandText = "DELETE FROM KD_Meßwerte WHERE BaumID=@BaumID AND MeßwerteID=@MesswertID"
        nSqlCom.Parameters.AddWithValue("@BaumID", baumID)
        nSqlCom.Parameters.AddWithValue("@MesswertID", mwID)
        nSqlCom.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Flue-gas loss = (flue gas − room temperature) × (A / gas share + B), and efficiency = 100 −
    ''' loss. Example: 180 and 20 degrees, O2 4, A2 0.68, B 0.007 give dT 160, factor 0.68/17 =
    ''' 0.04, loss 160 × 0.047 = 7.52, efficiency 92.48.
    ''' </summary>
    Public Shared Function MesswerteBerechnen(ParamMesswerte As BerechnungMesswerteParameter) As BerechnungMesswerteResult
        If ParamMesswerte Is Nothing OrElse ParamMesswerte.Abgastemperatur <= 0 OrElse ParamMesswerte.Raumtemperatur <= 0 OrElse ParamMesswerte.Brennstoff <= 0 Then
            Return New BerechnungMesswerteResult() With {.Abgasverlust = 0, .Wirkungsgrad = 0}
        End If

        Dim dT As Double = ParamMesswerte.Abgastemperatur - ParamMesswerte.Raumtemperatur


        Dim fuz As Double
        ' Oxygen takes precedence. CO2 with A1 is used only when no positive O2 value is given,
        ' and without either gas value nothing can be computed.
        If ParamMesswerte.Sauerstoff > 0 Then
            fuz = ParamMesswerte.Brennstoff_A2 / (21 - ParamMesswerte.Sauerstoff)
        ElseIf ParamMesswerte.Kohlendioxyd > 0 Then
            fuz = ParamMesswerte.Brennstoff_A1 / ParamMesswerte.Kohlendioxyd
        Else
            Return New BerechnungMesswerteResult() With {.Abgasverlust = 0, .Wirkungsgrad = 0}
        End If

        Dim av As Double = dT * (fuz + ParamMesswerte.Brennstoff_B)

        Dim result As New BerechnungMesswerteResult
        result.Abgasverlust = av
        result.Wirkungsgrad = 100 - av
        Return result
    End Function

    ''' <summary>
    ''' Any missing link (no MakroID, no tree node for the plant, or no measurement child node) ends
    ''' the call silently without changing anything.
    ''' </summary>
    Public Shared Sub MesswerteSetGesperrt(ByVal AnlageID As Integer, ByVal Gesperrt As Boolean)
        Dim nKDAnlage As KDAnlage = New KDAnlage(AnlageID)
        nKDAnlage.Nachlesen()
        If nKDAnlage.MakroID > 0 Then
            Dim nBaumIDAnlage As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, nKDAnlage.AnlageID)
            If nBaumIDAnlage > 0 Then
                Dim nBaumIDMesswerte As Integer = KDBaumProviderBasis.GetChildBaumID(nBaumIDAnlage, KDObjectTyp.Messwerte)
                If nBaumIDMesswerte > 0 Then
                    Dim nKDMKopf As KDMesswerteKopf = New KDMesswerteKopf(nBaumIDMesswerte)
                    nKDMKopf.Nachlesen()
                    ' Creates the header first when it does not exist yet, so Speichern always has
                    ' a record to update.
                    If nKDMKopf.MesswerteKopfID <= 0 Then nKDMKopf.Anlegen()
                    nKDMKopf.Gesperrt = Gesperrt
                    nKDMKopf.Speichern()
                End If
            End If
        End If
    End Sub

End Class
