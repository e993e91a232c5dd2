' Turns the lines of a loaded bank statement file into transaction rows and shows them in two
' grids. GenerateDataTableFromFile reads m_FileZeilen and follows the profile from GetKontoProfil.
' It cuts each line, either by fixed character positions or by a separator, into name, signed
' amount, currency, six purpose lines and booking date. DateiShowVorschau binds that table
' straight to the preview grid, while DateiShowImport can first replace this computer's rows in
' KassenbuchZuordnungen with it and then reloads those rows into the editable import grid. Both
' display methods do nothing while no file lines are loaded, because the parser then returns
' Nothing.
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.FiBu
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls


Partial Public Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' NeuLaden True rewrites the stored rows from the file. False only reloads what is already
    ''' stored for this computer, but it still parses the file and shows nothing when no file lines
    ''' are loaded.
    ''' </summary>
    Private Sub DateiShowImport(ByVal NeuLaden As Boolean)
        Dim dataTable As DataTable = GenerateDataTableFromFile()

        If dataTable IsNot Nothing Then
            ' Rows are kept per computer: the id marks the rows written here and filters both the
            ' delete and the query. Single quotes are doubled because the id is pasted into SQL
            ' text, while the insert gets the unescaped value through AddFeldWithValue.
            Dim computerID As String = KontoüConnect.SqlConnector.GetSqlComputerId
            Dim computerIDSql As String = Replace(computerID, "'", "''")

            If NeuLaden Then
                ' Clearing this computer's earlier rows first keeps a repeated import from adding
                ' the same lines twice; rows of other computers stay untouched.
                KontoüConnect.SqlConnector.RunSql("DELETE FROM  KassenbuchZuordnungen WHERE RechnerId='" & computerIDSql & "'")

                For Each row As DataRow In dataTable.Rows
                    Dim sql As New SqlShortInsert("KassenbuchZuordnungen")
                    sql.AddFeldWithValue("RechnerId", computerID)
                    ' Before the insert, values are cut to 100 characters for the name, 10 for the
                    ' currency and 500 per purpose line, and DBNull cells left by the parser pass
                    ' through the NZ helpers first.
                    sql.AddFeldWithValue("Name", UtilString.NZLeft(row("Name"), 100))
                    sql.AddFeldWithValue("Betrag", UtilDouble.NZ(row("Betrag")))
                    sql.AddFeldWithValue("Waehrung", UtilString.Left(UtilString.NZ(row("Währung")), 10))
                    sql.AddFeldWithValue("VZ1", UtilString.Left(UtilString.NZ(row("Verwendungszweck1")), 500))
                    sql.AddFeldWithValue("VZ2", UtilString.Left(UtilString.NZ(row("Verwendungszweck2")), 500))
                    sql.AddFeldWithValue("VZ3", UtilString.Left(UtilString.NZ(row("Verwendungszweck3")), 500))
                    sql.AddFeldWithValue("VZ4", UtilString.Left(UtilString.NZ(row("Verwendungszweck4")), 500))
                    sql.AddFeldWithValue("VZ5", UtilString.Left(UtilString.NZ(row("Verwendungszweck5")), 500))
                    sql.AddFeldWithValue("VZ6", UtilString.Left(UtilString.NZ(row("Verwendungszweck6")), 500))
                    ' BuchDatum is text in the parsed table and is only converted to a date here
                    ' by UtilDate.NZ.
                    sql.AddFeldWithValue("BuchDatum", UtilDate.NZ(row("BuchDatum")))
                    sql.Execute()
                Next
            End If

            ' Each displayed column joins two values with a line break, so one grid row shows two
            ' lines. Dates are built as day.month.year from DATENAME and DATEPART without leading
            ' zeros, so day 5 of month 3 shows as 5.3. followed by the year. The amount starts
            ' with a line break so it sits on the second line. Under SQL Server's default null
            ' handling, a NULL in any joined part makes the whole cell NULL. Rows come back in ID
            ' order.
            m_SqlReZuord = KontoüConnect.SqlConnector.GetDataEdit("SELECT Name + '" & vbCrLf & "' + CONVERT(varchar,Datename(dd, BuchDatum)) + '.' + CONVERT(varchar,Datepart(mm, BuchDatum)) + '.' + CONVERT(varchar,Datename(yyyy, BuchDatum)) As 'Name/Datum', '" & vbCrLf & "'+ CONVERT(varchar, Betrag) + ' ' + Waehrung As Betrag, VZ1 + '" & vbCrLf & "' + VZ2 As 'Verwendungszweck 1/2',  VZ3 + '" & vbCrLf & "' + VZ4 As 'Verwendungszweck 3/4', VZ5 + '" & vbCrLf & "' + VZ6 As 'Verwendungszweck 5/6',  VerbuchenMit_RNr + ' - ' + VerbuchenMit_KdNr + '" & vbCrLf & "' + CONVERT(varchar,Datename(dd, RechDatum)) + '.' + CONVERT(varchar,Datepart(mm, RechDatum)) + '.' + CONVERT(varchar,Datename(yyyy, RechDatum)) AS 'Rech. Nummer/Datum', CONVERT(nvarchar, OpBetrag) + ' ' + RechWaehrung + '" & vbCrLf & "' + CONVERT(nvarchar, RechBetrag) + ' ' + RechWaehrung As 'OP-/ Rechbetrag',  Buchen, Skonto, ID, OK, BewArt As Art, Genauigkeit, BuchDatum As Datum  FROM KassenbuchZuordnungen WHERE RechnerId='" & computerIDSql & "' ORDER BY ID")

            ' A height of 36 leaves room for the two lines built by the query, and the wrap modes
            ' below let those line breaks show inside the cells.
            grdImport.RowTemplate.Height = 36
            grdImport.DataSource = m_SqlReZuord.DataTable
            grdImport.Columns("Name/Datum").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("Betrag").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("Verwendungszweck 1/2").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("Verwendungszweck 3/4").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("Verwendungszweck 5/6").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("Rech. Nummer/Datum").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            grdImport.Columns("OP-/ Rechbetrag").DefaultCellStyle.WrapMode = DataGridViewTriState.True

            grdImport.Columns("Betrag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' ID and OK stay in the bound table for code that works with the rows but are not
            ' shown to the user.
            grdImport.Columns("ID").Visible = False
            grdImport.Columns("OK").Visible = False

            ' Everything is locked first and then only Buchen and Skonto are reopened, so these
            ' two are the only editable cells; reversing the order would lock them again.
            grdImport.SetColumnsReadOnly()
            grdImport.Columns("Buchen").ReadOnly = False
            grdImport.Columns("Skonto").ReadOnly = False
        End If
       
    End Sub

    ''' <summary>
    ''' Shows the parsed file as it is, for checking the profile; nothing is written to the
    ''' database. The empty-grid label is hidden whenever a table was built, even one without rows.
    ''' </summary>
    Private Sub DateiShowVorschau()
        Dim dataTable As DataTable = GenerateDataTableFromFile()

        If dataTable IsNot Nothing Then
            lblGrdVorschauLeer.Visible = False
            grdVorschau.DataSource = dataTable
            grdVorschau.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        End If
    End Sub

    
    ''' <summary>
    ''' Returns Nothing when no file lines are loaded. Otherwise it returns a table with one row per
    ''' data line whose amount is non-zero, which may have no rows at all. Profile positions use -1
    ''' for "not configured", and in the delimited mode column numbers count from 1.
    ''' </summary>
    Private Function GenerateDataTableFromFile() As DataTable
        Dim kontoProfil As KontoProfil = GetKontoProfil()

        Dim ersteZeile As Boolean = True
        Dim dataZeile As DataRow

        Dim dataTable As New DataTable()

        Dim vorzeichen As String

        Dim dbl1 As Double = 0
        Dim dbl2 As Double = 0

        Dim betragSoll As String
        Dim betragHaben As String

        Dim betrag As String
        Dim betragD As Double

        Dim buchDatum As String

        Dim vorzeichenNummer As Integer

        Dim letzteZeile As Boolean = False

        If m_FileZeilen Is Nothing Then Return Nothing

        dataTable.Columns.Add("Name", GetType(String))
        dataTable.Columns.Add("Betrag", GetType(Double))
        dataTable.Columns.Add("Währung", GetType(String))
        dataTable.Columns.Add("Verwendungszweck1", GetType(String))
        dataTable.Columns.Add("Verwendungszweck2", GetType(String))
        dataTable.Columns.Add("Verwendungszweck3", GetType(String))
        dataTable.Columns.Add("Verwendungszweck4", GetType(String))
        dataTable.Columns.Add("Verwendungszweck5", GetType(String))
        dataTable.Columns.Add("Verwendungszweck6", GetType(String))
        ' BuchDatum stays text: the fixed-position branch stores the profile's formatted date, the
        ' delimited branch the raw field.
        dataTable.Columns.Add("BuchDatum", GetType(String))

        Dim zeileNr As Integer
        Dim zeilenGesamtAnzahl As Integer

        zeilenGesamtAnzahl = m_FileZeilen.Length
        zeileNr = 1

        ' je Zeile in Datei
        For Each zeilenString As String In m_FileZeilen
            ' Counting lines lets the last line be recognised so a summary line can be skipped,
            ' just as ersteZeile marks a title line; a file of one line with both flags set yields
            ' no rows.
            If zeileNr = zeilenGesamtAnzahl Then letzteZeile = True

            ' Wenn erste Zeile Titel und erste Zeile oder letzte Zeile Summen und letzte Zeile
            If (kontoProfil.ErsteZeileTitel AndAlso ersteZeile) OrElse (letzteZeile AndAlso kontoProfil.LetzteZeileSummen) Then
            Else
                dataZeile = dataTable.NewRow

                ' Fixed-position mode: every field is cut out of the line by a from/to character
                ' range taken from the profile.
                If kontoProfil.SpaltenVonBisStelle Then
                    dataZeile("Name") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteAbsenderEmpf_VonStelle, kontoProfil.SpalteAbsenderEmpf_BisStelle)


                    ' The amount source is chosen by priority: a sign column plus an amount
                    ' column, else separate debit and credit columns, else a plain amount column,
                    ' else 0. A range counts only when neither end is -1 and the end is not before
                    ' the start.
                    If kontoProfil.SpalteVorzeichen_VonStelle <> -1 AndAlso kontoProfil.SpalteVorzeichen_BisStelle <> -1 AndAlso kontoProfil.SpalteVorzeichen_BisStelle >= kontoProfil.SpalteVorzeichen_VonStelle AndAlso kontoProfil.SpalteBetrag_VonStelle <> -1 AndAlso kontoProfil.SpalteBetrag_BisStelle <> -1 AndAlso kontoProfil.SpalteBetrag_BisStelle >= kontoProfil.SpalteBetrag_VonStelle Then

                        vorzeichen = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVorzeichen_VonStelle, kontoProfil.SpalteVorzeichen_BisStelle)
                        betrag = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteBetrag_VonStelle, kontoProfil.SpalteBetrag_BisStelle)
                        betragD = kontoProfil.GetBetragFormatted(betrag)

                        ' Numbered signs: when the profile maps codes to signs and the field holds
                        ' a non-zero number, the code is translated through
                        ' KontoProfilVorzeichenNummern before the sign check.
                        If kontoProfil.VorzeichenNachNummern AndAlso
                        UtilInt.NZ(vorzeichen) <> 0 AndAlso kontoProfil.KontoProfilVorzeichenNummern.Count > 0 Then
                            vorzeichenNummer = UtilInt.NZ(vorzeichen)

                            ' An unknown code leaves vorzeichen as the raw number text, which then
                            ' goes through the same sign check below as any other value.
                            Try
                                vorzeichen = kontoProfil.KontoProfilVorzeichenNummern.Item(vorzeichenNummer).Vorzeichen
                            Catch ex As KeyNotFoundException
                                dataZeile("Betrag") = 0
                            End Try


                            ' Plus or H gives a positive amount, minus or S a negative one,
                            ' anything else 0. Abs discards any sign in the amount text, so only
                            ' the sign field decides: a parsed 12.5 with sign S becomes -12.5, and
                            ' with sign H it becomes 12.5.
                            If vorzeichen = "+" OrElse
                            vorzeichen.ToUpper = "H" Then
                                dataZeile("Betrag") = Math.Abs(betragD)
                            ElseIf vorzeichen = "-" OrElse
                            vorzeichen.ToUpper = "S" Then
                                dataZeile("Betrag") = Math.Abs(betragD) * -1
                            Else
                                dataZeile("Betrag") = 0
                            End If
                        Else
                            ' The same sign rule, applied directly to the sign field when no
                            ' number mapping is used.
                            If vorzeichen = "+" OrElse
                            vorzeichen.ToUpper = "H" Then
                                dataZeile("Betrag") = Math.Abs(betragD)
                            ElseIf vorzeichen = "-" OrElse
                            vorzeichen.ToUpper = "S" Then
                                dataZeile("Betrag") = Math.Abs(betragD) * -1
                            Else
                                dataZeile("Betrag") = 0
                            End If
                        End If

                    ElseIf kontoProfil.SpalteSoll_VonStelle <> -1 AndAlso kontoProfil.SpalteSoll_BisStelle <> -1 AndAlso kontoProfil.SpalteSoll_BisStelle >= kontoProfil.SpalteSoll_VonStelle AndAlso kontoProfil.SpalteHaben_VonStelle <> -1 AndAlso kontoProfil.SpalteHaben_BisStelle <> -1 AndAlso kontoProfil.SpalteHaben_BisStelle >= kontoProfil.SpalteHaben_VonStelle Then
                        betragSoll = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteSoll_VonStelle, kontoProfil.SpalteSoll_BisStelle)
                        betragHaben = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteHaben_VonStelle, kontoProfil.SpalteHaben_BisStelle)

                        dbl1 = kontoProfil.GetBetragFormatted(betragSoll)
                        dbl2 = kontoProfil.GetBetragFormatted(betragHaben)

                        ' Debit wins: a positive Soll value gives a negative amount even if Haben
                        ' is also filled; otherwise a positive Haben value is taken as positive.
                        ' Example: Soll 0 and Haben 30 give 30, Soll 20 and Haben 30 give -20, and
                        ' both zero or negative give 0.
                        If dbl1 > 0 Then
                            dataZeile("Betrag") = Math.Abs(dbl1) * -1
                        ElseIf dbl2 > 0 Then
                            dataZeile("Betrag") = Math.Abs(dbl2)
                        Else
                            dataZeile("Betrag") = 0
                        End If
                    ElseIf kontoProfil.SpalteBetrag_VonStelle <> -1 AndAlso kontoProfil.SpalteBetrag_BisStelle <> -1 AndAlso kontoProfil.SpalteBetrag_BisStelle >= kontoProfil.SpalteBetrag_VonStelle Then
                        betrag = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteBetrag_VonStelle, kontoProfil.SpalteBetrag_BisStelle)

                        betragD = kontoProfil.GetBetragFormatted(betrag)
                        ' A single amount column keeps whatever sign GetBetragFormatted yields.
                        dataZeile("Betrag") = betragD
                    Else
                        dataZeile("Betrag") = 0
                    End If

                    ' With a fixed currency, the profile's code is used for every row instead of
                    ' reading a field.
                    If kontoProfil.FesteWährung Then
                        dataZeile("Währung") = kontoProfil.FesteWährungWKZ
                    Else
                        dataZeile("Währung") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteWährung_VonStelle, kontoProfil.SpalteWährung_BisStelle)
                    End If

                    dataZeile("Verwendungszweck1") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ1_VonStelle, kontoProfil.SpalteVZ1_BisStelle)
                    dataZeile("Verwendungszweck2") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ2_VonStelle, kontoProfil.SpalteVZ2_BisStelle)
                    dataZeile("Verwendungszweck3") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ3_VonStelle, kontoProfil.SpalteVZ3_BisStelle)
                    dataZeile("Verwendungszweck4") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ4_VonStelle, kontoProfil.SpalteVZ4_BisStelle)
                    dataZeile("Verwendungszweck5") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ5_VonStelle, kontoProfil.SpalteVZ5_BisStelle)
                    dataZeile("Verwendungszweck6") = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteVZ6_VonStelle, kontoProfil.SpalteVZ6_BisStelle)

                    buchDatum = kontoProfil.GetValueVonBisStelle(zeilenString, kontoProfil.SpalteBuchdatum_VonStelle, kontoProfil.SpalteBuchdatum_BisStelle)
                    ' The date is normalised by the profile here; the delimited branch stores it
                    ' unchanged.
                    dataZeile("BuchDatum") = kontoProfil.GetDatumFormatted(buchDatum)
                Else
                    ' Every occurrence of the enclosing character is removed before the split, so
                    ' a separator inside an enclosed field also splits that field. Only the first
                    ' character of Trennzeichen serves as the separator.
                    If UtilString.IsStringLeer(kontoProfil.Umschlusszeichen) = False Then
                        zeilenString = zeilenString.Replace(kontoProfil.Umschlusszeichen, "")
                    End If

                    ' Zeile splitten
                    Dim arr() As String = zeilenString.Split(CChar(kontoProfil.Trennzeichen))

                    ' Column numbers are 1-based, hence the index minus one. A field is read only
                    ' when it is configured and within the split result; otherwise the cell stays
                    ' DBNull. Example: SpalteAbsenderEmpf 3 reads arr(2) and needs at least 3
                    ' fields.
                    If kontoProfil.SpalteAbsenderEmpf <> -1 AndAlso kontoProfil.SpalteAbsenderEmpf <= arr.Count Then
                        dataZeile("Name") = UtilString.NZ(arr(kontoProfil.SpalteAbsenderEmpf - 1))

                    End If

                    If kontoProfil.SpalteWährung <> -1 AndAlso kontoProfil.SpalteWährung <= arr.Count Then
                        dataZeile("Währung") = UtilString.NZ(arr(kontoProfil.SpalteWährung - 1))
                    End If

                    If kontoProfil.SpalteVZ1 <> -1 AndAlso kontoProfil.SpalteVZ1 <= arr.Count Then
                        dataZeile("Verwendungszweck1") = UtilString.NZ(arr(kontoProfil.SpalteVZ1 - 1))
                    End If
                    If kontoProfil.SpalteVZ2 <> -1 AndAlso kontoProfil.SpalteVZ2 <= arr.Count Then
                        dataZeile("Verwendungszweck2") = UtilString.NZ(arr(kontoProfil.SpalteVZ2 - 1))
                    End If
                    If kontoProfil.SpalteVZ3 <> -1 AndAlso kontoProfil.SpalteVZ3 <= arr.Count Then
                        dataZeile("Verwendungszweck3") = UtilString.NZ(arr(kontoProfil.SpalteVZ3 - 1))
                    End If
                    If kontoProfil.SpalteVZ4 <> -1 AndAlso kontoProfil.SpalteVZ4 <= arr.Count Then
                        dataZeile("Verwendungszweck4") = UtilString.NZ(arr(kontoProfil.SpalteVZ4 - 1))
                    End If
                    If kontoProfil.SpalteVZ5 <> -1 AndAlso kontoProfil.SpalteVZ5 <= arr.Count Then
                        dataZeile("Verwendungszweck5") = UtilString.NZ(arr(kontoProfil.SpalteVZ5 - 1))
                    End If
                    If kontoProfil.SpalteVZ6 <> -1 AndAlso kontoProfil.SpalteVZ6 <= arr.Count Then
                        dataZeile("Verwendungszweck6") = UtilString.NZ(arr(kontoProfil.SpalteVZ6 - 1))
                    End If
                    If kontoProfil.SpalteBuchdatum <> -1 AndAlso kontoProfil.SpalteBuchdatum <= arr.Count Then
                        dataZeile("BuchDatum") = UtilString.NZ(arr(kontoProfil.SpalteBuchdatum - 1))
                    End If

                    ' This uses the same amount priority and sign rule as the fixed-position
                    ' branch. Amounts are parsed with PunktErsetzen and UtilDouble.NZ instead of
                    ' the profile's formatter, and no numbered sign mapping is applied.
                    If kontoProfil.SpalteVorzeichen <> -1 AndAlso kontoProfil.SpalteVorzeichen <= arr.Count AndAlso kontoProfil.SpalteBetrag <> -1 AndAlso kontoProfil.SpalteBetrag <= arr.Count Then
                        vorzeichen = UtilString.NZ(arr(kontoProfil.SpalteVorzeichen - 1))
                        If vorzeichen = "+" OrElse
                            vorzeichen.ToUpper = "H" Then
                            dataZeile("Betrag") = Math.Abs(UtilDouble.NZ(UtilString.PunktErsetzen(arr(kontoProfil.SpalteBetrag - 1))))
                        ElseIf vorzeichen = "-" OrElse
                            vorzeichen.ToUpper = "S" Then
                            dataZeile("Betrag") = Math.Abs(UtilDouble.NZ(UtilString.PunktErsetzen(arr(kontoProfil.SpalteBetrag - 1)))) * -1
                        Else
                            dataZeile("Betrag") = 0
                        End If
                    ElseIf kontoProfil.SpalteSoll <> -1 AndAlso kontoProfil.SpalteSoll <= arr.Count AndAlso kontoProfil.SpalteHaben <> -1 AndAlso kontoProfil.SpalteHaben <= arr.Count Then
                        dbl1 = UtilDouble.NZ(UtilString.PunktErsetzen(arr(kontoProfil.SpalteSoll - 1)))
                        dbl2 = UtilDouble.NZ(UtilString.PunktErsetzen(arr(kontoProfil.SpalteHaben - 1)))

                        If dbl1 > 0 Then
                            dataZeile("Betrag") = Math.Abs(dbl1) * -1
                        ElseIf dbl2 > 0 Then
                            dataZeile("Betrag") = Math.Abs(dbl2)
                        Else
                            dataZeile("Betrag") = 0
                        End If
                    ElseIf kontoProfil.SpalteBetrag <> -1 AndAlso kontoProfil.SpalteBetrag <= arr.Count Then
                        dataZeile("Betrag") = UtilDouble.NZ(UtilString.PunktErsetzen(arr(kontoProfil.SpalteBetrag - 1)))
                    Else
                        dataZeile("Betrag") = 0
                    End If
                End If

                ' A row is kept only when its amount, converted by UtilInt.NZ, is non-zero. Lines
                ' without a usable amount, and lines that get 0 from an unrecognised sign,
                ' therefore never reach the preview or the import.
                If UtilInt.NZ(dataZeile("Betrag")) <> 0 Then
                    dataTable.Rows.Add(dataZeile)
                End If
            End If

            ' Cleared after every line, skipped ones included, so only the first physical line can
            ' count as a title.
            ersteZeile = False

            zeileNr += 1
        Next

        Return dataTable
    End Function

End Class
