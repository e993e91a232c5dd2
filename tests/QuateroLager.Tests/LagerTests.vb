' Books stock movements for freshly created articles through Buchen and reads the results as the
' stock screen does: the stock head per store and article, the movement rows, stock values,
' ordering figures and deletion by filter. ArtikelAnlegen saves an article and looks up its
' number, the Buchen helper wraps the booking call with a timer that answers its dialogs, and Kopf
' reads the head for store 1. Tests that total over the whole store take a baseline first, because
' other tests' articles stay in the database.
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Lager
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Stock bookings of an article through 064's Buchen, read back as the stock screen reads them.</summary>
Public Class LagerTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        ' Points the older connection class at the same database as SqlConnect, so code using
        ' either sees the same tables.
        clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        ' Run as the program's user 1, as the stock screen does once logged in.
        App.IsTest = True
        ZugriffRecht.CurrentUserId = 1
    End Sub

    Private Shared Function ArtikelAnlegen(BestellNr As String, EK As Double) As Integer
        Dim Neu As New ArtikelSatzVerarbeiten With {.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel}
        With Neu.m_ArtikelSatz
            .HKZ = "0001" : .BestellNr = BestellNr : .Text1 = "Kupferrohr 15" : .EK = EK : .MengenEinheit = "m"
        End With
        Assert.True(Neu.AddArtikel())
        ' AddArtikel reports only success, so the new article's number is looked up by HKZ and
        ' order number.
        Return CInt(SqlConnect.GetData("SELECT Nummer FROM Artikel WHERE HKZ='0001' AND BestellNr='" & BestellNr & "'").Rows(0)(0))
    End Function

    ''' <summary>Books as the stock screen does; the "booked" message each movement shows is confirmed.</summary>
    Private Shared Function Buchen(ArtikelID As Integer, Art As Buchen.BuchArt, Menge As Double, EK As Double) As Boolean
        Dim Fehler As New List(Of String)
        ' A WinForms timer still ticks inside a modal dialog's message loop, so it can answer the
        ' booking's messages while B.Buchen blocks.
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       ' Only a message showing "Gebucht" is expected; its visible
                                       ' OK or Ja button is clicked.
                                       If TypeOf dlg Is EvrovanMsgBox AndAlso dlg.Controls.Find("LabelText", True).Any(Function(c) c.Text = "Gebucht") Then
                                           dlg.Controls.Find("btnOK", True).Concat(dlg.Controls.Find("btnJa", True)).OfType(Of Button)().First(Function(b) b.Visible).PerformClick()
                                       Else
                                           ' Any other modal dialog is recorded through its
                                           ' private string fields, to show its text in the
                                           ' failure message, and closed so the booking can
                                           ' continue.
                                           Fehler.Add(String.Join(" ", dlg.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(dlg)))))
                                           dlg.Close()
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            Dim B As New Buchen(1, ArtikelID) With {.BuchungsArt = Art, .BuchMenge = Menge, .BuchEk = EK}
            Return B.Buchen(True)
        Finally
            ' Disposed before the assert so the timer stops even when the test fails.
            Timer.Dispose()
            Assert.True(Fehler.Count = 0, String.Join(vbLf, Fehler))
        End Try
    End Function

    Private Shared Function Kopf(ArtikelID As Integer) As LagerKopf_Satz
        ' Reads the head of store 1 by article ident; the assert makes a missing head fail at
        ' once.
        Dim K As New LagerKopf_Satz With {.Lagernummer = 1, .ArtikelIdent = ArtikelID, .LeseArt = Funktionen.LeseArt.ArtikelIdent}
        Assert.True(K.Lesen())
        Return K
    End Function

    <Fact>
    Public Sub AReceiptAndAnIssueChangeTheStock()
        Dim ID = ArtikelAnlegen("L-100", 2.5)
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 10, 2.0))
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 10, 3.0))
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Abgang, 4, 0))

        Dim K = Kopf(ID)
        ' Two receipts of 10 and an issue of 4 leave 16; the average price is (10 × 2.0 + 10 ×
        ' 3.0) / 20 = 2.5.
        Assert.Equal({16.0, 4.0}, {K.Lagerbestand, K.Verkauft})
        Assert.Equal({"0001", "L-100"}, {K.HKZ, K.BestellNr})
        ' The average of the two receipts; the issue takes it from there.
        Assert.Equal(2.5, K.DurchschnittEK, 6)
        ' One movement row per booking, in booking order, as receipt:issue.
        Assert.Equal("10:0|10:0|0:4", String.Join("|", SqlConnect.GetData("SELECT Zugang, Abgang FROM LagerBewegungsDaten WHERE ArtikelIdent=" & ID & " ORDER BY PK").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1))))
    End Sub

    <Fact>
    Public Sub AnIssueGivenAsANegativeAmountStillTakesFromTheStock()
        Dim ID = ArtikelAnlegen("L-200", 1.0)
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 5, 1.0))
        ' The issue of -2 still takes 2 out: 5 - 2 leaves 3, with 2 sold.
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Abgang, -2, 0))
        Assert.Equal({3.0, 2.0}, {Kopf(ID).Lagerbestand, Kopf(ID).Verkauft})
    End Sub

    <Fact>
    Public Sub KeysThatDoNotMatchBookNothing()
        Dim ID = ArtikelAnlegen("L-300", 1.0)
        ' The article ID belongs to L-300 while the keys name L-999, so ID and keys disagree.
        Dim B As New Buchen(1, "0001", "L-999") With {.ArtikelID = ID, .BuchungsArt = Quatero.Lager.Buchen.BuchArt.Zugang, .BuchMenge = 5, .MeldungBeiInkonsistenz = False}
        Assert.False(B.Buchen(True))
        ' The refused booking leaves no stock head behind.
        Assert.Equal(0, SqlConnect.GetData("SELECT * FROM LagerKopf WHERE ArtikelIdent=" & ID).Rows.Count)
    End Sub

    <Fact>
    Public Sub TheStockValueFollowsTheBookingsAtArticleAndAveragePrice()
        Dim Lf As New Lager_Funktionen With {.LagerNummer = 1, .Hkz = "0001"}
        Dim Werte = New Lager_Funktionen.DatenBerechnen(Lf)
        ' Store totals are read before the article exists, so the asserts compare only the change.
        Dim EK0 = Werte.GetLagerWert(Lager_Funktionen.DatenBerechnen.WertAls.ArtikelEk), Durch0 = Werte.GetLagerWert(Lager_Funktionen.DatenBerechnen.WertAls.Durchwert)
        Dim ID = ArtikelAnlegen("L-400", 4.0)
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 10, 2.0))
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 10, 3.0))
        ' At the article price: 20 in stock × 4.0 = 80.
        Assert.Equal(80.0, Werte.GetLagerWert(Lager_Funktionen.DatenBerechnen.WertAls.ArtikelEk) - EK0, 6)
        ' At the average price: 20 × 2.5 = 50.
        Assert.Equal(50.0, Werte.GetLagerWert(Lager_Funktionen.DatenBerechnen.WertAls.Durchwert) - Durch0, 6)
    End Sub

    <Fact>
    Public Sub TheStockInfoShowsWhatIsOrderedPlannedAndAvailable()
        Dim ID = ArtikelAnlegen("L-500", 1.0)
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 20, 1.0))
        SqlConnect.RunSql("INSERT INTO BestellKopf (Nummer, BestellInfo, LieferDatum) VALUES ('B-500', 'AB 77', '2026-06-01')")
        ' Ordered 7, 2 of them delivered; 3 planned from stock for order 77; a booked-out line no longer counts.
        SqlConnect.RunSql("INSERT INTO BestellElemente (KopfNummer, LaufendeNummer, HKZ, BestellNummer, Stueck, LieferMenge, Bestellt, LagerMenge, LagerGebucht) VALUES " &
                          "('B-500', 1, '0001', 'L-500', 7, 2, 1, 0, 0), ('B-500', 2, '0001', 'L-500', 0, 0, 0, 3, 0), ('B-500', 3, '0001', 'L-500', 0, 0, 0, 4, 1)")
        ' VerplantBeiDisponibleAbziehen makes the planned quantity count against what is
        ' available.
        Dim Lf As New Lager_Funktionen With {.LagerNummer = 1, .Hkz = "0001", .Bestellnr = "L-500", .VerplantBeiDisponibleAbziehen = True}
        Dim Werte = New Lager_Funktionen.DatenBerechnen(Lf)
        ' Available is the 20 in stock less the 3 planned, 17.
        Assert.Equal({5.0, 3.0, 17.0}, {Werte.GetBestellteMenge(), Werte.GetVerplanteMenge(1, "77"), Werte.Artikel_GetLagerDisponibel()})
        ' Planned quantities are tied to the order reference, so another number gives 0.
        Assert.Equal(0.0, Werte.GetVerplanteMenge(1, "78"))
        Assert.Equal(#6/1/2026#, Werte.GetLieferdatum())
        Assert.Contains("Disponibel: 17", Werte.Get_Lager_Bestand_Info())
    End Sub

    <Fact>
    Public Sub StockArticlesPickedByTheFilterAreShownThenDeletedWithTheirMovements()
        Dim ID = ArtikelAnlegen("L-600", 1.0)
        Assert.True(Buchen(ID, Quatero.Lager.Buchen.BuchArt.Zugang, 2, 1.0))
        Dim Lf As New Lager_Funktionen
        ' With False the filter only lists the matching articles; the where fragment limits them
        ' to L-600.
        Assert.Equal("L-600", Lf.LagerArtikelLöschen(" 1=1 AND Artikel.Bestellnr >= 'L-600' AND Artikel.Bestellnr <= 'L-600'", False).Rows(0)("BestellNr"))
        ' With True the same filter deletes stock head and movements, as the two queries below
        ' confirm.
        Lf.LagerArtikelLöschen(" 1=1 AND Artikel.Bestellnr >= 'L-600' AND Artikel.Bestellnr <= 'L-600'", True)
        Assert.Equal(0, SqlConnect.GetData("SELECT * FROM LagerKopf WHERE ArtikelIdent=" & ID).Rows.Count)
        Assert.Equal(0, SqlConnect.GetData("SELECT * FROM LagerBewegungsDaten WHERE ArtikelIdent=" & ID).Rows.Count)
    End Sub

End Class
