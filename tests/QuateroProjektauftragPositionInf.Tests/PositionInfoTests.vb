Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Projektauftrag.AddInInterface
Imports Quatero.Projektauftrag.PositionInfoAnzeige
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>An add-in as the add-in folder holds them: notes what the position window hands it.</summary>
Public Class TestAddIn
    Inherits BaseAnzeigeControl

    Public Shared ReadOnly Geladen As New List(Of String)

    Public Overrides Function GetOptionPK() As String
        Return "PosInfoTest"
    End Function

    Public Overrides Sub LoadPositionData(AuftragNr As String, SonstKey As String, AuftragStatus As Integer, LfdZaehler As Integer)
        Geladen.Add(String.Join("|", AuftragNr, SonstKey, AuftragStatus, LfdZaehler))
    End Sub

    Public Overrides Sub DetailsEinblenden()
        Geladen.Add("Details")
    End Sub

    Public Overrides Sub DetailsAusblenden()
        Geladen.Add("Kopf")
    End Sub
End Class

''' <summary>
''' The position info window and its options, opened through the COM class as the Access front end
''' does. No Access application is handed in (its stand-in answers no macros), so the database and
''' the user's settings are the fixture's. The add-in folder holds this test assembly.
''' </summary>
Public Class PositionInfoTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    Private ReadOnly Firma As String = "PosInfoTest" & Process.GetCurrentProcess().Id
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Firma, "ABAddIn")
    Private ReadOnly Anzeige As New evrovanPositionInfoAnzeige

    Public Sub New(server As ServerFixture)
        Directory.CreateDirectory(Ordner)
        File.Copy(GetType(TestAddIn).Assembly.Location, Path.Combine(Ordner, "TestAddIn.dll"), True)
        Anzeige.Init(Nothing)
        RegistryStr.RegistryFirma = Firma
        Sql("DELETE FROM Vorgaben WHERE Feldname LIKE 'PosInfoTest%'")
        TestAddIn.Geladen.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposed, not closed: closing ends the application, as the front end wants it.
        For Each frm In Application.OpenForms.OfType(Of frmPosAnzeige)().ToList()
            frm.Dispose()
        Next
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\" & Firma, False)
        Directory.Delete(Path.GetDirectoryName(Ordner), True)
    End Sub

    Private Shared Sub Sql(text As String, ParamArray werte As Object())
        Using con As New SqlConnection(SqlConnect.ConnectionString), cmd As New SqlCommand(text, con)
            For i = 0 To werte.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, werte(i))
            Next
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Opens the window as the front end does and loads the add-ins of the folder.</summary>
    Private Function Fenster() As TestAddIn
        Anzeige.Show()
        Dim frm = Application.OpenForms.OfType(Of frmPosAnzeige)().Single()
        ' LoadAddIns takes the folder from the Access project, which can't be had here.
        Anzeige.AddInPfad = Ordner & "\"
        frm.AddInsFürPosAnzeigeLaden()
        Return frm.Controls(0).Controls.OfType(Of TestAddIn)().Single()
    End Function

    <Fact>
    Public Sub Position_LaedtDasAddInMitDetails()
        Dim addIn = Fenster()
        Anzeige.SetAuftragDaten("A100", "K1", 10)
        Anzeige.SetPosition(3)
        Assert.True(Anzeige.Aktiv())
        Assert.True(addIn.Visible)
        Assert.Equal({"A100|K1|10|3", "Details"}, TestAddIn.Geladen)
    End Sub

    <Fact>
    Public Sub Anzeigemodus_JeStatus_AusDerVorgabeBisDerBenutzerEinenHat()
        Vorgabe.SaveVorgabewert("PosInfoTest20", "2")
        Vorgabe.SaveVorgabewert("PosInfoTest30", "1")
        Vorgabe.SaveVorgabewert("PosInfoTest40", "2")
        RegistryStr.SaveSetting(RegistrySection.AppUser, "PosInfoTest40", "0")
        Dim addIn = Fenster()

        Anzeige.SetAuftragDaten("A100", "", 20)
        Anzeige.SetPosition(1)
        Assert.False(addIn.Visible)
        Assert.Empty(TestAddIn.Geladen)

        Anzeige.SetAuftragDaten("A100", "", 30)
        Anzeige.SetPosition(2)
        Assert.True(addIn.Visible)
        Assert.Equal("+", addIn.PlusMinus.Text)
        Assert.Equal({"A100||30|2", "Kopf"}, TestAddIn.Geladen)

        ' The user's value was taken from the standard once; a later standard doesn't reach it.
        Vorgabe.SaveVorgabewert("PosInfoTest30", "2")
        Assert.True(addIn.AnzeigeImStatus(30))
        Assert.True(addIn.AnzeigeMitDetaildaten(40))
    End Sub

    <Fact>
    Public Sub Optionen_ZeigenDieAuftragsstatusUndSpeichernSieAlsStandard()
        Sql("DELETE FROM Auftrag_Status")
        Sql("INSERT INTO Auftrag_Status (StatusNr, StatusText) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)", 10, "Angebot", 20, "Auftrag", 90, "Erledigt")
        Dim texte As String = Nothing
        Dim uhr As New Timer With {.Interval = 200}
        AddHandler uhr.Tick, Sub()
                                 uhr.Stop()
                                 Dim frm = Application.OpenForms.OfType(Of frmAddInOptionen)().Single()
                                 Dim optionen = frm.Controls.Find("evrovanBaseABAnzeigeAddInOptions", True).Cast(Of evrovanBaseABAnzeigeAddInOptions)().Single()
                                 texte = String.Join("|", optionen.Controls.OfType(Of Quatero.Controls.evrovanLabel)().Where(Function(l) l.Name.StartsWith("LPosInfoTest")).Select(Function(l) l.Text))
                                 DirectCast(optionen.Controls("CB2"), ComboBox).SelectedValue = CShort(1)
                                 DirectCast(optionen.Controls("cmdAlsGlobal"), Button).PerformClick()
                                 frm.Close()
                             End Sub
        uhr.Start()
        Anzeige.AddInPfad = Ordner & "\"
        Anzeige.ShowDialog_Optionen()
        Assert.Equal("Angebot|Auftrag", texte)
        Assert.Equal("0", Vorgabe.GetVorgabewert("PosInfoTest10"))
        Assert.Equal("1", Vorgabe.GetVorgabewert("PosInfoTest20"))
        Assert.Null(Vorgabe.GetVorgabewert("PosInfoTest90"))
        Assert.Equal(" 3", Vorgabe.GetVorgabewert("PosInfoTest_U"))   ' once per status and once for the button
    End Sub

End Class
