' Starts each test client's program through its generated application class, found by reflection,
' and checks the main form that start produces. The constructor copies the "SqlServerTest"
' company's ODBC connect string into its test-client section and makes "SqlServerTest" the
' test-client company stored under "Evrovan". It keeps the previous value so Dispose can write it
' back. Hauptform builds the form, and the facts look up controls by name to check the user combo,
' the connection string and the development-PC switch. Parallel runs are off because every fact
' reads and writes the same registry settings.
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test client opens its main form through its own start (My.Application's main form). The
''' settings form takes the company stored under "Evrovan" and that company's connection, here the
''' SQL Server stand-in, and lists the program's users from the database.
''' </summary>
Public Class StartTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    ''' <summary>
    ''' The "TestClientFirma" value found before the fact ("Evrovan" when none is stored), written
    ''' back in Dispose.
    ''' </summary>
    Private ReadOnly FirmaVorher As String

    ''' <summary>
    ''' xUnit creates a new instance for each fact, so this setup and Dispose surround every single
    ''' test.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ' RegistryFirma picks the company the following Get and SaveSetting calls address, so the
        ' order matters: the connect string is read and saved while it is "SqlServerTest", and
        ' only then is the company switched to "Evrovan".
        RegistryStr.RegistryFirma = "SqlServerTest"
        RegistryStr.SaveSetting(RegistrySection.TestClient, "ODBC_Connect", RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect"))
        RegistryStr.RegistryFirma = "Evrovan"
        FirmaVorher = RegistryStr.GetSetting(RegistrySection.TestClient, "TestClientFirma", "Evrovan")
        RegistryStr.SaveSetting(RegistrySection.TestClient, "TestClientFirma", "SqlServerTest")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RegistryStr.RegistryFirma = "Evrovan"
        RegistryStr.SaveSetting(RegistrySection.TestClient, "TestClientFirma", FirmaVorher)
    End Sub

    ''' <summary>Runs the program's start as far as its main form, and shows the form.</summary>
    Private Shared Function Hauptform(programm As Assembly) As Form
        Dim typ = programm.GetTypes().Single(Function(t) t.Name = "MyApplication")
        Dim app = Activator.CreateInstance(typ)
        Const Geschuetzt = BindingFlags.Instance Or BindingFlags.NonPublic
        ' Only the protected OnCreateMainForm is invoked, not the application's Run, so no startup
        ' events run; Show and one DoEvents then process the form's pending messages.
        typ.GetMethod("OnCreateMainForm", Geschuetzt).Invoke(app, Nothing)
        Dim form = DirectCast(typ.GetProperty("MainForm", Geschuetzt).GetValue(app), Form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub PruefeEinstellungen(einstellungen As Quatero.Test.TestClient.frmEinstellungen)
        ' Find with True also searches nested containers, and Single fails the test unless exactly
        ' one control has the name.
        Dim benutzer = DirectCast(einstellungen.Controls.Find("cmbSachbearbeiter", True).Single(), ComboBox)
        Assert.Equal("Administrator", benutzer.Text)
        Assert.Contains("127.0.0.1", SqlConnect.ConnectionString)
    End Sub

    <Fact>
    Public Sub Einstellungen_OeffnenUeberDenStart_MitBenutzernAusDerDatenbank()
        Dim form = Hauptform(GetType(Quatero.Test.TestClient.frmEinstellungen).Assembly)
        Try
            PruefeEinstellungen(DirectCast(form, Quatero.Test.TestClient.frmEinstellungen))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BasisTestClient_OeffnetUeberDenStart_MitDenEinstellungenAlsUnterform()
        Dim form = Hauptform(GetType(Quatero.Basis.TestClient.Form1).Assembly)
        Try
            Assert.IsType(Of Quatero.Basis.TestClient.Form1)(form)
            ' The Basis client carries the settings form inside SubFormHolder1, so the same checks
            ' run on its SubForm.
            Dim halter = DirectCast(form.Controls.Find("SubFormHolder1", True).Single(), SubFormHolder)
            PruefeEinstellungen(DirectCast(halter.SubForm, Quatero.Test.TestClient.frmEinstellungen))
        Finally
            form.Close()
        End Try
    End Sub
    <Fact>
    Public Sub DerSchalterEntwicklungsPC_GiltFuerDieBasis()
        Dim form = Hauptform(GetType(Quatero.Test.TestClient.frmEinstellungen).Assembly)
        Try
            Dim schalter = DirectCast(form.Controls.Find("chkEntwicklungsPC", True).Single(), CheckBox)
            ' Sets the opposite state first and then the starting one, so IsDebug is checked both
            ' ways and the box ends as it began; e.g. unchecked at start gives True, then False.
            For Each wert In {Not schalter.Checked, schalter.Checked}
                schalter.Checked = wert
                Assert.Equal(wert, Quatero.Basis.App.IsDebug())
            Next
        Finally
            form.Close()
        End Try
    End Sub
End Class
