' Exports this collection's day records into an external import table, either as one multi-row
' INSERT over an SqlConnection or as an array sent to a SOAP client, chosen by the
' VelbefenWebservice Vorgabe. For each item it reads that employee's rows for the day from
' ZeitErf_TagesAbweichung. Category 1 fills the main begin, end and pause, and categories 2 to 7
' fill the six Z slots. GetStundenByTime turns the main times into net hours. Items are exported
' only when called with button True or when either automatic-export Vorgabe is set. Both fields
' are created with the collection and reused by every export call.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports System.ServiceModel
Imports System.Data.SqlClient

Public Class ZeitErfVelbefenTagesIntCollection
    Inherits ObjectModel.Collection(Of ZeitErfVelbefenTagesIntDaten)

    ''' <summary>
    ''' Supplies the SqlConnection for the direct path; it is opened and closed within each export,
    ''' and only when there is something to insert.
    ''' </summary>
    Private VelbefenConnection As New ZeitErfVelbefenConnect
    ''' <summary>
    ''' Supplies both the SOAP client and the login passed with every web service insert.
    ''' </summary>
    Private objVelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' Any Vorgabe value other than "1" for VelbefenWebservice selects the direct table path,
    ''' and "1" is also the default. Returns False only when the import table still holds rows
    ''' or the web service path throws; an empty or fully skipped batch returns True.
    ''' </summary>
    Public Function ExportTagesIntDaten(Optional ByVal button As Boolean = False) As Boolean
        'Überprüfen, ob die Verbindung über WCF oder direkt via ODBC hergestellt werden soll.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            'Export über die direkte ODBC-Connection
            Dim objsqlConVelbefen As SqlConnection = VelbefenConnection.GetConnection()
            ' Accumulates one VALUES tuple per exported item; the tuples must match this column
            ' order exactly, and the finished text runs as a single statement.
            Dim objExportString As String = "INSERT INTO Import_TagesAbweichungen (ID, PersNr, Beginn, Ende, Stunden, Tag, Z1B, Z1E, Z1P, Z2B, Z2E, Z2P, Z3B, Z3E, Z3P, Z4B, Z4E, Z4P, Z5B, Z5E, Z5P, Z6B, Z6E, Z6P) VALUES "
            ' Counts appended tuples; it decides where commas go and whether the database is
            ' touched at all.
            Dim Anzahl As Integer = 0
            For Each objZeitErfVelbefenTagesIntDaten In Items

                Dim objDataTable As New DataTable
                ' Loads every deviation row of this employee for this day; the result is spread
                ' over the slot variables below.
                objDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Beginn, Ende, Pause, KategorieID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & objZeitErfVelbefenTagesIntDaten.MitarbeiterNr & " AND TagesID = " & objZeitErfVelbefenTagesIntDaten.TagesID)

                ' Each slot keeps "00:00" or a pause of 0 unless a row of its category is found,
                ' so missing categories are still exported with zero times.
                Dim TAP_B As String = "00:00"
                Dim TAP_E As String = "00:00"
                Dim TAP_P As Double = 0.0
                Dim Z1_B As String = "00:00"
                Dim Z1_E As String = "00:00"
                Dim Z2_B As String = "00:00"
                Dim Z2_E As String = "00:00"
                Dim Z3_B As String = "00:00"
                Dim Z3_E As String = "00:00"
                Dim Z4_B As String = "00:00"
                Dim Z4_E As String = "00:00"
                Dim Z5_B As String = "00:00"
                Dim Z5_E As String = "00:00"
                Dim Z6_B As String = "00:00"
                Dim Z6_E As String = "00:00"

                ' If several rows share a category, the last one read wins, and KategorieID values
                ' outside 1 to 7 are ignored.
                For Each DBRow As DataRow In objDataTable.Rows
                    Select Case DBRow("KategorieID")
                        Case 1
                            ' IIf evaluates both branches, so the NZ conversion runs even for
                            ' DBNull values and the IsDBNull test only picks which result is kept.
                            ' ToShortTimeString formats with the current culture's short time
                            ' pattern.
                            TAP_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            TAP_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            TAP_P = UtilDouble.NZ(DBRow("Pause"), 0)
                        Case 2
                            Z1_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z1_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        Case 3
                            Z2_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z2_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        Case 4
                            Z3_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z3_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        Case 5
                            Z4_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z4_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        Case 6
                            Z5_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z5_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        Case 7
                            Z6_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                            Z6_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                    End Select
                Next

                ' The formatted times are converted back to dates for the calculation. For
                ' example, 07:30 to 16:00 with a pause of 0.5 gives 8.5 - 0.5 = 8.0 hours.
                Dim Stunden As Double = GetStundenByTime(NZ(TAP_B), NZ(TAP_E), TAP_P)

                ' A comma goes before every tuple except the first, producing "(...),(...)"
                ' without a trailing separator.
                If Anzahl <> 0 Then
                    objExportString &= ","
                End If

                'Falls die Buchung von der Übertragunsbutton stammt, ist der Parameter button = True
                If button = True Then
                    ' The per-slot pause columns Z1P to Z6P are always written as 0; only the main
                    ' pause is folded into Stunden.
                    objExportString &= "(" & objZeitErfVelbefenTagesIntDaten.TagesIntID & "," & objZeitErfVelbefenTagesIntDaten.MitarbeiterNr & ",'" & TAP_B & "','" & TAP_E & "'," & Stunden & ",'" & objZeitErfVelbefenTagesIntDaten.Datum & "','" & Z1_B & "','" & Z1_E & "',0,'" & Z2_B & "','" & Z2_E & "',0,'" & Z3_B & "','" & Z3_E & "',0,'" & Z4_B & "','" & Z4_E & "',0,'" & Z5_B & "','" & Z5_E & "',0,'" & Z6_B & "','" & Z6_E & "',0)"
                    Anzahl += 1

                Else
                    'Testen, ob der automatischer Export per Vorgabe gewählt wurde.
                    If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or
                    VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then
                        objExportString &= "(" & objZeitErfVelbefenTagesIntDaten.TagesIntID & "," & objZeitErfVelbefenTagesIntDaten.MitarbeiterNr & ",'" & TAP_B & "','" & TAP_E & "'," & Stunden & ",'" & objZeitErfVelbefenTagesIntDaten.Datum & "','" & Z1_B & "','" & Z1_E & "',0,'" & Z2_B & "','" & Z2_E & "',0,'" & Z3_B & "','" & Z3_E & "',0,'" & Z4_B & "','" & Z4_E & "',0,'" & Z5_B & "','" & Z5_E & "',0,'" & Z6_B & "','" & Z6_E & "',0)"
                        Anzahl += 1

                    End If
                End If
            Next

            ' With nothing appended, no connection is opened and the method falls through to
            ' return True.
            If Anzahl <> 0 Then
                objsqlConVelbefen.Open()

                Dim objsqlCmd As New SqlCommand
                objsqlCmd.Connection = objsqlConVelbefen
                ' The whole import table is read only to learn whether it still holds rows.
                objsqlCmd.CommandText = "SELECT * FROM Import_TagesAbweichungen"
                Dim objSqlZählerDataTable As New DataTable
                Dim objsqlResult As SqlDataReader = objsqlCmd.ExecuteReader
                objSqlZählerDataTable.Load(objsqlResult)

                ' Pending rows block the whole batch, and the INSERT text built above is
                ' discarded.
                If objSqlZählerDataTable.Rows.Count > 0 Then
                    EvrovanMsgBox.Show("Es sind noch nicht importierte Datensätze bei Velbefen vorhanden. Bitte Importieren Sie diese bevor Sie weitere Datensätze exportieren.")
                    objsqlConVelbefen.Close()
                    Return False
                Else
                    Dim objsqlCmdInsertStd As New SqlCommand
                    objsqlCmdInsertStd.Connection = objsqlConVelbefen
                    objsqlCmdInsertStd.CommandText = objExportString
                    ' All collected items are inserted by this one command.
                    objsqlCmdInsertStd.ExecuteNonQuery()

                    objsqlConVelbefen.Close()
                End If
            End If

        Else
            'Export über die Webservice Connection
            Try
                Dim objservice As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                ' Indexes match the item indexes, so any item that is skipped leaves Nothing in
                ' its slot. With no items, this is an empty array.
                Dim objTagesZeiten(Items.Count - 1) As VelbefenService.Import_TagesAbweichung
                For intcount As Integer = 0 To Items.Count - 1
                    Dim objZeitErfVelbefenTagesIntDaten = Item(intcount)
                    ' Nothing entries are skipped instead of failing on the property reads below.
                    If objZeitErfVelbefenTagesIntDaten Is Nothing Then
                        Continue For
                    End If

                    Dim objDataTable As New DataTable
                    ' This is the same lookup and category mapping as on the direct path; any
                    ' change there must be mirrored here.
                    objDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Beginn, Ende, Pause, KategorieID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & objZeitErfVelbefenTagesIntDaten.MitarbeiterNr & " AND TagesID = " & objZeitErfVelbefenTagesIntDaten.TagesID)

                    Dim TAP_B As String = "00:00"
                    Dim TAP_E As String = "00:00"
                    Dim TAP_P As Double = 0.0
                    Dim Z1_B As String = "00:00"
                    Dim Z1_E As String = "00:00"
                    Dim Z2_B As String = "00:00"
                    Dim Z2_E As String = "00:00"
                    Dim Z3_B As String = "00:00"
                    Dim Z3_E As String = "00:00"
                    Dim Z4_B As String = "00:00"
                    Dim Z4_E As String = "00:00"
                    Dim Z5_B As String = "00:00"
                    Dim Z5_E As String = "00:00"
                    Dim Z6_B As String = "00:00"
                    Dim Z6_E As String = "00:00"

                    For Each DBRow As DataRow In objDataTable.Rows
                        Select Case DBRow("KategorieID")
                            Case 1
                                TAP_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                TAP_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                                TAP_P = UtilDouble.NZ(DBRow("Pause"), 0)
                            Case 2
                                Z1_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z1_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            Case 3
                                Z2_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z2_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            Case 4
                                Z3_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z3_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            Case 5
                                Z4_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z4_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            Case 6
                                Z5_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z5_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                            Case 7
                                Z6_B = IIf(IsDBNull(DBRow("Beginn")), "00:00", NZ(DBRow("Beginn")).ToShortTimeString())
                                Z6_E = IIf(IsDBNull(DBRow("Ende")), "00:00", NZ(DBRow("Ende")).ToShortTimeString())
                        End Select
                    Next

                    ' Net hours are calculated the same way as on the direct path.
                    Dim Stunden As Double = GetStundenByTime(NZ(TAP_B), NZ(TAP_E), TAP_P)

                    'Falls die Buchung von der Übertragunsbutton stammt, ist der Parameter button = True
                    If button Then
                        ' This is the same mapping as the SQL tuple: ID from TagesIntID, PersNr
                        ' from MitarbeiterNr, and the slot pauses fixed at 0.
                        objTagesZeiten(intcount) = New VelbefenService.Import_TagesAbweichung With
                        {.ID = objZeitErfVelbefenTagesIntDaten.TagesIntID, .PersNr = objZeitErfVelbefenTagesIntDaten.MitarbeiterNr, .Beginn = TAP_B, .Ende = TAP_E, .Stunden = Stunden, .Tag = objZeitErfVelbefenTagesIntDaten.Datum,
                        .Z1B = Z1_B, .Z1E = Z1_E, .Z1P = 0, .Z2B = Z2_B, .Z2E = Z2_E, .Z2P = 0, .Z3B = Z3_B, .Z3E = Z3_E, .Z3P = 0, .Z4B = Z4_B, .Z4E = Z4_E, .Z4P = 0, .Z5B = Z5_B, .Z5E = Z5_E, .Z5P = 0, .Z6B = Z6_B, .Z6E = Z6_E, .Z6P = 0}
                    Else
                        'Testen, ob der automatischer Export per Vorgabe gewählt wurde.
                        If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or
                        VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then
                            objTagesZeiten(intcount) = New VelbefenService.Import_TagesAbweichung With
                            {.ID = objZeitErfVelbefenTagesIntDaten.TagesIntID, .PersNr = objZeitErfVelbefenTagesIntDaten.MitarbeiterNr, .Beginn = TAP_B, .Ende = TAP_E, .Stunden = Stunden, .Tag = objZeitErfVelbefenTagesIntDaten.Datum,
                        .Z1B = Z1_B, .Z1E = Z1_E, .Z1P = 0, .Z2B = Z2_B, .Z2E = Z2_E, .Z2P = 0, .Z3B = Z3_B, .Z3E = Z3_E, .Z3P = 0, .Z4B = Z4_B, .Z4E = Z4_E, .Z4P = 0, .Z5B = Z5_B, .Z5E = Z5_E, .Z5P = 0, .Z6B = Z6_B, .Z6E = Z6_E, .Z6P = 0}

                        End If
                    End If
                Next
                ' The whole array is sent in one call, including any Nothing slots left by skipped
                ' items, even when every slot is Nothing.
                objservice.InsertEvrovanTagesAbweichung(objVelbefenServiceProvider.GetLogin(), objTagesZeiten)
            Catch ex As Exception
                ' Any exception raised while creating the client, reading the rows or making the
                ' call ends up here and reports the failure as False.
                MsgBox(ex.Message, Title:="WebFehler export Tagesintervall")
                Return False
            End Try
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns the rounded hours between two times of day minus Pause. An end time of exactly 00:00
    ''' is read as midnight at the end of the day, so 22:00 to 00:00 gives (119 + 1) / 60 = 2.0. An
    ''' end earlier than the start, such as 16:00 to 08:00, gives a negative result.
    ''' </summary>
    Private Function GetStundenByTime(ByVal Von As Date, ByVal Bis As Date, ByVal Pause As Double) As Double
        ' Round-tripping through the short time string drops seconds and gives both values the
        ' same date part, so Subtract measures only the time-of-day gap.
        Dim VonTime As Date = Von.ToShortTimeString
        Dim BisTime As Date = Bis.ToShortTimeString

        ' Only the time of day of these two values is used: 00:00 to detect a midnight end, and
        ' 23:59 as the substitute end.
        Dim VonDatum As Date = NZ("00:00")
        Dim BisDatum As Date = NZ("23:59")

        Dim Stunden As Double = 0.0

        If BisTime.TimeOfDay = VonDatum.TimeOfDay Then
            ' One minute is added back because 23:59 stands in for 24:00.
            Stunden = Math.Round((BisDatum.Subtract(VonTime).TotalMinutes + 1) / 60, 2)
        Else
            ' For example, 08:00 to 12:15 gives 255 / 60 = 4.25.
            Stunden = Math.Round((BisTime.Subtract(VonTime).TotalMinutes) / 60, 2)
        End If

        ' Pause is in hours and is subtracted after the first rounding; the result is rounded
        ' again to two decimals.
        Return Math.Round(Stunden - UtilDouble.NZ(Pause), 2)
    End Function

End Class
