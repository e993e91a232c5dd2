Imports Quatero.Basis.Datenbank
Imports quatero.RALDEREL
Imports Xunit
Imports Import = quatero.RALDEREL.ImportInterface

''' <summary>
''' The RALDEREL catalogue as the Access front end opens it (RALDERELApplication.Init): its settings
''' with the export variants, and a catalogue imported through an add-in's chapter collection, read
''' back into the window's tree.
''' </summary>
Public Class RALDERELTests
    Implements IClassFixture(Of ServerFixture)

    Private Shared ReadOnly Modul As Type = GetType(RALDERELApplication).Assembly.GetType("quatero.RALDEREL.modGlobal")

    Public Sub New(server As ServerFixture)
        ' The Access front end hands in its application; its macro gives the connection.
        Dim access As New Microsoft.Office.Interop.Access.Application
        Dim verbindung As String = SqlConnect.GetConnectionString()
        access.Makros("AccessGetADOConnection") = Function(args) CObj(verbindung)
        Call New RALDERELApplication().Init(access)
    End Sub

    <Fact>
    Public Sub DieEinstellungenHabenDieStandardExportvariante()
        Dim varianten = New clsRALDERELProgEinstellungen().ExportVarianten
        Assert.Equal(1, varianten.Count())
        Assert.Equal(8S, varianten.Item(1).BauelementLeistungExportArt)
        Assert.True(varianten.Item(1).Standard)
    End Sub

    <Fact>
    Public Sub EinImportierterKatalogStehtMitSeinenUnterteilungenImBaum()
        Dim kapitel As New Import.clsRALDERELKapitel With {.Nr = 3, .Bezeichnung = "Heizung"}
        Dim element = kapitel.AddBaugruppe(1, "Kessel").AddBauelement(2, "Gaskessel")
        element.AddBauelementUnterteilung("bis 20 kW").AddLeistung(1, "Brenner reinigen", 30)
        element.AddBauelementUnterteilung("über 20 kW").AddLeistung(1, "Brenner reinigen", 45)
        Dim katalog As New Collection From {kapitel}
        Modul.GetMethod("KapitelCollectionImportieren").Invoke(Nothing, {SqlConnect.GetSqlConNeu(), katalog})

        ' The labour minutes per subdivision; the base subdivision holds the base value.
        Dim minuten = SqlConnect.GetData("SELECT u.Bezeichnung, l.Lohnminuten, l.IstGrundWert FROM RALDEREL_tabLeistungLohnminuten l " &
                                         "INNER JOIN RALDEREL_tabBauelementUnterteilung u ON u.BauelementTeilID = l.BauelementTeilID ORDER BY u.BauelementTeilID")
        Assert.Equal({"Grundwerte:30:True", "bis 20 kW:30:False", "über 20 kW:45:False"},
                     minuten.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & CBool(r(2))))

        ' As frmHaupt loads its tree: chapter, assembly, one component per subdivision, their service.
        Dim baum As New evrovanRALDERELTreeView
        Dim args = {baum, New Collection, New Quatero.Controls.EvrovanTextBox, New Quatero.Controls.EvrovanTextBox, New Quatero.Controls.EvrovanTextBox, Nothing}
        GetType(RALDERELApplication).Assembly.GetType("quatero.RALDEREL.DB_Objects").GetMethod("BaumÜberSQLServerFüllen").Invoke(Nothing, args)
        Dim kap = baum.Nodes.Cast(Of TreeNode).Single()
        Assert.Equal("3. Heizung", kap.Text)
        Dim gruppe = kap.Nodes.Cast(Of TreeNode).Single()
        Assert.Equal({"3.1.2. Gaskessel (Grundwerte)", "3.1.2. Gaskessel (bis 20 kW)", "3.1.2. Gaskessel (über 20 kW)"}, gruppe.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal(3, CType(args(1), Collection).Count)
    End Sub
End Class
