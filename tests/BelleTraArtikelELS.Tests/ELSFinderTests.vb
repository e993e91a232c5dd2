' Tests the ELS finder's matching of delivery-note positions to supplier orders, both directly
' through Daten and as the front end opens it. Lieferschein resets the tables and writes one
' supplier, two orders and a three-position note dated today. Assignment then writes a status per
' position and the matched order into the detail rows, which ZuordnungGeschrieben checks. The
' window test opens the finder through InteropStart while a timer answers its question and records
' any other dialog. Werte flattens query results into strings for compact asserts.
Imports System.Globalization
Imports Microsoft.Win32
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports BelleTra.ArtikelELS
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The ELS finder as the LiBraS front end opens it (InteropStart, connection from the program's
''' settings), over delivery notes and supplier orders put into the LiBraS database.
''' </summary>
Public Class ELSFinderTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        ' German culture, so dates and numbers format and parse as the finder expects.
        CultureInfo.CurrentCulture = New CultureInfo("de-DE")
        ' The setting the front end's installation holds: the LiBraS database on the stand-in.
        Registry.CurrentUser.CreateSubKey("Software\VB and VBA Program Settings\dordeRel-Buch\System").SetValue("ODBC_Connect",
            RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect").Replace("evrovan", "libras"))
    End Sub

    Private Shared Sub Sql(text As String, Optional heute As Boolean = False)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            If heute Then cmd.Parameters.AddWithValue("@Heute", Today)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Joins columns with ":" and rows with "|", so two rows read "1:OK:1|2:NichtGefunden:4"; a
    ''' null becomes an empty part.
    ''' </summary>
    Private Shared Function Werte(sql As String) As String
        Return String.Join("|", SqlConnect.GetData(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)))
    End Function

    ''' <summary>
    ''' Finds a control by name anywhere in the form; Single fails when none or several match.
    ''' </summary>
    Private Shared Function Feld(Of C As Control)(frm As Form, name As String) As C
        Return DirectCast(frm.Controls.Find(name, True).Single(), C)
    End Function

    ''' <summary>
    ''' Answers the question the finder asks while it opens (assign orders?) with Yes; any other
    ''' message (an error) is closed and kept in Meldungen.
    ''' </summary>
    Private Shared Function Oeffnen(host As Object, Meldungen As List(Of String)) As ELSFinder
        ' The finder shows its dialogs modally while opening, so a timer must handle them during
        ' the call.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       If TypeOf dlg Is EvrovanMsgBox Then
                                           ' Answers the finder's question with Yes.
                                           Feld(Of Button)(dlg, "btnJa").PerformClick()
                                       Else
                                           ' Records the texts of all the dialog's controls, then
                                           ' closes it.
                                           Meldungen.Add(String.Join(" ", dlg.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           dlg.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Call New InteropStart().OpenELS_Finder(host)
        Finally
            ' Stops the timer once the finder has opened, so later dialogs are not touched.
            timer.Dispose()
        End Try
        ' Exactly one finder must be open.
        Return Application.OpenForms.OfType(Of ELSFinder)().Single()
    End Function

    ''' <summary>
    ''' Supplier 70001 (sender 1234567) delivered note LS-1 today: position 1 fits its order 500 in
    ''' quantity, position 2 has no order, position 3 only the quantity of another supplier's order.
    ''' </summary>
    Private Shared Sub Lieferschein()
        ' Empties all the tables involved, addresses included, so each test sees only its own
        ' rows.
        Sql("DELETE FROM Artikel_ELS_Kopf; DELETE FROM Artikel_ELS_Detail; DELETE FROM Artikel_ELS_Status; DELETE FROM Artikel_LieferantBestellungen; DELETE FROM Artikel_LieferantBestellungen_Details; DELETE FROM Adressen")
        ' Supplier 70001 in group 3 with sender number 1234567, which the note positions name.
        Sql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, VerkehrsNr) VALUES (3, 70001, 'Verlag A', '1234567')")
        ' Order 500 belongs to this supplier, and order 501 to supplier 70002.
        Sql("INSERT INTO Artikel_LieferantBestellungen (VorgangNr, LieferantNr, Status, BestellDatum, VerkehrsNrAusAdresse, Bezahlt, Bezahlen, FiBuGebucht, VVABestellungen) VALUES (500, 70001, 'BE', '2026-01-05', 0, 0, 0, 0, 0), (501, 70002, 'BE', '2026-01-06', 0, 0, 0, 0, 0)")
        ' Order 500 holds article 11 with quantity 2; order 501 holds article 13 with quantity 4.
        Sql("INSERT INTO Artikel_LieferantBestellungen_Details (VorgangNr, LfdNr, Artikelident, Menge, TmpGeändert, MWSTSatz) VALUES (500, 1, 11, 2, 0, 7), (501, 1, 13, 4, 0, 7)")
        ' Today's date puts the note inside the range from yesterday to today.
        Sql("INSERT INTO Artikel_ELS_Kopf (ELSID, AbholDatum, LieferscheinNr, Dateiname, verarbeitet) VALUES (1, @Heute, 'LS-1', '/els/in/LS-1.xml', 0)", True)
        ' Positions: article 11 with quantity 2, article 12 with quantity 1 and no order, and
        ' article 13 with quantity 4.
        Sql("INSERT INTO Artikel_ELS_Detail (ELSID, LfdNummer, ELSText, verarbeitet, verarbeiten, Menge, Artikelident, BestVorgangNr, VerkehrsNr_Absender, Einzelpreis) VALUES " &
            "(1, 1, 'L101', 0, 0, 2, 11, 0, '1234567', 10), (1, 2, 'L101', 0, 0, 1, 12, 0, '1234567', 5), (1, 3, 'L101', 0, 0, 4, 13, 0, '1234567', 7)")
    End Sub

    Private Shared Sub ZuordnungGeschrieben()
        ' Position 1 matches its own supplier's order (1), position 2 finds nothing (4), and
        ' position 3 matches only another supplier's order (3).
        Assert.Equal("1:OK:1|2:NichtGefunden:4|3:Unsicher:3", Werte("SELECT LfdNummer, Status, StatusNr FROM Artikel_ELS_Status ORDER BY LfdNummer"))
        Assert.Equal("1:500:1|2:0:|3:501:1", Werte("SELECT LfdNummer, BestVorgangNr, BestLfdNr FROM Artikel_ELS_Detail ORDER BY LfdNummer"))
    End Sub

    <Fact>
    Public Sub Zuordnen_BewertetPositionenNachBestellung_LieferscheinNimmtSchlechteste()
        Lieferschein()
        Dim els As New Daten With {.VonDatum = Today.AddDays(-1), .BisDatum = Today}
        els.BestellvorgängeZuordnen()
        ZuordnungGeschrieben()
        ' The note takes the highest status number of its positions, here 4.
        els.ELS_Finder_LieferscheineErzeugen()
        ' The rows are filtered by this program's ProgID.
        Assert.Equal("LS-1:Verlag A:4", Werte("SELECT LieferscheinNr, Lieferant, StatusNr FROM ELS_Finder_Lieferscheine WHERE ProgID = '" & Daten.GetProgId() & "'"))
    End Sub

    <Fact(Skip:="Mono's grid finds columns by name case-sensitively: the window's grdPositionen.Columns(""Verarbeiten"") misses the query's column 'verarbeiten' (Windows Forms on .NET ignores the case)")>
    Public Sub AusAccess_ZeigtLieferantUndLieferschein_OrdnetPositionenDenBestellungenZu()
        Lieferschein()
        Dim meldungen As New List(Of String)
        ' An Access application object is passed as the host.
        Dim frm = Oeffnen(New Microsoft.Office.Interop.Access.Application, meldungen)
        Try
            Assert.Empty(meldungen)
            ZuordnungGeschrieben()
            Dim lieferanten = Feld(Of DataGridView)(frm, "grdLieferanten"), scheine = Feld(Of DataGridView)(frm, "grdLieferscheine")
            ' The supplier row counts the note's three positions.
            Assert.Equal("Verlag A|1234567|3", String.Join("|", lieferanten.Rows(0).Cells("Lieferant").Value, lieferanten.Rows(0).Cells("VerkehrsNr").Value, lieferanten.Rows(0).Cells("Positionen").Value))
            ' The grid shows the note's file name only.
            Assert.Equal("LS-1|LS-1.xml|4", String.Join("|", scheine.Rows(0).Cells("LieferscheinNr").Value, scheine.Rows(0).Cells("Dateiname").Value, scheine.Rows(0).Cells("StatusNr").Value))
            ' All three positions of the note are listed.
            Assert.Equal(3, Feld(Of DataGridView)(frm, "grdPositionen").Rows.Count)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
