Imports Quatero.Adressen.Allgemein
Imports Quatero.Kundendienst
Imports Quatero.Kundendienst.Allgemein
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Plants, their due dates and the service batch, through the batch window of KDMain.</summary>
Public Class KDStapelTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine(e.Exception.ToString())
    End Sub

    ''' <summary>A customer with one plant and its due date, as the tree holds them.</summary>
    Private Shared Function AnlageMitFälligkeit(name As String, fälligkeit As KDFälligkeit) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = name
        adr.Name1 = name
        adr.Speichern()
        Dim adrBaum = KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, adr.Nummer)
        Dim anlBaum = KDBaumProviderBasis.AddChild(adrBaum, KDObjectTyp.Beschreibung, New KDAnlage With {.Bezeichnung = name & " Therme", .MakroID = 1}.Anlegen())
        KDFälligkeitProvider.FälligkeitenAnlegenFürBaumID(KDBaumProviderBasis.AddChild(anlBaum, KDObjectTyp.Fälligkeiten), New KDFälligkeitCollection From {fälligkeit})
        Return adr
    End Function

    Private Shared Function Finde(Of T As Control)(wurzel As Control) As T
        If TypeOf wurzel Is T Then Return CType(wurzel, T)
        For Each c As Control In wurzel.Controls
            Dim f = Finde(Of T)(c)
            If f IsNot Nothing Then Return f
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub EineFälligeAnlageStehtImStapel()
        Dim fällig = AnlageMitFälligkeit("Stapel Fällig", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #10/1/2025#, .Intervall = 5, .Wartung = True})
        Dim später = AnlageMitFälligkeit("Stapel Später", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #10/1/2099#, .Intervall = 5, .Wartung = True})

        ' The main window the module button opens; its batch view holds this window.
        Assert.NotNull(KDMain.Create())
        Using vorschau As New KDStapelEingrVorschau(New KDStapelOption(KDStapelListeFunkAuswahl.Listen))
            vorschau.Show()
            ' The due-date filter (up to today) builds the batch.
            CType(vorschau.Controls.Find("btnStapelErstellen", True)(0), Button).PerformClick()
            Application.DoEvents()

            Dim zeilen = CType(vorschau.Controls.Find("grdAuswahl", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
            Dim zeile = zeilen.Single(Function(r) CInt(r.Cells("KdNr").Value) = fällig.Nummer)
            Assert.Equal({"Stapel Fällig Therme", "Wartung", "01.10.2025"}, {CStr(zeile.Cells("Ausstattung").Value), CStr(zeile.Cells("FälligkeitsBezeichnung").Value), CDate(zeile.Cells("Fälligkeit").Value).ToString("dd.MM.yyyy")})
            Assert.DoesNotContain(zeilen, Function(r) CInt(r.Cells("KdNr").Value) = später.Nummer)
        End Using
    End Sub

    <Fact>
    Public Sub DerWartungsstapelLässtReineRechnungsfälligkeitenAusUndHängtNurAufWunschAn()
        Dim wartung = AnlageMitFälligkeit("Filter Wartung", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #3/1/2024#, .Intervall = 5, .Wartung = True})
        Dim rechnung = AnlageMitFälligkeit("Filter Rechnung", New KDFälligkeit With {.Bezeichnung = "Abrechnung", .Fälligkeit = #3/1/2024#, .Intervall = 5, .Rechnung = True})
        Dim filter As New KDStapelProvider.KDEingrFilter With {.FälligDatum = New Quatero.Basis.Datentypen.DateRange(#2/1/2024#, #4/1/2024#)}
        Dim nummern = Function() Quatero.Kundendienst.KDConnect.KD_GetArbeitsaufträgeStapel(KDStapelProvider.KDStapelErstellenOption.TabelleStapel).DataTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("KdNr"))).ToList()

        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsAufträgeNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurWartung, filter, False, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        Assert.Equal({wartung.Nummer}, nummern())

        ' Appended, the invoice batch joins the service batch; rebuilt, it replaces it.
        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsRechnungenNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurRechnung, filter, True, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        Assert.Equal({wartung.Nummer, rechnung.Nummer}, nummern().OrderBy(Function(n) n))
        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsRechnungenNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurRechnung, filter, False, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        Assert.Equal({rechnung.Nummer}, nummern())
    End Sub

End Class
