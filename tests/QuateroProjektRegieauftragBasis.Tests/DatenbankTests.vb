' Two database tests: the print variables of an address and the currency helpers. Variablen
' implements the print engine's receiver interface and records every variable by name, so the test
' can read back what DruckVariablenDefinieren set. The currency test stores a currency row and the
' home-currency setting, then converts amounts through GetWaehrung, GetHauswaehrung and
' WährungWechseln.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces
Imports Xunit

''' <summary>
''' Jobs on the database: an address's print variables take the texts of its subgroup, credit rating
''' and user fields; currencies (Währungen) give the home currency and convert amounts.
''' </summary>
Public Class DatenbankTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>Keeps the variables the print engine would receive.</summary>
    Private Class Variablen
        Implements IVariablenÜbergabe
        ''' <summary>
        ''' Keyed by variable name; setting a name again overwrites its value.
        ''' </summary>
        Public ReadOnly Werte As New Dictionary(Of String, Object)
        Public Property VariablenFürFormGestaltung As Boolean Implements IVariablenÜbergabe.VariablenFürFormGestaltung
        Public Property VariablenFürDateinameerzeugung As Boolean Implements IVariablenÜbergabe.VariablenFürDateinameerzeugung
        ''' <summary>
        ''' Each SetVariable overload, whatever the value's type, only stores the value under its
        ''' name; the other parameters are ignored.
        ''' </summary>
        Private Sub SSt(N As String, W As String, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KSt(N As String, W As String, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub SDo(N As String, W As Double, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KDo(N As String, W As Double, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub SDa(N As String, W As Date, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KDa(N As String, W As Date, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub SIn(N As String, W As Integer, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KIn(N As String, W As Integer, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub SBo(N As String, W As Boolean, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KBo(N As String, W As Boolean, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub SIm(N As String, W As Image, T As String, A As Boolean, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        Private Sub KIm(N As String, W As Image, T As String, P As Boolean, D As Boolean) Implements IVariablenÜbergabe.SetVariable
            Werte(N) = W
        End Sub
        ''' <summary>
        ''' Variables with an input prompt are stored the same way, without the prompt texts.
        ''' </summary>
        Private Sub SE(N As String, W As String, T As String, P As Boolean, D As Boolean, E As String, B As String) Implements IVariablenÜbergabe.SetVariableMitEingabe
            Werte(N) = W
        End Sub
        ''' <summary>
        ''' Empties the record, so only variables set afterwards count.
        ''' </summary>
        Private Sub Init() Implements IVariablenÜbergabe.InitVariablen
            Werte.Clear()
        End Sub
        Private Sub Hilfe(N As String, H As String) Implements IVariablenÜbergabe.SetHilfetext
        End Sub
        ''' <summary>
        ''' A variable counts as used once it has been set.
        ''' </summary>
        Private Function Used(N As String) As Boolean Implements IVariablenÜbergabe.VariableUsed
            Return Werte.ContainsKey(N)
        End Function
    End Class

    <Fact>
    Public Sub Druckvariablen_nennen_Untergruppe_Bonitaet_und_Userdef_Bezeichnungen()
        ' The address points at subgroup 3 and credit level 2, the keys the next rows fill in.
        SqlConnect.RunSql("INSERT INTO Adressen (Gruppe, Nummer, UnterGruppe, Bonität, SonderBemerkung, Fahrtzone) VALUES (1, 4711, 3, 2, '', 1)")
        SqlConnect.RunSql("INSERT INTO AdrGruppe (Nummer, Gruppe) VALUES (3, 'Stammkunden')")
        SqlConnect.RunSql("INSERT INTO Bonitätsgruppen (Stufe, Bezeichnung, Ampelfarbe) VALUES (2, 'gut', 65280)")
        ' Only user field 1 of group 3 gets a designation.
        SqlConnect.RunSql("INSERT INTO AdressenUserdefBezeichnung (Gruppe, Nummer, Bezeichnung) VALUES (3, 1, 'Hobby')")
        Dim adr As New clsBaseAdresse(0) With {.AdrGruppe = 1, .Nummer = 4711}
        adr.LoadAdressdaten()
        Dim v As New Variablen
        ' Names are built from the prefix "Adr." plus each variable's own name.
        adr.DruckVariablenDefinieren("Adr.", v, False)
        Assert.Equal("Stammkunden", v.Werte("Adr.UntergruppeText"))
        Assert.Equal("gut", v.Werte("Adr.Bonität.Bezeichnung"))
        Assert.Equal(65280, CInt(v.Werte("Adr.Bonität.Ampelfarbe")))
        Assert.Equal("Hobby", v.Werte("Adr.Userdef.Bezeichnung1"))
        ' User field 2 has no row yet still yields a variable, with an empty text.
        Assert.Equal("", v.Werte("Adr.Userdef.Bezeichnung2"))
    End Sub

    <Fact>
    Public Sub HauswaehrungAusVorgabenUndUmrechnungUeberFaktorEUR()
        ' Currency ID 2, with factor 0.95 against the euro.
        SqlConnect.RunSql("INSERT INTO Währungen (WKZID, WKZ, FaktorEUR, DINWKZ) VALUES (2, 'Fr', 0.95, 'CHF')")
        ' Makes ID 2 the home currency.
        Vorgaben.VorgabeInt.SaveVorgabewert("Hauswaehrung", 2, 1)
        Assert.Equal("CHF", Waehrung.GetHauswaehrung().DINWKZ)
        Assert.Equal("CHF", Waehrung.GetDruckwaehrung().DINWKZ)   ' no own setting: the home currency
        ' 95 in the home currency at factor 0.95 gives 95 / 0.95 = 100 in currency 1.
        Assert.Equal(100, Waehrung.WährungWechseln(Waehrung.GetHauswaehrung(), Waehrung.GetWaehrung(CByte(1)), 95), 6)
        ' The other way: 100 EUR × 0.95 = 95 Fr.
        Assert.Equal(95, Waehrung.WährungWechseln("EUR", "Fr", 100), 6)
        ' An unknown currency has no ID and leaves amounts as they are.
        Assert.Equal(-1, Waehrung.GetWaehrung("XYZ").WKZID)
        Assert.Equal(100, Waehrung.WährungWechseln("XYZ", "CHF", 100), 6)
    End Sub

End Class
