' Settings form for the test client, keeping its values in the registry. The constructor fixes the
' registry company, fills the company and debug fields, then calls Init. Init reruns program
' initialisation, reads the connection string and tool paths under the typed company, and builds
' the SQL connection string. Each Leave handler saves its field and refreshes dependent state.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo

Public Class frmEinstellungen_dordeRel

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen NACH dem Aufruf von InitializeComponent() hinzufügen.
        RegistryStr.RegistryFirma = "DORDEREL-Buch"

        txtFirma.Text = RegistryStr.GetSetting(RegistrySection.TestClient, "TestClientFirma", "DORDEREL-Buch")

        chkEntwicklungsPC.Checked = Quatero.Basis.App.IsDebug

        Quatero.Basis.App.Softwarehaus = Datentypen.BaseSoftwarehausOption.Evrovan
        Init()
    End Sub

    Private Sub Init()
        Quatero.Basis.App.IsTest = True
        Dim ini As New ProgInit(Environment.GetCommandLineArgs)
        'reset neu
        ini.Init()

        ' Set after ini.Init so the reads below use the company typed in txtFirma.
        RegistryStr.RegistryFirma = txtFirma.Text
        txtConnectionString.Text = RegistryStr.GetSetting(RegistrySection.TestClient, "ODBC_Connect")
        SqlConnect.ConnectionString = Datenbank.SqlHilf.GetSQLADOString(txtConnectionString.Text, False)

        txtUtilPfad.Text = RegistryStr.GetSetting(RegistrySection.ExeFiles, "TestClientUtilPfad", "C:\")
        txtAccess.Text = RegistryStr.GetSetting(RegistrySection.ExeFiles, "TestClientAccessPfad", "C:\Programme\Microsoft Office\Office10\MSACCESS.EXE")

        SetUtilStatus()

        SetInit()
    End Sub

    ''' <summary>
    ''' Rebuilds the connection string from whatever is currently in txtConnectionString.
    ''' </summary>
    Public Sub SetInit()
        SqlConnect.ConnectionString = Datenbank.SqlHilf.GetSQLADOString(txtConnectionString.Text, False)
    End Sub



    ''' <summary>
    ''' Green marks a path that UtilSystem.FileExist finds, red one it does not.
    ''' </summary>
    Private Sub SetUtilStatus()
        If UtilSystem.FileExist(txtUtilPfad.Text) Then
            txtUtilPfad.ForeColor = Color.Green
        Else
            txtUtilPfad.ForeColor = Color.Red
        End If

        If UtilSystem.FileExist(txtAccess.Text) Then
            txtAccess.ForeColor = Color.Green
        Else
            txtAccess.ForeColor = Color.Red
        End If
    End Sub

    Private Sub txtFirma_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirma.Leave
        ' Init afterwards re-reads every setting under the newly typed company.
        RegistryStr.RegistryFirma = "Evrovan"
        RegistryStr.SaveSetting(RegistrySection.TestClient, "TestClientFirma", txtFirma.Text)

        Init()
    End Sub

    Private Sub btnSqlScripts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSqlScripts.Click
        ' Quotes typed by the user are stripped and the path re-wrapped, so "C:\a b.mdb" reaches
        ' Access as one argument.
        System.Diagnostics.Process.Start(txtAccess.Text, "/Runtime """ & txtUtilPfad.Text.Replace("""", "") & """ /cmd /update ")
    End Sub

    Private Sub txtUtilPfad_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUtilPfad.Leave
        RegistryStr.SaveSetting(RegistrySection.ExeFiles, "TestClientUtilPfad", txtUtilPfad.Text)
        SetUtilStatus()
    End Sub

    Private Sub txtAccess_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccess.Leave
        RegistryStr.SaveSetting(RegistrySection.ExeFiles, "TestClientAccessPfad", txtAccess.Text)
        SetUtilStatus()
    End Sub

    Private Sub chkEntwicklungsPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEntwicklungsPC.CheckedChanged
        ' Same registry key that UnitTestProvider.SetIsDebug writes.
        RegistryBool.SaveSetting(RegistrySection.EXEFiles, "EntwicklungsPC_IsDebug", chkEntwicklungsPC.Checked)
    End Sub
End Class
