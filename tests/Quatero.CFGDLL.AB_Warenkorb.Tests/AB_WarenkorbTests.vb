' Tests the basket export. `AB_Warenkorb.setData` turns a head table, a positions table and a
' third table into an XML string. Each table is a one-row `DataTable` built from a dictionary by
' `Tabelle`: `Kopf` fills every head column and `Positionen` fills one position. The first test
' also writes the wholesaler's answer rows into the database, the second covers pickup without a
' delivery address, and the third loads the built DLL from a folder through
' `CFGVerarbeitungsService.DoExport`. Tests in this assembly run one at a time, since they share
' the fixture's database.
Imports Quatero.Basis.Datenbank
Imports Quatero.CFGDLL.AB_Warenkorb
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The basket export DLL: an order basket as the wholesaler's XML.</summary>
Public Class AB_WarenkorbTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(db As ServerFixture)
    End Sub

    ''' <summary>
    ''' Builds a table with one column per key, in dictionary order, and one row of the values. Keys
    ''' and Values of one Dictionary enumerate in the same order, so each value lands in its own
    ''' column.
    ''' </summary>
    Private Shared Function Tabelle(werte As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        For Each w In werte
            ' Only a Double value gives a Double column, which keeps Menge numeric. Anything else,
            ' including Nothing, gives a String column.
            dt.Columns.Add(w.Key, If(TypeOf w.Value Is Double, GetType(Double), GetType(String)))
        Next
        dt.Rows.Add(werte.Values.ToArray())
        Return dt
    End Function

    ''' <summary>
    ''' Every listed head column is first set to "", so the table carries each column the export
    ''' reads; the lines below then overwrite the values that matter.
    ''' </summary>
    Private Shared Function Kopf(versandart As String, lieferDatum As String) As DataTable
        Dim k As New Dictionary(Of String, Object)
        For Each c In {"Warenkorb.SonstKey", "Händler.Name2", "Händler.Straße", "Händler.PLZ", "Händler.Ort", "Händler.Land", "AdresseFirma.EigeneKundennummer",
                       "AdresseFirma.Straße", "AdresseFirma.PLZ", "AdresseFirma.Ort", "Warenkorb.Angebotsnummer", "Warenkorb.Kommission", "Warenkorb.Bestellnummer",
                       "Warenkorb.Zusatztext", "LieferAdresse.Name2", "LieferAdresse.Name3", "LieferAdresse.Name4", "LieferAdresse.Strasse", "LieferAdresse.PLZ",
                       "LieferAdresse.Ort", "LieferAdresse.Land", "LieferAdresse.ILN", "LieferAdresse.Ansprechpartner", "LieferAdresse.Telefonnummer",
                       "LieferAdresse.Fax", "LieferAdresse.eMail"}
            k(c) = ""
        Next
        ' Herkunft RE and VorgangNr 4711 are the same values the first test writes into
        ' Warenkorb_Kopf, and the same ones the position row carries.
        k("Warenkorb.Herkunft") = "RE" : k("Warenkorb.VorgangNr") = "4711" : k("Warenkorb.VorgangStatus") = "1"
        ' An ampersand, umlauts and angle brackets in the names check the escaping: ü becomes
        ' &#252;, & becomes &amp;, and < and > become &lt; and &gt;.
        k("Händler.Name1") = "Müller & Söhne" : k("AdresseFirma.Name1") = "Bau <GmbH>"
        k("LieferAdresse.AdressNr") = "12" : k("LieferAdresse.Name1") = "Baustelle"
        ' "Spedition" with a date gives a delivery address and a Lieferdatum; "Abholung" with "0"
        ' gives neither.
        k("Warenkorb.Versandart") = versandart : k("Warenkorb.LieferDatum") = lieferDatum
        ' Week and year only show up in the output when no delivery date is given, as the second
        ' test checks.
        k("Warenkorb.Lieferwoche") = "23" : k("Warenkorb.Lieferjahr") = "2026"
        Return Tabelle(k)
    End Function

    ''' <summary>
    ''' One position. Alternativ "1" is written as PositionsKennzeichen "alternativ",
    ''' PosReferenznummer "10" matches the answer row, and the Double 2.5 is written with a decimal
    ''' point.
    ''' </summary>
    Private Shared Function Positionen() As DataTable
        Return Tabelle(New Dictionary(Of String, Object) From {
            {"Alternativ", "1"}, {"Eventual", "0"}, {"PosReferenznummer", "10"}, {"UnterPosReferenznummer", ""}, {"Herkunft", "RE"}, {"VorgangNr", "4711"},
            {"SendeAnHKZ", "GH1"}, {"HKZ", "GH1"}, {"BestellNummer", "A-1"}, {"Menge", 2.5}, {"Einheit", "Stk"}, {"Kurztext", "Rohr"}})
    End Function

    <Fact>
    Public Sub Warenkorb_WirdAlsXmlGeschrieben_MitHaendlerPositionAusDerAntwort()
        ' The wholesaler's answer (direction E) to this basket names its own position number.
        SqlConnect.RunSql("INSERT INTO Warenkorb_Kopf (ProgID, Herkunft, VorgangNr, VorgangStatus, verarbeitet, EmpfängerHKZ, EmpfängerFirmenNr, EmpfängerServerNr) VALUES ('T', 'RE', '4711', 1, 0, 'GH1', 1, 1)")
        ' With tests run one at a time, the highest ID is the head row just inserted.
        Dim id = SqlConnect.GetOneValue("SELECT MAX(WarenkorbID) FROM Warenkorb_Kopf")
        ' The answer row has direction E and the same position reference "10", and carries the
        ' wholesaler's own number H-77.
        SqlConnect.RunSql("INSERT INTO Warenkorb_Details (WarenkorbID, Richtung, LfdNrInWarenkorb, SortID, FormatID, PosReferenznummer, UnterPosReferenznummer, Eventual, Alternativ, HaendlerPositionsNr, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos, PosLöschen, ArtikelPreispflege) " &
                          "VALUES (" & id & ", 'E', 1, '1', 0, '10', '', 0, 0, 'H-77', 0, 0, 0, 0, 0, 0, 0)")

        ' The third argument is a one-column table with an empty value; the fourth is Nothing.
        Dim xml = AB_Warenkorb.setData(Kopf("Spedition", "2026-06-01"), Positionen(), Tabelle(New Dictionary(Of String, Object) From {{"x", ""}}), Nothing)

        Assert.Contains("<Name1>M&#252;ller &amp; S&#246;hne</Name1>", xml)
        Assert.Contains("<Name1>Bau &lt;GmbH&gt;</Name1>", xml)
        Assert.Contains("<LieferAdresse>", xml)
        Assert.Contains("<Lieferdatum>2026-06-01</Lieferdatum>", xml)
        Assert.Contains("<PositionsKennzeichen>alternativ</PositionsKennzeichen>", xml)
        Assert.Contains("<HaendlerPositionsNr>H-77</HaendlerPositionsNr>", xml)
        Assert.Contains("<Menge>2.5</Menge>", xml)
        ' The XML ends with its closing tag followed by a lone carriage return.
        Assert.EndsWith("</Warenkorb>" & vbCr, xml)
    End Sub

    <Fact>
    Public Sub Abholung_OhneLieferadresse_UndOhneDatum_MitLieferwoche()
        ' An empty DataTable as the third argument is accepted as well.
        Dim xml = AB_Warenkorb.setData(Kopf("Abholung", "0"), Positionen(), New DataTable, Nothing)

        Assert.DoesNotContain("<LieferAdresse>", xml)
        Assert.DoesNotContain("<Lieferdatum>", xml)
        Assert.Contains("<Lieferwoche>23</Lieferwoche>", xml)
        Assert.Contains("<Lieferjahr>2026</Lieferjahr>", xml)
    End Sub

    <Fact>
    Public Sub DieExportEngineLaedtDenWarenkorbAusDemCFGDLLSOrdnerUndRuftIhnAuf()
        ' The program's local CFGDLLS folder, with the DLL as the build leaves it.
        Dim Ordner = IO.Path.Combine(IO.Path.GetTempPath(), "CFGDLLS" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(Ordner)
        Dim Dll = IO.Path.Combine(Ordner, "AB_Warenkorb.dll")
        ' The assembly under test is copied under the name the engine expects; overwriting lets a
        ' rerun in the same process reuse the folder.
        IO.File.Copy(GetType(AB_Warenkorb).Assembly.Location, Dll, True)
        Dim Fehler As String = Nothing

        ' DoExport takes the DLL path and the tables, returns the XML and hands any error back
        ' through Fehler by reference.
        Dim xml = New Quatero.CFG.Service.CFGVerarbeitungsService().DoExport(Dll, Kopf("Spedition", "2026-06-01"), Positionen(), New DataTable, Fehler)

        Assert.Equal("", Fehler)
        Assert.Contains("<VorgangNr>4711</VorgangNr>", xml)
        Assert.Contains("<Lieferdatum>2026-06-01</Lieferdatum>", xml)
        ' Without a head the DLL fails, and the engine hands its error back.
        Assert.Equal("", New Quatero.CFG.Service.CFGVerarbeitungsService().DoExport(Dll, Nothing, Positionen(), Nothing, Fehler))
        ' With Nothing as the head, the XML is empty and Fehler carries the DLL's message.
        Assert.NotEqual("", Fehler)
    End Sub
End Class
