' Loads one day's time intervals for an employee into the form's controls and can lock or unlock
' those controls for editing. LadeModell reads the employee's search name from Adressen, then
' walks the rows of dtTIntervalle that belong to the same day as the chosen interval. It fills the
' main interval fields from category 1 and the six extra blocks Ü1 to Ü6 from categories 2 to 7.
' For each interval row it also looks up cost centre and wage type from ZeitErf_ZeitenWerte.
' FormatBoxes runs once every value is in place, and FelderEntsperren switches the same controls
' on or off as a group.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Zeiterfassung.ZeitErfConnect

Partial Public Class ZeitErfTagesIntModell
    Inherits Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Takes an employee number and the ID of one interval row, and uses that row's TagesID to pick
    ''' every other row of the same day from dtTIntervalle, which must already be filled before this
    ''' is called.
    ''' </summary>
    Public Sub LadeModell(_MaNr, _TMID)
        MaNr = _MaNr
        TMID = _TMID
        Groupbox.Text = "Tagesintervall"
        Dim cmd As New SqlCommand
        Dim SMID As Integer = -1

        ' The command runs on the connection returned by SqlConnector.GetSqlCon, so that
        ' connection has to be open for ExecuteScalar to succeed.
        cmd.Connection = SqlConnector.GetSqlCon
        ' The number is concatenated straight into the SQL, and GetMitarbeiterWhere appends a
        ' further condition on the Nummer column, so a number that is filtered out returns no row.
        cmd.CommandText = "SELECT SuchName FROM Adressen Where Gruppe = 4 AND Nummer = " & MaNr & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)
        ' ExecuteScalar gives Nothing when no address matches, and NZ then turns that into an
        ' empty name.
        txtMaIdTI.Text = UtilString.NZ(cmd.ExecuteScalar, "")

        ' With an empty interval table, only the name field and the group box caption change
        ' before FormatBoxes runs.
        If dtTIntervalle.Rows.Count > 0 Then
            For Each rwDataRow As DataRow In dtTIntervalle.Rows
                ' SMID starts at -1 and is set only when the loop reaches the row whose ID equals
                ' TMID, so the TagesID test below compares rows against that day only from this
                ' row onward.
                If rwDataRow("ID") = TMID Then
                    SMID = rwDataRow("TagesID")
                End If
                ' Rows whose TagesID differs from the chosen day are skipped, and if several
                ' matching rows share a category, the later row overwrites the controls filled by
                ' the earlier one.
                If SMID = rwDataRow("TagesID") Then
                    ' KategorieID picks the target block: 1 fills the main interval, 2 to 7 fill
                    ' Ü1 to Ü6 in order, and any other value leaves the controls untouched.
                    Select Case rwDataRow("KategorieID")
                        Case 1

                            ' Missing values fall back to the current moment, and a missing end
                            ' falls back to one hour later, so a row with a null Beginn still
                            ' shows a start time. A Beginn of 07:30 is shown as "07:30" because
                            ' only the "HH:mm" part is kept.
                            cdeDatum.Text = UtilDate.NZ(rwDataRow("Datum"), Date.Now).Date.ToString("dd.MM.yyyy")
                            txtBeginn.Text = UtilDate.NZ(rwDataRow("Beginn"), Date.Now).ToString("HH:mm")
                            txtEnde.Text = UtilDate.NZ(rwDataRow("Ende"), Date.Now.AddHours(1)).ToString("HH:mm")
                            ' A null Pause is shown as 1.
                            stbPause.Text = UtilDouble.NZ(rwDataRow("Pause"), 1)
                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            ' When no ZeitenWerte row exists for this ID, the combo boxes keep
                            ' whatever they showed before. Null Kst or Lohnart columns likewise
                            ' leave the current selection in place, and this block reads no Multi
                            ' value for the main interval.
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKst.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnart.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                            End If

                            ' AktTagesAbweichungID holds the ID of the category 1 row, so after
                            ' the loop it names the last main interval row that was loaded.
                            AktTagesAbweichungID = UtilInt.NZ(rwDataRow("ID"))
                        Case 2

                            ' Extra interval blocks are written only when the column is not null,
                            ' so a null Beginn or Ende leaves the previous text in the box instead
                            ' of putting in a default time.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ1B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ1E.Text = UtilDate.NZ(rwDataRow("Ende"))
                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ1.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ1.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                ' Unlike the main interval, each extra block also shows the
                                ' multiplier from ZeitErf_ZeitenWerte when the column is not null.
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ1.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                        Case 3

                            ' Category 3 fills block Ü2 with the same rules as Ü1.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ2B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ2E.Text = UtilDate.NZ(rwDataRow("Ende"))
                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ2.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ2.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ2.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                        Case 4

                            ' Category 4 fills block Ü3 with the same rules as Ü1.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ3B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ3E.Text = UtilDate.NZ(rwDataRow("Ende"))

                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ3.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ3.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ3.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                        Case 5

                            ' Category 5 fills block Ü4 with the same rules as Ü1.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ4B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ4E.Text = UtilDate.NZ(rwDataRow("Ende"))

                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ4.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ4.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ4.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                        Case 6

                            ' Category 6 fills block Ü5 with the same rules as Ü1.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ5B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ5E.Text = UtilDate.NZ(rwDataRow("Ende"))

                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ5.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ5.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ5.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                        Case 7

                            ' Category 7 fills block Ü6, the last extra block.
                            If Not IsDBNull(rwDataRow("Beginn")) Then txtÜ6B.Text = UtilDate.NZ(rwDataRow("Beginn"))
                            If Not IsDBNull(rwDataRow("Ende")) Then txtÜ6E.Text = UtilDate.NZ(rwDataRow("Ende"))
                            'Ist die jeweilige Spalte leer?
                            Dim dtZeitenWerte As DataTable = SqlConnector.GetData("SELECT Kst, Lohnart, Multi" _
                                                                      & " FROM ZeitErf_ZeitenWerte" _
                                                                      & " WHERE ZeitenWerteID = " & UtilInt.NZ(rwDataRow("ZeitenWerteID")))
                            If dtZeitenWerte.Rows.Count > 0 Then
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Kst")) Then mccbKstÜ6.SelectedValue = dtZeitenWerte.Rows(0)("Kst")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Lohnart")) Then mccbLohnartÜ6.SelectedValue = dtZeitenWerte.Rows(0)("Lohnart")
                                If Not IsDBNull(dtZeitenWerte.Rows(0)("Multi")) Then txtMultiÜ6.Text = dtZeitenWerte.Rows(0)("Multi")
                            End If
                    End Select
                End If
            Next
        End If

        ' Formatting runs after all values are written, so it also covers boxes filled by later
        ' rows of the loop.
        FormatBoxes()

    End Sub

    ''' <summary>
    ''' Calls FormatText on the main begin, end and pause boxes and on the begin and end box of
    ''' every extra block. The Multi boxes and the combo boxes are not part of this call.
    ''' </summary>
    Private Sub FormatBoxes()
        txtBeginn.FormatText()
        txtEnde.FormatText()
        txtÜ1B.FormatText()
        txtÜ1E.FormatText()
        txtÜ2B.FormatText()
        txtÜ2E.FormatText()
        txtÜ3B.FormatText()
        txtÜ3E.FormatText()
        txtÜ4B.FormatText()
        txtÜ4E.FormatText()
        txtÜ5B.FormatText()
        txtÜ5E.FormatText()
        txtÜ6B.FormatText()
        txtÜ6E.FormatText()
        stbPause.FormatText()
    End Sub


    ''' <summary>
    ''' Sets Enabled on every editable interval control to the given flag, so True unlocks and False
    ''' locks the whole day at once. txtMaIdTI is not in this list and keeps its state.
    ''' </summary>
    Public Sub FelderEntsperren(blnEntsperren As Boolean)
        cdeDatum.Enabled = blnEntsperren
        txtBeginn.Enabled = blnEntsperren
        txtEnde.Enabled = blnEntsperren
        stbPause.Enabled = blnEntsperren
        txtÜ1B.Enabled = blnEntsperren
        txtÜ1E.Enabled = blnEntsperren
        txtÜ2B.Enabled = blnEntsperren
        txtÜ2E.Enabled = blnEntsperren
        txtÜ3B.Enabled = blnEntsperren
        txtÜ3E.Enabled = blnEntsperren
        txtÜ4B.Enabled = blnEntsperren
        txtÜ4E.Enabled = blnEntsperren
        txtÜ5B.Enabled = blnEntsperren
        txtÜ5E.Enabled = blnEntsperren
        txtÜ6B.Enabled = blnEntsperren
        txtÜ6E.Enabled = blnEntsperren
        ' Cost centre and wage type combos follow the same flag as the time fields, for the main
        ' interval and for each extra block.
        mccbKst.Enabled = blnEntsperren
        mccbLohnart.Enabled = blnEntsperren
        txtMultiÜ1.Enabled = blnEntsperren
        mccbKstÜ1.Enabled = blnEntsperren
        mccbLohnartÜ1.Enabled = blnEntsperren
        txtMultiÜ2.Enabled = blnEntsperren
        mccbKstÜ2.Enabled = blnEntsperren
        mccbLohnartÜ2.Enabled = blnEntsperren
        txtMultiÜ3.Enabled = blnEntsperren
        mccbKstÜ3.Enabled = blnEntsperren
        mccbLohnartÜ3.Enabled = blnEntsperren
        txtMultiÜ4.Enabled = blnEntsperren
        mccbKstÜ4.Enabled = blnEntsperren
        mccbLohnartÜ4.Enabled = blnEntsperren
        txtMultiÜ5.Enabled = blnEntsperren
        mccbKstÜ5.Enabled = blnEntsperren
        mccbLohnartÜ5.Enabled = blnEntsperren
        txtMultiÜ6.Enabled = blnEntsperren
        mccbKstÜ6.Enabled = blnEntsperren
        mccbLohnartÜ6.Enabled = blnEntsperren
    End Sub

End Class
