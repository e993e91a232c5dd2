' Checks the dashboard evaluations computed from debtor invoices. The constructor empties the
' invoice and statistics tables and seeds one heading row and four invoices. Each test then
' inserts a statistics definition and computes it by its ID. AuswertungBerechnen returns rows with
' the label Bezeichnung01 and the fields Feld01 and Feld02, which GridSpaltenFormatieren then
' formats on a grid bound to them. Invoice dates are relative to the current year, so the period
' filters hold in any year.
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Statistik
Imports Xunit

''' <summary>The dashboard's evaluations over debtor invoices in the SQL Server stand-in.</summary>
Public Class StatistikTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' This runs before every test, so each test starts from the same four invoices. Three are from
    ''' this year: two from source 0 totalling 150.5 and one from source 1 of 1000. One is from last
    ''' June, of 70.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        SqlConnect.RunSql("DELETE FROM DebiVerw_Rechnungen")
        SqlConnect.RunSql("DELETE FROM Chef_Statistiken")
        SqlConnect.RunSql("DELETE FROM Chef_Statistiken_Überschriften")
        ' Heading 1 is the one every definition below refers to through its Überschrift column.
        SqlConnect.RunSql("INSERT INTO Chef_Statistiken_Überschriften (Chef_ID, SpaltenFormat) VALUES (1, 'SXXXIWXXXXXX')")
        Dim jahr = Today.Year
        Rechnung("R1", 0, New Date(jahr, 1, 15), 100.5)
        Rechnung("R2", 0, New Date(jahr, 1, 20), 50)
        Rechnung("R3", 1, New Date(jahr, 1, 10), 1000)
        Rechnung("R4", 0, New Date(jahr - 1, 6, 1), 70)
    End Sub

    Private Shared Sub Rechnung(nr As String, von As Integer, datum As Date, betrag As Double)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = ("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, RechnungVon, RechDatum, DruckBetrag) VALUES (@Nr, 4711, @Von, @Datum, @Betrag)")
        cmd.Parameters.AddWithValue("@Nr", nr)
        cmd.Parameters.AddWithValue("@Von", von)
        cmd.Parameters.AddWithValue("@Datum", datum)
        cmd.Parameters.AddWithValue("@Betrag", betrag)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns the new definition's ID as the highest ID in the table, which is the row just
    ''' inserted.
    ''' </summary>
    Private Shared Function Statistik(zeitraum As Integer, gruppe As String) As Integer
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = ("INSERT INTO Chef_Statistiken (Bezeichnung, ProgTeil, Zeitraum, VorgangsArt, GruppierenNach, Überschrift) VALUES ('Umsatz', 'DB', @Z, 0, @G, 1)")
        cmd.Parameters.AddWithValue("@Z", zeitraum)
        cmd.Parameters.AddWithValue("@G", gruppe)
        cmd.ExecuteNonQuery()
        Return CInt(SqlConnect.DMax("ID", "Chef_Statistiken"))
    End Function

    <Fact>
    Public Sub ThisYearsTurnoverIsSummedPerInvoiceSourceAndFormattedForThePanel()
        Dim id = Statistik(StatistikFunktionen.cnstDatum_AktJahr, "ART")
        Dim dt = StatistikFunktionen.AuswertungBerechnen(1, id)

        Dim zeilen = dt.Rows.Cast(Of DataRow).Select(Function(r) r("Bezeichnung01") & "=" & r("Feld01") & "/" & r("Feld02")).ToArray()
        ' Grouping by ART gives one row per invoice source. Source 1 appears as Projekt with 1
        ' invoice of 1000, and source 0 as Regie with 2 invoices of 100.5 + 50 = 150.5. Last
        ' year's invoice lies outside the period.
        Assert.Equal({"Projekt=1/1000", "Regie=2/150.5"}, zeilen)

        ' The panel hides the key columns and the unused fields, and shows the sum as an amount.
        Using grd As New EvrovanDataGridView, footer As New DataGridViewFooter With {.ReferedDataGridView = grd}, frm As New Form
            ' The grid is placed on a form so it gets a binding context and builds its columns
            ' when the table is bound.
            frm.Controls.Add(grd)
            grd.DataSource = dt
            StatistikFunktionen.GridSpaltenFormatieren(grd, footer, id)
            Assert.Equal({"Bezeichnung01", "Feld01", "Feld02"}, grd.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name).ToArray())
            Assert.Equal("#####0.00 €", grd.Columns("Feld02").DefaultCellStyle.Format)
        End Using
    End Sub

    <Fact>
    Public Sub LastYearTakesOnlyLastYearsInvoicesAndARecomputationReplacesThePanelsRows()
        Dim id = Statistik(StatistikFunktionen.cnstDatum_LetztesJahr, "MONAT")
        ' Computing twice with the same arguments must leave one set of rows, not two.
        StatistikFunktionen.AuswertungBerechnen(2, id)
        Dim dt = StatistikFunktionen.AuswertungBerechnen(2, id)

        ' Only last year's invoice of 70 counts, grouped under its month label year-06 with a
        ' count of 1.
        Assert.Equal({(Today.Year - 1) & "-06=1/70"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Bezeichnung01") & "=" & r("Feld01") & "/" & r("Feld02")).ToArray())
    End Sub

End Class
