' Speichern writes the values edited on this form back to the database for the day that is
' selected in the ZEArbeitszeiten grid. First it calls ModellPrüfen, and its result decides
' whether anything is written. On AllesOK it loads every ZeitErf_TagesAbweichung row for MaNr and
' that TagesID. Each row's KategorieID picks which group of controls supplies cost centre, wage
' type and multiplier for ZeitErf_ZeitenWerte, and date, begin, end and pause for
' ZeitErf_TagesAbweichung. Three shared helpers turn the raw control values into SQL literal text:
' doubled quotes, invariant-culture numbers, or an unquoted NULL.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports System.Globalization

Partial Public Class ZeitErfTagesIntModell
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Proceeds only on AllesOK (full write) or OhneBearbeiten (no write, parent call only); any
    ''' other result of ModellPrüfen writes nothing and only resets the cursor in Finally.
    ''' </summary>
    Public Sub Speichern(Optional ByVal newModel As Boolean = False)
        ' The wait cursor stays until the Finally block resets it, which also happens when an
        ' update throws.
        Cursor.Current = Cursors.WaitCursor

        Dim ModellRueckgabe As CheckAZModellRueckgabe = ModellPrüfen()
        Dim DTAZFullModell As DataTable

        Try
            ' The rows are looked up by the TagesID of the first selected grid row, so one row of
            ' dgvTagesInterv must be selected when this runs.
            If ModellRueckgabe = CheckAZModellRueckgabe.AllesOK Then
                ''Abfrage der Daten
                DTAZFullModell = ZeitErfConnect.SqlConnector.GetData("SELECT * FROM ZeitErf_TagesAbweichung WHERE ObjID = " & MaNr & " AND TagesID = " & ZEArbeitszeiten.dgvTagesInterv.SelectedRows.Item(0).Cells("TagesID").Value)
                ' Each row is one interval of the day. Category 1 is the regular working time and
                ' categories 2 to 7 are overtime slots 1 to 6, each with its own set of controls.
                ' Rows with any other KategorieID match no Case and are left unchanged.
                For Each DR As DataRow In DTAZFullModell.Rows
                    ' These hold literal SQL text that is inserted unquoted into the UPDATE, so an
                    ' empty time field clears the Beginn or Ende column instead of storing an
                    ' empty string.
                    Dim strStartzeit As String = "NULL"
                    Dim strEndzeit As String = "NULL"

                    Select Case DR("KategorieID")
                        ' Regular time always gets Multi = 1. Kst is written quoted, so a combo
                        ' with no selection gives Nothing, which SqlText turns into "", and Kst is
                        ' stored as an empty string rather than NULL.
                        Case 1 'Tagesarbeitszeit
                            'Nur Kst und Lohnart und Multi setzen
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKst.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnart.SelectedValue) & ", Multi = 1 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))

                            If Not txtBeginn.Text = "" Then
                                ' Times are attached to the fixed date 30.12.1899, so the column
                                ' carries only the time of day. For example, "08:00" becomes
                                ' CONVERT(datetime,'30.12.1899 08:00'). How the day and month are
                                ' read depends on the server's date format setting.
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtBeginn.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtEnde.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtEnde.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ' Pause accepts a German decimal comma. For example, "0,5" is replaced
                            ' with "0.5", and SqlZahl then emits "0.5". Datum is passed as the
                            ' control's text and converted by the server.
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = " & SqlZahl(stbPause.Text.Replace(",", ".")) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))

                        ' For overtime, Kst, Lohnart and Multi are kept only when both begin and
                        ' end are filled. Otherwise they are set to NULL. Beginn and Ende are
                        ' still written independently, so a slot with only a begin time keeps that
                        ' time, and Pause is forced to 0.
                        Case 2 'Überstunde 1
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ1B.Text = "" AndAlso Not txtÜ1E.Text = "" Then
                                ' Multi becomes NULL when empty; otherwise "1,25" becomes "1.25".
                                ' IIf evaluates both branches, so SqlZahl also runs on an empty
                                ' text, and it returns "" there, which prevents an exception.
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ1.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ1.SelectedValue) & ", Multi = " & IIf(txtMultiÜ1.Text = "", "NULL", SqlZahl(txtMultiÜ1.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ1B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ1B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ1E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ1E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                        ' Same rules as slot 1, using the Ü2 controls; a change to the overtime
                        ' logic has to be repeated in each of the six Case blocks.
                        Case 3 'Überstunde 2
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ2B.Text = "" AndAlso Not txtÜ2E.Text = "" Then
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ2.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ2.SelectedValue) & ", Multi = " & IIf(txtMultiÜ2.Text = "", "NULL", SqlZahl(txtMultiÜ2.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ2B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ2B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ2E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ2E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                        ' Same rules as slot 1, using the Ü3 controls.
                        Case 4 'Überstunde 3
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ3B.Text = "" AndAlso Not txtÜ3E.Text = "" Then
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ3.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ3.SelectedValue) & ", Multi = " & IIf(txtMultiÜ3.Text = "", "NULL", SqlZahl(txtMultiÜ3.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ3B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ3B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ3E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ3E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                        ' Same rules as slot 1, using the Ü4 controls.
                        Case 5 'Überstunde 4
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ4B.Text = "" AndAlso Not txtÜ4E.Text = "" Then
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ4.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ4.SelectedValue) & ", Multi = " & IIf(txtMultiÜ4.Text = "", "NULL", SqlZahl(txtMultiÜ4.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ4B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ4B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ4E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ4E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                        ' Same rules as slot 1, using the Ü5 controls.
                        Case 6 'Überstunde 5
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ5B.Text = "" AndAlso Not txtÜ5E.Text = "" Then
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ5.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ5.SelectedValue) & ", Multi = " & IIf(txtMultiÜ5.Text = "", "NULL", SqlZahl(txtMultiÜ5.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ5B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ5B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ5E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ5E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                        ' Same rules as slot 1, using the Ü6 controls.
                        Case 7 'Überstunde 6
                            'Nur Kst und Lohnart und Multi setzen
                            If Not txtÜ6B.Text = "" AndAlso Not txtÜ6E.Text = "" Then
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = '" & SqlText(mccbKstÜ6.SelectedValue) & "', Lohnart = " & SqlZahlOderNull(mccbLohnartÜ6.SelectedValue) & ", Multi = " & IIf(txtMultiÜ6.Text = "", "NULL", SqlZahl(txtMultiÜ6.Text.Replace(",", "."))) & " WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            Else
                                'Rest leeren
                                ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_ZeitenWerte SET Kst = NULL, Lohnart = NULL, Multi = NULL WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                            End If
                            'Überstunden sind rein Dauerbezogen und heben sich nicht in der Zeit auf (z.B. Start 8.00 Endzeit 14.00 - fertig)
                            If Not txtÜ6B.Text = "" Then
                                strStartzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ6B.Text) & "')"
                            Else
                                strStartzeit = "NULL"
                            End If
                            If Not txtÜ6E.Text = "" Then
                                strEndzeit = "CONVERT(datetime,'30.12.1899 " & SqlText(txtÜ6E.Text) & "')"
                            Else
                                strEndzeit = "NULL"
                            End If
                            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TagesAbweichung SET Datum = CONVERT(datetime,'" & SqlText(cdeDatum.Text) & "'), Beginn = " & strStartzeit & ", Ende = " & strEndzeit & ", Pause = 0 WHERE ZeitenWerteID = " & DR("ZeitenWerteID"))
                    End Select
                Next

                ''Aktualisieren der Anzeige
                If Not ZEArbeitszeiten Is Nothing Then
                    ' Runs only after all rows are written, so the parent form works with the
                    ' stored state; it is skipped when no parent form is set.
                    ZEArbeitszeiten.TiAbbrechen()
                End If
                ' The confirmation appears only when txtBeginn is enabled, so saves made while the
                ' field is locked finish without a message.
                If txtBeginn.Enabled Then EvrovanMsgBox.Show("Alle eingetragenen Zeiten dieses Profils sind stimmig.", EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")

            ElseIf ModellRueckgabe = CheckAZModellRueckgabe.OhneBearbeiten Then
                ' With OhneBearbeiten nothing is written, but the parent form receives the same
                ' call as after a full save.
                If Not ZEArbeitszeiten Is Nothing Then
                    ZEArbeitszeiten.TiAbbrechen()
                End If
            End If

        Catch ex As Exception
            ' Any failure shows only its message. No transaction is opened here, so UPDATEs that
            ' ran before the failing one stay applied.
            MsgBox(ex.Message)
        Finally
            ''Es ist auch bei Fehler der Status auf Default zurück zu setzen.
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value fits inside a quoted SQL literal. For example, "a'b"
    ''' becomes "a''b", and Nothing becomes "", giving ''.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses with the invariant culture, so the decimal separator must be a dot, which is why
    ''' callers replace commas first. For example, "1.50" gives "1.5" and "1e2" gives "100". An
    ''' empty string is returned unchanged, and text that is not a number throws a FormatException,
    ''' which Speichern's Catch reports.
    ''' </summary>
    Private Shared Function SqlZahl(ByVal value As String) As String
        If value = "" Then Return value
        Return Double.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns unquoted SQL text: either the word NULL or a number in invariant format. Decimal
    ''' keeps the scale of its input, so "3.50" is returned as "3.50" rather than being shortened.
    ''' </summary>
    Private Shared Function SqlZahlOderNull(ByVal value As Object) As String
        ' Converting with the invariant culture keeps a numeric SelectedValue such as 2.5 as "2.5"
        ' instead of a culture-specific "2,5", which the Decimal.Parse below would reject.
        Dim text As String = Convert.ToString(UtilString.NZ(value, "NULL"), CultureInfo.InvariantCulture)
        ' The exact text "NULL" is passed through without parsing, so it reaches the UPDATE as an
        ' SQL NULL.
        If text = "NULL" Then Return text
        Return Decimal.Parse(text, NumberStyles.Float, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

End Class
