' Books cash-book assignment rows into account vouchers and lets the user assign, split and export
' those rows from a grid. KassenbuchBuchen reads this computer's KassenbuchZuordnungen rows in
' date order. It turns each row into a KontoBeleg, picks the direction and counter-account from
' BewArt, and creates the voucher unless it is already booked. CheckIdentischeBuchung numbers
' repeated identical entries within one run. The popup handlers store the chosen debtor or
' creditor invoice into the selected row, refresh the grid through DateiShowImport and restore the
' scroll position and selection.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Kreditoren
Imports Quatero.Debitoren
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Kontoueberwachung.Datenzugriff
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls

Partial Public Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm


    ''' <summary>
    ''' Builds one voucher per assignment row, all in the cash-book account and current booking
    ''' month. CountBuchungen only counts vouchers actually created, so rows that BereitsGebucht
    ''' reports as already booked are skipped but still listed in Belege.
    ''' </summary>
    Private Sub KassenbuchBuchen()

        Dim KontoProfil As KontoProfil = GetKontoProfil()

        Dim Belege As New List(Of KontoBeleg)
        Dim NewBeleg As KontoBeleg
        Dim CountBuchungen As Integer

        ' Full VAT rate, applied only to rows that end up in the Sonstiges branch.
        Dim MwstVoll As Double = Basis.App.Globals.MwstVollSatz

        Dim Kreditor As Kreditor
        Dim Debitor As Debitor

        Dim Skonto As Double
        Dim Betrag As Double
        Dim VZ1 As String
        Dim VZ2 As String
        Dim Buchen As Boolean
        Dim BewArt As String

        Dim sql As String
        Dim dataTable As DataTable

        Dim Konto As New Konto(KontoProfil.KassenbuchKontoNr)

        ' Only rows tagged with this computer's id are read, with quotes doubled for the SQL
        ' literal. Ordering by BuchDatum fixes the order in which identical entries get their Teil
        ' numbers.
        sql = "SELECT * FROM KassenbuchZuordnungen WHERE RechnerId='" & Replace(KontoüConnect.SqlConnector.GetSqlComputerId(), "'", "''") & "' ORDER BY BuchDatum"

        dataTable = KontoüConnect.SqlConnector.GetData(sql)

        ' The bank account's name is read here only to label the cash-book account, and it appears
        ' in the closing message.
        Dim bankKonto As New Bankkonto(Konto.ID)
        bankKonto.Nachlesen()

        Konto.Kontoname = bankKonto.Kontoname
        ' The booking month is fetched once, so every voucher in this run shares it.
        Konto.BuchungsMonat = Konto.GetAktBuchungsMonat()


        For Each row As DataRow In dataTable.Rows

            Betrag = UtilDouble.NZ(row("Betrag"))
            VZ1 = UtilString.NZ(row("VZ1"))
            VZ2 = UtilString.NZ(row("VZ2"))
            Buchen = UtilBool.NZ(row("Buchen"))
            ' Discount is the gap between open amount and paid amount, ignoring signs. For
            ' example, OPBetrag 100 and Betrag -98 give Skonto 2.
            If UtilBool.NZ(row("Skonto")) = True Then
                Skonto = Math.Abs(UtilDouble.NZ(row("OPBetrag"))) - Math.Abs(Betrag)
            Else
                Skonto = 0
            End If
            BewArt = UtilString.NZ(row("BewArt"))

            NewBeleg = New KontoBeleg()

            NewBeleg.BelegNr = Konto.GetNextBelegNr()
            NewBeleg.BelegDatum = UtilDate.NZ(row("BuchDatum"))
            NewBeleg.BuchungsMonat = Konto.BuchungsMonat
            NewBeleg.KontoNr = Konto.ID

            ' Only rows flagged Buchen carry an invoice link. Other rows are forced to Sonstiges,
            ' so they reach Case Else with no invoice and no supplier number.
            If Buchen = True Then

                NewBeleg.RechNr = UtilString.NZ(row("VerbuchenMit_RNr"))
                NewBeleg.LiefNr = UtilInt.NZ(row("VerbuchenMit_KdNr"))

            Else

                NewBeleg.RechNr = ""
                NewBeleg.LiefNr = 0
                BewArt = "Sonstiges"
            End If

            ' For linked rows the sign of Betrag is ignored and the type sets the direction.
            ' Kreditor and DebitorGs pay out; KreditorGs and Debitor pay in.
            Select Case BewArt

                Case "Kreditor"

                    Kreditor = New Kreditor(NewBeleg.RechNr, NewBeleg.LiefNr)
                    Kreditor.Nachlesen()
                    NewBeleg.Auszahlung = Math.Abs(Betrag)
                    ' Counter-account is the creditor's FiBu account, or the supplier number when
                    ' that account is empty.
                    NewBeleg.Gegenkonto = IIf(UtilString.IsStringLeer(Kreditor.FiBuKonto), Kreditor.LiefNr, Kreditor.FiBuKonto)
                    NewBeleg.KST1 = Kreditor.KST
                    NewBeleg.UST = Kreditor.UST
                    NewBeleg.Skonto = Skonto
                    NewBeleg.Verwendungszweck = Buchungstext.GetKreditorBuchungsText(Kreditor)

                    ' Runs before BereitsGebucht, so the check sees the voucher with any Teil
                    ' prefix already applied.
                    CheckIdentischeBuchung(NewBeleg, Belege)

                    If NewBeleg.BereitsGebucht() = False Then
                        NewBeleg.Anlegen()
                        NewBeleg.KreditorVerknüpfungEintragen(Kreditor.RechNr, Kreditor.LiefNr)
                        CountBuchungen += 1
                    End If

                Case "KreditorGs"

                    Kreditor = New Kreditor(NewBeleg.RechNr, NewBeleg.LiefNr)
                    Kreditor.Nachlesen()
                    NewBeleg.Einzahlung = Math.Abs(Betrag)
                    NewBeleg.Gegenkonto = IIf(UtilString.IsStringLeer(Kreditor.FiBuKonto), Kreditor.LiefNr, Kreditor.FiBuKonto)
                    NewBeleg.KST1 = Kreditor.KST
                    NewBeleg.UST = Kreditor.UST
                    NewBeleg.Skonto = Skonto
                    NewBeleg.Verwendungszweck = Buchungstext.GetKreditorBuchungsText(Kreditor)

                    CheckIdentischeBuchung(NewBeleg, Belege)

                    If NewBeleg.BereitsGebucht() = False Then
                        NewBeleg.Anlegen()
                        NewBeleg.KreditorVerknüpfungEintragen(Kreditor.RechNr, Kreditor.LiefNr)
                        CountBuchungen += 1
                    End If

                Case "Debitor"

                    Debitor = New Debitor(NewBeleg.RechNr)
                    Debitor.Nachlesen()
                    NewBeleg.Einzahlung = Math.Abs(Betrag)
                    ' Counter-account falls back to the customer number when the debtor has no
                    ' FiBu account.
                    NewBeleg.Gegenkonto = IIf(UtilString.IsStringLeer(Debitor.FiBuKonto), Debitor.KdNr, Debitor.FiBuKonto)
                    NewBeleg.KST1 = Debitor.KST
                    NewBeleg.UST = Debitor.MwSt
                    NewBeleg.Skonto = Skonto
                    NewBeleg.Verwendungszweck = Buchungstext.GetDebitorBuchungsText(Debitor)

                    CheckIdentischeBuchung(NewBeleg, Belege)

                    If NewBeleg.BereitsGebucht() = False Then
                        NewBeleg.Anlegen()
                        NewBeleg.DebitorVerknüpfungEintragen(Debitor.RechNr)
                        CountBuchungen += 1
                    End If

                Case "DebitorGs"

                    Debitor = New Debitor(NewBeleg.RechNr)
                    Debitor.Nachlesen()
                    NewBeleg.Auszahlung = Math.Abs(Betrag)
                    NewBeleg.Gegenkonto = IIf(UtilString.IsStringLeer(Debitor.FiBuKonto), Debitor.KdNr, Debitor.FiBuKonto)
                    NewBeleg.KST1 = Debitor.KST
                    NewBeleg.UST = Debitor.MwSt
                    NewBeleg.Skonto = Skonto
                    NewBeleg.Verwendungszweck = Buchungstext.GetDebitorBuchungsText(Debitor)

                    CheckIdentischeBuchung(NewBeleg, Belege)

                    If NewBeleg.BereitsGebucht() = False Then
                        NewBeleg.Anlegen()
                        NewBeleg.DebitorVerknüpfungEintragen(Debitor.RechNr)
                        CountBuchungen += 1
                    End If

                ' Unlinked rows take their direction from the sign. A Betrag of 0 goes to the
                ' Einzahlung branch, and the text joins VZ1 and VZ2, cut to 100 characters.
                Case Else

                    ' Auszahlung auf Sonstigem Konto
                    If Betrag < 0 Then
                        NewBeleg.Auszahlung = Math.Abs(Betrag)
                        NewBeleg.Gegenkonto = ""
                        NewBeleg.UST = MwstVoll
                        NewBeleg.Verwendungszweck = UtilString.Left(VZ1 & " - " & VZ2, 100)

                        CheckIdentischeBuchung(NewBeleg, Belege)

                        If NewBeleg.BereitsGebucht() = False Then
                            NewBeleg.Anlegen()
                            CountBuchungen += 1
                        End If

                        ' Einzahlung auf Sonstigem Konto
                    Else
                        NewBeleg.Einzahlung = Math.Abs(Betrag)
                        NewBeleg.Gegenkonto = ""
                        NewBeleg.UST = MwstVoll
                        NewBeleg.Verwendungszweck = UtilString.Left(VZ1 & " - " & VZ2, 100)

                        CheckIdentischeBuchung(NewBeleg, Belege)

                        If NewBeleg.BereitsGebucht() = False Then
                            NewBeleg.Anlegen()
                            CountBuchungen += 1
                        End If

                    End If
            End Select

            ' Every voucher is added, booked or not, so later rows are compared against all
            ' earlier rows of this run.
            Belege.Add(NewBeleg)

        Next

        MsgBox("Es wurde(n) " & CountBuchungen & " Buchung(en) auf dem Konto " & Konto.Kontoname & " im Buchungsmonat " & MonthName(Konto.BuchungsMonat.Month) & " " & Konto.BuchungsMonat.Year & " eingetragen.", MsgBoxStyle.Information, "Buchung(en) erfolgreich!")

    End Sub

    ''' <summary>
    ''' Counts earlier vouchers in Belege with the same date, in/out amounts and
    ''' VerwendungszweckOriginal. If there are n matches, it prefixes "Teil n+1 - ". For example,
    ''' the third identical row finds 2 matches and becomes "Teil 3 - …", cut to 100 characters.
    ''' Belege never holds the current voucher because it is added afterwards.
    ''' </summary>
    Private Sub CheckIdentischeBuchung(ByVal AktBeleg As KontoBeleg, ByVal Belege As List(Of KontoBeleg))
        Dim anzIdent As Integer
        Dim resBelege As IEnumerable(Of KontoBeleg) = Belege.Where(Function(b) ( _
                                                                             b.BelegDatum.Equals(AktBeleg.BelegDatum) _
                                                                   AndAlso   b.Einzahlung.Equals(AktBeleg.Einzahlung) _
                                                                   AndAlso   b.Auszahlung.Equals(AktBeleg.Auszahlung) _
                                                                   AndAlso   b.VerwendungszweckOriginal.Equals(AktBeleg.VerwendungszweckOriginal)))

        ' The Select is an identity projection, so this is just the number of matches.
        anzIdent = resBelege.Select(Function(b) b).Count()

        If anzIdent > 0 Then
            AktBeleg.Verwendungszweck = UtilString.Left(String.Format("Teil {0} - {1}", anzIdent + 1, AktBeleg.Verwendungszweck), 100)
        End If


    End Sub


#Region "ToolBarClicks"

    ''' <summary>
    ''' Returns False and shows a hint when the import grid has no rows, otherwise True.
    ''' </summary>
    Private Function CheckDateiEngelesen() As Boolean

        If grdImport.Rows.Count <= 0 Then
            MsgBox("Sie müssen erst eine neue Datei einlesen!", MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End If
        Return True
    End Function


    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

        ' Export needs loaded assignment data. A missing query object, a missing table or zero
        ' rows each stop here with a hint.
        If m_SqlReZuord Is Nothing OrElse m_SqlReZuord.DataTable Is Nothing OrElse m_SqlReZuord.DataTable.Rows.Count <= 0 Then
            MsgBox("Keine Datensätze!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        Dim excel As New ExcelCon
        Dim res As Boolean

        ' Export only runs if CheckExcel succeeds. Columns hidden in grdImport are left out of the
        ' workbook by name.
        res = excel.CheckExcel()
        If res Then
            excel.InvisibleColsColl = grdImport.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
            excel.NewWorkbook(Nothing)
            excel.Export(m_SqlReZuord.DataTable, True)
            excel.Show()
        End If
    End Sub
#End Region

#Region "Popup-Clicks"

    ''' <summary>
    ''' Links the selected grid row to a debtor invoice chosen in a search dialog. When the search
    ''' returns Nothing, nothing changes.
    ''' </summary>
    Protected Sub popUp_DebitorZuordnen_Click(ByVal sender As Object, ByVal e As EventArgs)


        Dim Debitor As Debitor = Debitor.Suchen("", DebiRechArt.Alle)

        If Debitor Is Nothing Then
            Exit Sub
        End If

        If grdImport.SelectedRows.Count > 0 AndAlso Not m_SqlReZuord Is Nothing Then

            ' Pending grid edits are stored first so they are not lost when the row is updated and
            ' the grid is redrawn.
            Speichern_GrdZuordnung()

            ' Scroll position and selected index are captured before the refresh so they can be
            ' restored after it.
            Dim firstDisplayRow As Integer = grdImport.FirstDisplayedScrollingRowIndex
            Dim selectedRow As Integer = grdImport.SelectedRows(0).Index


            Dim BewArt As String

            ' Credit notes get the Gs variant, which KassenbuchBuchen books in the opposite
            ' direction.
            If Debitor.IsGutschrift Then
                BewArt = "DebitorGs"
            Else
                BewArt = "Debitor"
            End If

            ' Updates the row by its ID. Buchen True makes KassenbuchBuchen use the invoice link,
            ' and Skonto is reset to False. OPBetrag is stored as the base for a later discount
            ' calculation if Skonto is set again.
            Dim updCmd As New SqlShortUpdate("KassenbuchZuordnungen", "ID=" & UtilInt.NZ(grdImport.SelectedRows(0).Cells("ID").Value))
            updCmd.AddFeldWithValue("Buchen", True)
            updCmd.AddFeldWithValue("Skonto", False)
            updCmd.AddFeldWithValue("OK", True)
            updCmd.AddFeldWithValue("VerbuchenMit_RNr", Debitor.RechNr)
            updCmd.AddFeldWithValue("VerbuchenMit_KdNr", Debitor.KdNr)
            updCmd.AddFeldWithValue("RechDatum", Debitor.RechDatum)
            updCmd.AddFeldWithValue("RechBetrag", Debitor.GetRechBetrag())
            updCmd.AddFeldWithValue("RechWaehrung", Waehrung.GetHauswaehrung().WKZ)
            updCmd.AddFeldWithValue("OPBetrag", Debitor.GetOPBetrag())
            updCmd.AddFeldWithValue("BewArt", BewArt)

            updCmd.Execute()

            DateiShowImport(False)

            ' Selection is only restored if the refreshed grid still has that row index.
            If grdImport.Rows.Count > selectedRow Then
                grdImport.FirstDisplayedScrollingRowIndex = firstDisplayRow
                grdImport.SelectRow(selectedRow)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the debtor assignment, for creditor invoices.
    ''' </summary>
    Protected Sub popUp_KreditorZuordnen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim Kreditor As Kreditor = Kreditor.Suchen("", KrediRechArt.Alle)

        If Kreditor Is Nothing Then
            Exit Sub
        End If

        If grdImport.SelectedRows.Count > 0 AndAlso Not m_SqlReZuord Is Nothing Then

            Speichern_GrdZuordnung()

            Dim firstDisplayRow As Integer = grdImport.FirstDisplayedScrollingRowIndex
            Dim selectedRow As Integer = grdImport.SelectedRows(0).Index


            Dim BewArt As String

            If Kreditor.IsGutschrift Then
                BewArt = "KreditorGs"
            Else
                BewArt = "Kreditor"
            End If

            Dim updCmd As New SqlShortUpdate("KassenbuchZuordnungen", "ID=" & UtilInt.NZ(grdImport.SelectedRows(0).Cells("ID").Value))
            updCmd.AddFeldWithValue("Buchen", True)
            updCmd.AddFeldWithValue("Skonto", False)
            updCmd.AddFeldWithValue("OK", True)
            updCmd.AddFeldWithValue("VerbuchenMit_RNr", Kreditor.RechNr)
            ' The supplier number goes into VerbuchenMit_KdNr, which KassenbuchBuchen reads back
            ' as LiefNr.
            updCmd.AddFeldWithValue("VerbuchenMit_KdNr", Kreditor.LiefNr)
            updCmd.AddFeldWithValue("RechDatum", Kreditor.RechDatum)
            updCmd.AddFeldWithValue("RechBetrag", Kreditor.GetRechBetrag())
            updCmd.AddFeldWithValue("RechWaehrung", Waehrung.GetHauswaehrung().WKZ)
            updCmd.AddFeldWithValue("OPBetrag", Kreditor.GetOPBetrag())
            updCmd.AddFeldWithValue("BewArt", BewArt)

            updCmd.Execute()

            DateiShowImport(False)

            If grdImport.Rows.Count > selectedRow Then
                grdImport.FirstDisplayedScrollingRowIndex = firstDisplayRow
                grdImport.SelectRow(selectedRow)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the split dialog for the selected row's ID. Only an OK result saves the grid,
    ''' refreshes it and restores the scroll position and selection.
    ''' </summary>
    Protected Sub popUp_BuchungSplitten_Click(ByVal sender As Object, ByVal e As EventArgs)


        If grdImport.SelectedRows.Count > 0 Then

            Dim nuewForm As New KontoüberwKontoBewSplitt(UtilInt.NZ(grdImport.SelectedRows(0).Cells("ID").Value))


            Dim res As DialogResult

            res = nuewForm.ShowDialog()

            If res = DialogResult.OK Then

                Speichern_GrdZuordnung()

                Dim firstDisplayRow As Integer = grdImport.FirstDisplayedScrollingRowIndex
                Dim selectedRow As Integer = grdImport.SelectedRows(0).Index


                DateiShowImport(False)

                grdImport.FirstDisplayedScrollingRowIndex = firstDisplayRow
                grdImport.SelectRow(selectedRow)
            End If
        End If

    End Sub

#End Region


End Class
