' Builds the data for a List & Label list report of cash-register payouts per bookkeeping account,
' over a range of registers and a range of dates. GetDataSet and GetDesignDataSet both go through
' AusgabenBerechnenOK. It reads the accounts from Ausgaben_Texte, gets each account's total from
' AbschlussSummenNeu, and adds one row per accepted total with its VAT type and rate. It also
' hands the ranges and company data to the report as variables and chooses the printer for the
' project file. AbschlussSummenNeu builds its SQL from a base sum, a register or cashier filter,
' and a condition picked by the Art key, then adds up one result per register. Option Compare Text
' makes every string comparison here case-insensitive, including Select Case Art and the
' "Ausgabe_" prefix test.
Option Compare Text

Imports Quatero.Basis.Datentypen

''' <summary>
''' Print template whose whole state comes from the constructor and the Druckername property. A
''' dataset method can run only after both are set, because AusgabenBerechnenOK reads these fields
''' directly.
''' </summary>
Public Class clsKasseAusgabenDetailsDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' A blank value is filled in during AusgabenBerechnenOK and then stays set. Later calls on the
    ''' same instance therefore keep using that printer.
    ''' </summary>
    Property Druckername As String
    Private VonKasse As Integer
    Private BisKasse As Integer
    Private VonDatum As Date
    Private BisDatum As Date
    ''' <summary>
    ''' Replaced with a new DataSet on every call of AusgabenBerechnenOK and returned to the caller.
    ''' </summary>
    Private DS_Data As DataSet

    ''' <summary>
    ''' The ranges are kept as given. The base class gets a fixed identifier, report name, project
    ''' file path and a further number.
    ''' </summary>
    Public Sub New(VonKasse As Integer, BisKasse As Integer, VonDatum As Date, BisDatum As Date)
        MyBase.New(22004, "Kasse.AusgabeKontenDetails", "$Daten$Formular\KasseAusgabeKontenDetails.LST", 2)
        Me.VonKasse = VonKasse
        Me.BisKasse = BisKasse
        Me.VonDatum = VonDatum
        Me.BisDatum = BisDatum
    End Sub

    ''' <summary>
    ''' Design is False. When Ausgaben_Texte yields no accounts, this returns a DataSet with no
    ''' table and sets no report variables.
    ''' </summary>
    Public Overrides Function GetDataSet() As DataSet
        Return AusgabenBerechnenOK(False)
    End Function

    ''' <summary>
    ''' Design is True. When no accounts exist, this still gives the designer the table schema and
    ''' the report variables. When accounts exist, both flags take the same path.
    ''' </summary>
    Public Overrides Function GetDesignDataSet() As DataSet
        Return AusgabenBerechnenOK(True)
    End Function

    Private Function AusgabenBerechnenOK(Design As Boolean) As DataSet
        ' Only accounts with a FiBu_Konto that is neither empty nor null become candidate rows.
        Dim dt As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT Bezeichnung, FiBu_Konto,MwstKZ FROM Ausgaben_Texte WHERE FiBu_Konto <> '' AND Fibu_Konto is not null")
        Dim Summe As Double

        ' A failed query (Nothing) and an empty result are handled the same way.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            DS_Data = New DataSet("AusgabeKontenDetails")
            If (Design) Then
                ' Schema: Konto and KontoBezeichnung are String, MwstTyp is Integer, and MwstSatz
                ' and Betrag are Double. The sample literals only supply the types.
                DS_Data.Tables.Add("AusgabeKontenDetails_Table")
                With DS_Data.Tables(0)
                    .Columns.Add("Konto", "".GetType())
                    .Columns.Add("KontoBezeichnung", "".GetType())
                    .Columns.Add("MwstTyp", 100.GetType())
                    .Columns.Add("MwstSatz", 10.5.GetType())
                    .Columns.Add("Betrag", 10.5.GetType())
                End With

                'Übergeben des Variablen.
                ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.VonDatum", VonDatum)
                ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.BisDatum", BisDatum)
                ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.VonKasse", VonKasse)
                ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.BisKasse", BisKasse)
                ' Adds the company data from getFirmierung as report variables, next to the four
                ' range variables.
                ParentFormAusdrucke.InsertFirmenDatenAsVariables(Belletra.Basis.Variables.GlobalVar.getFirmierung())
            End If
            Return DS_Data
        Else
            ' Uses the same schema as the design branch, so the report's fields bind the same way
            ' in both cases.
            DS_Data = New DataSet("AusgabeKontenDetails")
            DS_Data.Tables.Add("AusgabeKontenDetails_Table")
            With DS_Data.Tables(0)
                .Columns.Add("Konto", "".GetType())
                .Columns.Add("KontoBezeichnung", "".GetType())
                .Columns.Add("MwstTyp", 100.GetType())
                .Columns.Add("MwstSatz", 10.5.GetType())
                .Columns.Add("Betrag", 10.5.GetType())
            End With


            For i As Integer = 0 To dt.Rows.Count - 1
                ' Art becomes "Ausgabe_" plus the account, so account 4900 gives "Ausgabe_4900"
                ' and is matched by the Case Else branch. KassenNr and Kassierer are 0. If
                ' VonKasse is nonzero the register range applies; if it is 0, the query filters on
                ' KassenNr = 0 and KassiererNummer = 0.
                Summe = AbschlussSummenNeu(0, "Ausgabe_" & UtilString.NZ(dt.Rows(i)("FiBu_Konto")), VonDatum, BisDatum, 0, VonKasse, BisKasse, False, "")


                ' A report row is added only when UtilDouble.NumLeer returns False for the sum.
                If Not UtilDouble.NumLeer(Summe) Then
                    Dim dr As DataRow = DS_Data.Tables(0).NewRow
                    dr("Konto") = UtilString.NZ(dt.Rows(i)("FiBu_Konto"))
                    dr("KontoBezeichnung") = UtilString.NZ(dt.Rows(i)("Bezeichnung"))

                    ' A null MwstKZ is treated like codes 2 and 7: half rate, type 2.
                    If IsDBNull(dt.Rows(i)("MwstKZ")) Then
                        dr("MwstSatz") = Belletra.Basis.Variables.GlobalVar.Mwst_Halb * 100
                        dr("MwstTyp") = 2
                    Else
                        ' The rate is the global value times 100, so a Mwst_Halb of 0.07 stores 7.
                        ' A code outside 0, 1, 2, 3, 7 and 19 matches no case and leaves MwstSatz
                        ' and MwstTyp as DBNull in the row.
                        Select Case dt.Rows(i)("MwstKZ")
                            Case 2, 7
                                dr("MwstSatz") = Belletra.Basis.Variables.GlobalVar.Mwst_Halb * 100
                                dr("MwstTyp") = 2
                            Case 1, 19
                                dr("MwstSatz") = Belletra.Basis.Variables.GlobalVar.Mwst_Voll * 100
                                dr("MwstTyp") = 1
                            Case 0, 3
                                dr("MwstSatz") = 0
                                dr("MwstTyp") = 0
                        End Select
                    End If


                    ' Betrag is the raw total from AbschlussSummenNeu for this account over the
                    ' given registers and dates.
                    dr("Betrag") = Summe
                    DS_Data.Tables(0).Rows.Add(dr)
                End If
            Next

            ' The real run passes the same variables as the design branch, so the report can show
            ' the ranges in both modes.
            ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.VonDatum", VonDatum)
            ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.BisDatum", BisDatum)
            ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.VonKasse", VonKasse)
            ParentFormAusdrucke.objLL.Variables.Add("Ausdruck.BisKasse", BisKasse)
            ParentFormAusdrucke.InsertFirmenDatenAsVariables(Belletra.Basis.Variables.GlobalVar.getFirmierung())

            ' Printer choice: the property if it is not blank, then KassenAbschlussDrucker, then
            ' the name in a new PrintDocument's PrinterSettings, which is the system default
            ' printer.
            If Trim(Druckername) = "" Then
                Druckername = Belletra.Basis.Variables.GlobalVar.KassenAbschlussDrucker
                If Trim(Druckername) = "" Then
                    Dim prdoc As New System.Drawing.Printing.PrintDocument
                    Druckername = prdoc.PrinterSettings.PrinterName
                End If
            End If
            ' Printer default files are looked up under the local path's FORMULAR folder. The
            ' chosen printer is then written into the list project's printer settings.
            ParentFormAusdrucke.objLL.Core.LlSetPrinterDefaultsDir(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
            ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ParentFormAusdrucke.ProgVars.GetDateinameAllgemein("$Daten$Formular\KasseAusgabeKontenDetails.lst"), -1, Druckername, 0)

            Return DS_Data

        End If

    End Function



    'Ermittelt die Summe der Kassenvorgänge
    Public Function AbschlussSummenNeu(ByVal KassenNr As Long, ByVal Art As String, ByVal VonDatum As Date, ByVal BisDatum As Date,
            ByVal Kassierer As Long, Optional ByVal VonKasse As Integer = 0, Optional ByVal BisKasse As Integer = 0,
            Optional ByVal SummenBerechnen As Boolean = False, Optional ByVal KostenStelle As String = "") As Double

        ' Builds the query in three steps: a base sum (optionally limited by KostenStelle), a
        ' register or cashier filter, and an Art-specific condition. The count cases replace the
        ' whole query instead. GROUP BY KassenNr is then added, and the per-register values are
        ' added together. KundenAnzahl is the only case that returns early, with a row count.
        Dim sql As String
        ' A KostenStelle also joins Artikel and Warengruppen and filters on
        ' Warengruppen.Kostenstelle. Single quotes in it are doubled.
        If Not KostenStelle = "" Then
            sql = "SELECT Sum([Menge]*[KassenVorgänge.vk]) AS SummeBetrag FROM ((KassenBelege INNER JOIN KassenVorgänge ON (KassenBelege.BelegNr = KassenVorgänge.BelegNr) AND (KassenBelege.KassenNr = KassenVorgänge.KassenNr)) INNER JOIN Artikel ON KassenVorgänge.ArtikelIdent = Artikel.Artikelident) INNER JOIN Warengruppen ON Artikel.Warengruppe = Warengruppen.Warengruppe WHERE Warengruppen.Kostenstelle='" & Replace(KostenStelle, "'", "''") & " ' AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"
        Else
            ' Sums Menge times vk over the lines joined to their receipts by KassenNr and BelegNr.
            ' Both date bounds are inclusive, and only rows with Geparkt = 0 count.
            sql = "SELECT Sum([Menge]*[vk]) AS SummeBetrag " & _
                  "FROM KassenBelege INNER JOIN KassenVorgänge ON (KassenBelege.KassenNr = KassenVorgänge.KassenNr) AND (KassenBelege.BelegNr = KassenVorgänge.BelegNr) " & _
                  "WHERE KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"

        End If

        ' Prints the SQL so far to the debug output, only while a debugger is attached.
        If System.Diagnostics.Debugger.IsAttached Then Debug.Print(sql)

        'Kassennummer berücksichtigen
        If VonKasse = 0 Then
            ' VonKasse = 0 means one register and one cashier. Otherwise the inclusive range
            ' applies, e.g. 1 to 3 gives KassenNr>=1 AND KassenNr<=3, and the cashier is ignored.
            sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
        Else
            sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
        End If

        ' The count cases below overwrite sql completely, which drops the base query and the
        ' register filter. Each of them therefore adds the register or cashier filter again
        ' itself.
        Select Case Art
            Case "KundenAnzahl"
                ' Counts receipts with Storno=0 that have at least one line whose VorgangsArt is
                ' below '2' (compared as text). Grouping by KassenNr and BelegNr gives one row per
                ' receipt, so three receipts with five lines return 3.
                sql = "SELECT KassenBelege.BelegNr " & _
                    "FROM KassenBelege INNER JOIN KassenVorgänge ON (KassenBelege.KassenNr = KassenVorgänge.KassenNr) AND (KassenBelege.BelegNr = KassenVorgänge.BelegNr) " & _
                    "WHERE (((KassenVorgänge.VorgangsArt)<'2')) AND KassenBelege.Storno=0 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"
                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

                sql &= " GROUP BY KassenBelege.KassenNr, KassenBelege.BelegNr;"
                Dim dtKundenAnzahl As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData(sql)
                If dtKundenAnzahl Is Nothing OrElse dtKundenAnzahl.Rows.Count = 0 Then Return 0 Else Return dtKundenAnzahl.Rows.Count

            Case "TelecashAnzahl"

                ' Counts receipts with ZahlungsArt=3. The column is named SummeBetrag so that the
                ' final loop adds up the per-register counts after the GROUP BY below.
                sql = "Select Count(KassenBelege.BelegNr) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=3 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"

                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "TelecashAnzahlStorno"

                ' Counts only receipts where Storniert is not 0 and doubles the count, so two such
                ' receipts give 4.
                sql = "Select (Count(KassenBelege.BelegNr)*2) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=3 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0 AND Storniert <>0 "
                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "LastschriftAnzahl"
                ' Same pattern as the ZahlungsArt=3 pair, with ZahlungsArt=1. The following pairs
                ' use 2 and 6.
                sql = "Select Count(KassenBelege.BelegNr) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=1 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"
                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "LastschriftAnzahlStorno"
                sql = "Select (Count(KassenBelege.BelegNr)*2) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=1 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0 AND Storniert <>0 "

                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "KreditKarteAnzahl"
                sql = "Select Count(KassenBelege.BelegNr) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=2 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"
                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "KreditKarteAnzahlStorno"

                sql = "Select (Count(KassenBelege.BelegNr)*2) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=2 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0  AND Storniert <>0 "

                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "BüSchecksAnzahl"
                sql = "Select Count(KassenBelege.BelegNr) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=6 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0"
                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            Case "BüSchecksAnzahlStorno"
                sql = "Select (Count(KassenBelege.BelegNr)*2) AS SummeBetrag " & _
                    "FROM  KassenBelege " & _
                    "WHERE KassenBelege.ZahlungsArt=6 AND KassenBelege.Datum >= '" & UtilDate.DateToSQLFormat(VonDatum) & "' And KassenBelege.Datum <= '" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Geparkt = 0  AND Storniert <>0 "

                If VonKasse = 0 Then
                    sql &= " AND KassenBelege.KassenNr = " & KassenNr & " And KassiererNummer = " & Kassierer
                Else
                    sql &= " AND KassenBelege.KassenNr>=" & VonKasse & " AND KassenBelege.KassenNr<=" & BisKasse
                End If

            ' From here on, each case appends a condition to the base sum query. VorgangsArt and
            ' MWSt are compared as text literals.
            Case "Rechnungen"
                sql &= " AND VorgangsArt='0'"
            Case "Artikel"
                sql &= " AND VorgangsArt='1' AND KassenVorgänge.MWSt='1'"
            Case "Bücher"
                sql &= " AND VorgangsArt='1' AND KassenVorgänge.MWSt='2'"
            Case "OhneMwst"
                sql &= " AND VorgangsArt<>'0' AND KassenVorgänge.MWSt='3'"
            Case "Lohn"
                sql &= " AND VorgangsArt='2'"
            Case "Kaution"
                sql &= " AND VorgangsArt='3'"
            Case "Kurse"
                sql &= " AND VorgangsArt='5'"
            Case "Verleih"
                sql &= " AND VorgangsArt='6'"
            ' Gutschrift adds no condition, so it returns the base sum with only the register and
            ' date filters.
            Case "Gutschrift"
            Case "Auszahlung"
                sql &= " AND VorgangsArt='7'"
            Case "Auszahlung_0"
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='3'"
            Case "Auszahlung_7"
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='2'"
            Case "Auszahlung_16"
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='1'"

            Case "Auszahlung_0_V2"
                ' The V2 variants also restrict FiBu_Konto to the account configured in the
                ' matching global, with its quotes doubled.
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='3' AND KassenVorgänge.FiBu_Konto = '" & Replace(Belletra.Basis.Variables.GlobalVar.FiBu_Auszahlung_Ohne, "'", "''") & "'"
            Case "Auszahlung_7_V2"
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='2' AND KassenVorgänge.FiBu_Konto = '" & Replace(Belletra.Basis.Variables.GlobalVar.FiBu_Auszahlung_Halb, "'", "''") & "'"
            Case "Auszahlung_16_V2"
                sql &= " AND VorgangsArt='7' AND KassenVorgänge.MWSt='1' AND KassenVorgänge.FiBu_Konto = '" & Replace(Belletra.Basis.Variables.GlobalVar.FiBu_Auszahlung_Voll, "'", "''") & "'"

            Case "Einzahlung"
                sql &= " AND VorgangsArt='8'"
            Case "Gutschein"
                sql &= " AND VorgangsArt='9'"
            Case "NullMwst"
                ' Lines with VorgangsArt 1 or 2 and MWSt 0 or 3.
                sql &= " AND (VorgangsArt='1' OR VorgangsArt='2') AND (KassenVorgänge.MWSt='0' OR KassenVorgänge.MWSt='3')"
            Case Else

            ' Matches any Art whose first 8 characters are "Ausgabe_", in any letter case.
            ' Mid(Art, 9, 50) takes up to 50 characters after the prefix, so "Ausgabe_4900"
            ' filters on FiBu_Konto='4900' among lines with VorgangsArt='7'.
            If Left(Art, 8) = "Ausgabe_" Then
                sql = sql & " AND VorgangsArt='7' AND KassenVorgänge.FiBu_Konto='" & Replace(Mid(Art, 9, 50), "'", "''") & "'"

            Else
                ' After the message, the query still runs with only the base and register filters.
                MsgBox("Nicht definierte Art bei AbschlussSummenNeu")
            End If
        End Select


        ' One row per register. For the count cases, this gives one count per register.
        sql &= " GROUP BY KassenBelege.KassenNr;"
        Dim dt As DataTable = Quatero.Basis.Datenbank.SqlConnect.GetData(sql)

        ' A failed or empty query returns 0.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Return 0
        Else
            Dim Summe As Double = 0
            For iLoop As Integer = 0 To dt.Rows.Count - 1
                ' UtilDouble.NZ gets 0 as the value to use when a row holds null, so such rows add
                ' nothing. For example, registers with 10.5 and 4.5 give 15.
                Summe += UtilDouble.NZ(dt.Rows(iLoop)("SummeBetrag"), 0)
            Next

            Return Summe

        End If
    End Function




End Class
