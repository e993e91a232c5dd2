' Settings form for the test client. The constructor reads the company name from a fixed registry
' key and runs Init. Init points the registry helper at that company, loads the connection string,
' runs program initialisation, fills the clerk list from the database and restores two tool paths.
' SetInit then copies the form's company, connection and selected clerk into the shared settings
' used elsewhere. Leaving a text box saves its value to the registry, and leaving the company box
' also reruns Init for the new company.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo

Public Class frmEinstellungen

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        RegistryStr.RegistryFirma = "Evrovan"
        txtFirma.Text = RegistryStr.GetSetting(RegistrySection.TestClient, "TestClientFirma", "Evrovan")

        ' The handler is wired by Handles, so setting Checked here raises CheckedChanged whenever
        ' the value differs from the designer default, and that writes the debug flag back to the
        ' registry.
        chkEntwicklungsPC.Checked = App.IsDebug()

        Init()
    End Sub

    Private Sub Init()

        App.IsTest = True

        ' This is set before the reads below so they use the company currently in txtFirma.
        RegistryStr.RegistryFirma = txtFirma.Text

        txtConnectionString.Text = RegistryStr.GetSetting(RegistrySection.TestClient, "ODBC_Connect")
        SqlConnect.ConnectionString = Datenbank.SqlHilf.GetSQLADOString(txtConnectionString.Text, False)

        '#########################################################################
        Dim p As New Basis.ProgInit(Environment.GetCommandLineArgs())
        p.RegistryFirma = RegistryStr.RegistryFirma
        p.Init()
        '#########################################################################

        Try
            Dim sql As String
            sql = "SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung " & _
                    " FROM pm_Ressourcen " & _
                    " WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle')) " & _
                    " ORDER BY pm_Ressourcen.Bezeichnung"

            ' If the connection or query fails, the exception is swallowed and the combo box stays
            ' unbound, so the rest of Init still runs.
            Dim tb As DataTable = SqlConnect.GetData(sql)

            cmbSachbearbeiter.DataSource = tb
            cmbSachbearbeiter.DisplayMember = "Bezeichnung"
            cmbSachbearbeiter.ValueMember = "RessourceID"
            ' This preselects the resource with ID 1, and SetInit reads this selection at the end
            ' of Init.
            cmbSachbearbeiter.SelectedValue = 1
        Catch ex As Exception

        End Try

        txtUtilPfad.Text = RegistryStr.GetSetting(RegistrySection.Allgemein, "TestClientUtilPfad", "C:\")
        txtAccess.Text = RegistryStr.GetSetting(RegistrySection.Allgemein, "TestClientAccessPfad", "C:\Programme\Microsoft Office\Office10\MSACCESS.EXE")

        SetUtilStatus()
        SetInit()

    End Sub

    Sub SetInit()

        RegistryStr.RegistryFirma = txtFirma.Text

        SqlConnect.ConnectionString = Datenbank.SqlHilf.GetSQLADOString(txtConnectionString.Text, False)

        ' CInt of Nothing gives 0, so with no selection the current user id becomes 0.
        ZugriffRecht.CurrentUserId = CInt(cmbSachbearbeiter.SelectedValue)

    End Sub

    Private Sub SetUtilStatus()

        If UtilSystem.FileExist(txtUtilPfad.Text) Then
            txtUtilPfad.ForeColor = System.Drawing.Color.Green
        Else
            txtUtilPfad.ForeColor = System.Drawing.Color.Red
        End If

        If UtilSystem.FileExist(txtAccess.Text) Then
            txtAccess.ForeColor = System.Drawing.Color.Green
        Else
            txtAccess.ForeColor = System.Drawing.Color.Red
        End If

    End Sub

    Private Sub txtFirma_Leave(sender As System.Object, e As System.EventArgs) Handles txtFirma.Leave
        ' The chosen company is always saved under the fixed "Evrovan" key, because the
        ' constructor reads it back from there. Saving it under the current company would lose it
        ' on the next start.
        RegistryStr.RegistryFirma = "Evrovan"
        RegistryStr.SaveSetting(RegistrySection.TestClient, "TestClientFirma", txtFirma.Text)
        Init()
    End Sub

    Private Sub btnSqlScripts_Click(sender As System.Object, e As System.EventArgs) Handles btnSqlScripts.Click
        'Access bzw. UtilAccess starten
        System.Diagnostics.Process.Start(txtAccess.Text, "/Runtime """ & txtUtilPfad.Text & """ /cmd /update ")
    End Sub

    Private Sub txtUtilPfad_Leave(sender As System.Object, e As System.EventArgs) Handles txtUtilPfad.Leave
        ' The path is recoloured right after saving so its colour matches the path just entered.
        RegistryStr.SaveSetting(RegistrySection.Allgemein, "TestClientUtilPfad", txtUtilPfad.Text)
        SetUtilStatus()
    End Sub

    Private Sub txtAccess_Leave(sender As System.Object, e As System.EventArgs) Handles txtAccess.Leave
        RegistryStr.SaveSetting(RegistrySection.Allgemein, "TestClientAccessPfad", txtAccess.Text)
        SetUtilStatus()
    End Sub

    Private Sub chkEntwicklungsPC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEntwicklungsPC.CheckedChanged

        RegistryBool.SaveSetting(RegistrySection.EXEFiles, "EntwicklungsPC_IsDebug", chkEntwicklungsPC.Checked)

    End Sub
End Class
