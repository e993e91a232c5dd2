' Shows program and database location details in a dialog: executable path, stored database
' version, program version, data path, the registry ODBC string and the live SQL connection
' string. Load fills the fields. OK calls SetData, sets an OK result and closes; every other way
' of closing ends with Cancel. A button, whose visibility callers control through
' DBAktualisierenButtonVisible, empties the script version table and then runs the database
' update.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms

Public Class DatenbankStandort

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub DatenbankStandort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub DatenbankStandort_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing through Abbrechen or the window's close box has no OK result, so it is forced to
        ' Cancel; callers see OK only after btnOK.
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SetData()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnInitialisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialisieren.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The table is emptied before UpdateDatenbank runs. The success message shows only if
            ' both calls return without throwing, and Finally restores the cursor either way.
            DBConnect.SqlConnector.RunSql("TRUNCATE TABLE System_SQLScriptVersionen")
            DBConnect.UpdateDatenbank()
            EvrovanMsgBox.Show("Datenbank erfolgreich aktualisiert.", EvrovanMsgBoxStyle.PictureInformation, "Information")
        Catch ex As Exception
            Throw (ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadData()
        txtProgrammPfad.Text = Application.ExecutablePath
        txtDatenbankVersion.Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Version")
        txtProgrammVersion.Text = CStr(Globals.ProgrammVersion)
        txtDatenpfad.Text = ProgPfad.DatenPfad
        txtDatenbankVerbindung.Text = Basis.Registry.RegistryStr.GetSetting(Basis.Registry.RegistrySection.Pfade, "ODBC_Connect")
        Dim MySqlConnection As SqlConnection = DBConnect.SqlConnector.GetSqlCon()
        ' If no connection is returned, the ADO field keeps whatever text it already had.
        If MySqlConnection IsNot Nothing Then
            txtADODatenbankVerbindung.Text = MySqlConnection.ConnectionString
        End If
    End Sub

    Private Sub SetData()

    End Sub

    ''' <summary>
    ''' Passes straight through to the button's Visible flag, so it can be set before the dialog is
    ''' shown.
    ''' </summary>
    Public Property DBAktualisierenButtonVisible As Boolean
        Get
            Return btnInitialisieren.Visible
        End Get
        Set(value As Boolean)
            btnInitialisieren.Visible = value
        End Set
    End Property
End Class
