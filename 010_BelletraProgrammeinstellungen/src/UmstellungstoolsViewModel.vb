' Backs a settings page with three commands: one replaces an old server path with a new one, one
' writes local workstation defaults, and one updates shortcut icons. On construction it takes the
' old path from the first usable UNC entry in Artikel_ELS_Verzeichnisse. It takes the new path
' from this machine's share or from the configured data path. The path change asks for
' confirmation, rewrites the old path in three tables and several registry settings, and then
' reports the number of rows changed. The defaults command asks several questions, writes fixed
' registry values and clears System_Nachrichten.
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Public Class UmstellungstoolsViewModel
    Inherits ViewModelNotifyPropertyChanged

    Sub New()
        LoadUmstellungspfade()
    End Sub

    ''' <summary>
    ''' Both properties stay Nothing when the lookup finds nothing usable. In that case
    ''' UmstellungStart does nothing.
    ''' </summary>
    Public Property AlterServerPfad As String
    Public Property NeuerServerPfad As String

    Private Sub LoadUmstellungspfade()
        Try

            ' On the database server host the new path is this machine's LiBraSDaten share, e.g.
            ' \\PC01\LiBraSDaten. On other machines it is the configured data path. Any error in
            ' the lookup is swallowed.
            If Quatero.Basis.Datenbank.SQLConnect.IsServer() Then
                NeuerServerPfad = String.Format("\\{0}\LiBraSDaten", Environment.MachineName)
            Else
                NeuerServerPfad = Quatero.Basis.App.ProgPfad.DatenPfad
            End If

            Dim Art_ELS_VerzeichnisseTableAdapter As New Belletra.Basis.tblArtikel_ELS_VerzeichnisseTableAdapters.Artikel_ELS_VerzeichnisseTableAdapter

            Dim Art_Els_Dat As Belletra.Basis.tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseDataTable = Art_ELS_VerzeichnisseTableAdapter.GetData




            If Art_Els_Dat Is Nothing OrElse Art_Els_Dat.Rows.Count = 0 Then
                Return
            End If


            For Each Art_Els_Row As Basis.tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseRow In Art_Els_Dat

                ' Only paths that start with \\ are considered, and the first one that parses ends
                ' the search.
                If Quatero.Basis.Datentypen.UtilString.NZ(Art_Els_Row.Pfad).StartsWith("\\") Then
                    Try

                        ' Keeps everything before LIBRASDATEN\, matched case-insensitively through
                        ' ToUpper, and then appends librasdaten. For \\SRV1\LiBraSDaten\Bilder,
                        ' InStr returns 8, so Substring(0, 7) keeps \\SRV1\. If the marker is
                        ' missing, InStr returns 0 and Substring(0, -1) throws. The catch then
                        ' moves on to the next row.
                        AlterServerPfad = Quatero.Basis.Datentypen.UtilString.BackslashAnhängen(Art_Els_Row.Pfad.Substring(0, InStr(Art_Els_Row.Pfad.ToUpper, "LIBRASDATEN\") - 1)) & "librasdaten"
                        Return
                    Catch ex As Exception

                    End Try
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    Private Sub UmstellungStart()
        ' VB treats Nothing as equal to an empty string in this comparison, so a path that was
        ' never found also skips the whole action.
        If AlterServerPfad <> "" And NeuerServerPfad <> "" Then

            ' Only the target path must exist on disk. The old path is never checked.
            If IO.Directory.Exists(NeuerServerPfad) Then
                Select Case EvrovanWpfMsgBox.Show("Umstellungstools", "Server umstellung", "Sollen alle Serverpfade jetzt umgestellt werden? Diese Vorgang kann nicht Rückgängig gemacht werden.", "Pfade umstellen", "Server-Pfade jetzt umstellen", "Umstellung abbrechen")
                    ' Only Yes runs the change. Every other result leaves the data untouched.
                    Case MsgBoxResult.Yes
                        DoUmstellung()

                    Case Else

                End Select
            Else
                EvrovanWpfMsgBox.Show("Umstellungstools", "Server umstellung", "Ziel-Freigabe konnte nicht gefunden werden. Aktions wird abgebrochen", "Freigabe nicht gefunden", "OK")
            End If
        End If
    End Sub

    Private Sub DoUmstellung()
        Dim i As Integer = 0

        ' Both paths end in a backslash, so REPLACE swaps path prefixes. With old
        ' \\SRV1\librasdaten\ and new \\PC01\LiBraSDaten\, \\SRV1\librasdaten\CFG\x.cfg becomes
        ' \\PC01\LiBraSDaten\CFG\x.cfg, while a folder such as \\SRV1\librasdaten2 does not match.
        AlterServerPfad = UtilString.BackslashAnhängen(AlterServerPfad.Trim)
        NeuerServerPfad = UtilString.BackslashAnhängen(NeuerServerPfad.Trim)


        Dim command As SqlClient.SqlCommand

        command = SqlConnect.CreateSqlCommand
        ' Each update touches only rows whose column contains the old path somewhere, because the
        ' LIKE pattern wraps it in %. Only Wert is cast to nvarchar(max) before REPLACE.
        command.CommandText = "UPDATE Vorgaben SET Wert = REPLACE(Cast(Wert as nvarchar(max)), @AlterServer, @NeuerServer) WHERE Wert LIKE @AlterServerWhere"
        command.Parameters.Add("@AlterServer", SqlDbType.VarChar).Value = AlterServerPfad
        command.Parameters.Add("@AlterServerWhere", SqlDbType.VarChar).Value = "%" & AlterServerPfad & "%"
        command.Parameters.Add("@NeuerServer", SqlDbType.VarChar).Value = NeuerServerPfad
        ' i adds up the affected rows of all three updates, e.g. 4 + 1 + 6 = 11, and that sum is
        ' the number shown at the end. Registry changes are not counted.
        i += command.ExecuteNonQuery()



        command = SqlConnect.CreateSqlCommand
        command.CommandText = "UPDATE VorgabewerteBestellExport SET BestellDatei = REPLACE(BestellDatei, @AlterServer, @NeuerServer) WHERE BestellDatei LIKE @AlterServerWhere"
        command.Parameters.Add("@AlterServer", SqlDbType.VarChar).Value = AlterServerPfad
        command.Parameters.Add("@AlterServerWhere", SqlDbType.VarChar).Value = "%" & AlterServerPfad & "%"
        command.Parameters.Add("@NeuerServer", SqlDbType.VarChar).Value = NeuerServerPfad
        i += command.ExecuteNonQuery()

        command = SqlConnect.CreateSqlCommand
        command.CommandText = "UPDATE Artikel_ELS_Verzeichnisse SET Pfad = REPLACE(Pfad, @AlterServer, @NeuerServer) WHERE Pfad LIKE @AlterServerWhere"
        command.Parameters.Add("@AlterServer", SqlDbType.VarChar).Value = AlterServerPfad
        command.Parameters.Add("@AlterServerWhere", SqlDbType.VarChar).Value = "%" & AlterServerPfad & "%"
        command.Parameters.Add("@NeuerServer", SqlDbType.VarChar).Value = NeuerServerPfad
        i += command.ExecuteNonQuery()

        ' The address-import folder gets the new server path. The SMS and e-mail entries below get
        ' the $Daten$ token in place of the old path, and a default is written when an entry is
        ' empty.
        ReplaceLocalSetting(Registry.RegistrySection.Allgemein, "AdrImport_InitDirectory", AlterServerPfad, NeuerServerPfad)

        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "SMS_BE", AlterServerPfad, "$Daten$", "$Daten$CFG\SMS_BE.CFG")
        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "SMS_WE", AlterServerPfad, "$Daten$", "$Daten$CFG\SMS_WE.CFG")
        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "SMS_FM", AlterServerPfad, "$Daten$", "$Daten$CFG\SMS_FM.CFG")

        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "eMail_BE", AlterServerPfad, "$Daten$", "$Daten$CFG\eMail_BE.CFG")
        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "eMail_WE", AlterServerPfad, "$Daten$", "$Daten$CFG\eMail_WE.CFG")
        ReplaceLocalSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "eMail_FM", AlterServerPfad, "$Daten$", "$Daten$CFG\eMail_FM.CFG")


        RegistryBool.SaveSetting(Registry.RegistrySection.Vorgabewerte_Benutzer, "HierUmSätzeBerechnen", True)

        EvrovanWpfMsgBox.ShowSimple(String.Format("Es wurden {0} Vorgabewerte auf {1} umgestellt.", i.ToString, NeuerServerPfad), "", "OK")
    End Sub

    ''' <summary>
    ''' A non-empty value has every occurrence of Value replaced, case-sensitively through
    ''' String.Replace, and is saved only if it changed. An empty value gets DefaultIfNotSet unless
    ''' that is empty too. Example: \\SRV1\librasdaten\CFG\SMS_BE.CFG, with Value
    ''' \\SRV1\librasdaten\ and ReplaceWith $Daten$, becomes $Daten$CFG\SMS_BE.CFG.
    ''' </summary>
    Private Sub ReplaceLocalSetting(Section As RegistrySection, Key As String, Value As String, ReplaceWith As String, Optional DefaultIfNotSet As String = "")
        Dim CurrentValue As String = RegistryStr.GetSetting(Section, Key, "")

        If CurrentValue <> "" Then
            Dim NewValue As String = CurrentValue.Replace(Value, ReplaceWith)
            If CurrentValue <> NewValue Then
                RegistryStr.SaveSetting(Section, Key, NewValue)
            End If
        Else
            If DefaultIfNotSet = "" Then Return

            RegistryStr.SaveSetting(Section, Key, DefaultIfNotSet)
        End If
    End Sub

    Private Sub ChangeShortcutIcon()
        RegistryBool.SaveSetting(RegistrySection.Einstellungen_Not_PC_Spezifisch, "LibrasIconGetauscht2022", False)
        LiBraSUpdateHandler.UpdateLiBraSShortcutIcons()
    End Sub
    Private Sub WriteDefaultRegSettings()
        ' Only No aborts. Any other result goes on to overwrite the six SMS and e-mail entries,
        ' even ones that already hold a value.
        Select Case Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Vorgaben_Umstellungstools", "IsKasse", "Sollen die lokalen Standardeinstellungen geschrieben werden?", "Kasse?", "Lokale Vorgaben schreiben", "abbrechen")
            Case MsgBoxResult.No
                Return
        End Select

        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "SMS_BE", "$Daten$CFG\SMS_BE.CFG")
        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "SMS_WE", "$Daten$CFG\SMS_WE.CFG")
        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "SMS_FM", "$Daten$CFG\SMS_FM.CFG")

        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "eMail_BE", "$Daten$CFG\eMail_BE.CFG")
        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "eMail_WE", "$Daten$CFG\eMail_WE.CFG")
        RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "eMail_FM", "$Daten$CFG\eMail_FM.CFG")

        ' The answer sets two opposite flags: Yes gives ek_ansehen False and KasseStarten True,
        ' and any other answer gives the reverse.
        Select Case Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Vorgaben_Umstellungstools", "IsKasse", "Wird dieser Rechner zum Kassieren benutzt?", "Kasse?", "Dieser Rechner ist eine Kasse", "Hier wird nicht kassiert")
            Case MsgBoxResult.Yes
                RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "ek_ansehen", False)
                RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "KasseStarten", True)
            Case Else
                RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "ek_ansehen", True)
                RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "KasseStarten", False)
        End Select

        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "CheckForImportFile", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "RechnungAddiert", True)

        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "PushInfosAnzeigen", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "KasseAnzeigen", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "BestellungenAnzeigen", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "StapelBestAnzeigen", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "KundenreservierungShortcut", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "SchnellEingangAnzeigen", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "Schulbuch", True)
        RegistryBool.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "DispoListeShortcut", True)


        ' On Yes, a temporary ExterneBibliographieViewModel is filled, its access data and local
        ' settings are saved, and CleanUp runs.
        If EvrovanWpfMsgBox.ShowSimple("Soll versucht werden die Bibliografie-Zugangsdaten von anderen Rechnern zu übernehmen?", "Bibliografie Zugangsdaten", "Zugangsdaten übernehmen", "Nicht übernehmen") = MsgBoxResult.Yes Then
            Dim DiscoveryVm As New ExterneBibliographieViewModel
            DiscoveryVm.AddAllBiblioSettings(True)
            DiscoveryVm.SaveZugangsdaten()
            DiscoveryVm.SaveLocalSettings()
            DiscoveryVm.CleanUp()
        End If

        ' The SMTP prompt appears only if host, user name, password and sender are all set, with
        ' none of them empty or equal to 0. Accepting turns off the MAPI flag and selects SMTP for
        ' this user.
        If VorgabeStr.GetVorgabewert("SMTPCLIENT_Host", "") <> "" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Username", "") <> "" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Password", "") <> "" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Absender", "") <> "" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Host", "") <> "0" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Username", "") <> "0" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Password", "") <> "0" AndAlso
            VorgabeStr.GetVorgabewert("SMTPCLIENT_Absender", "") <> "0" Then
            If EvrovanWpfMsgBox.ShowSimple("Es wurden SMTP Zugangsdaten gefunden. Soll das SMTP Sende-Profil an diesem Rechner aktiviert werden?", "SMTP Profil", "SMTP aktivieren", "nicht aktivieren") = MsgBoxResult.Yes Then
                VorgabeBool.SaveVorgabewert("EmailMapiNichtVerwenden", False)
                RegistryStr.SaveSetting(RegistrySection.Vorgabewerte_Benutzer, "EmailSchnittstelle", "SMTP")
            End If
        End If


        ' Runs whatever the answers were and deletes every row of System_Nachrichten, since the
        ' statement has no WHERE clause.
        SQLConnect.RunSql("DELETE FROM System_Nachrichten", True, False, 30)
    End Sub

    ''' <summary>
    ''' Writes Value only when the key is missing or empty, so existing settings are kept.
    ''' </summary>
    Private Sub WriteSettingIfNotExists(Section As RegistrySection, Key As String, Value As String)
        Dim CurrentValue As String = RegistryStr.GetSetting(Section, Key, "")
        If CurrentValue = "" Then
            RegistryStr.SaveSetting(Section, Key, Value)
        End If
    End Sub
    Private _CmdUmstellen As UiDelegateCommand
    Public ReadOnly Property CmdUmstellen As System.Windows.Input.ICommand
        Get
            ' In the designer no command is built and the binding gets Nothing. At run time the
            ' command is created on first access and the same instance is returned afterwards. The
            ' two command properties below follow the same pattern.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            End If
            If _CmdUmstellen Is Nothing Then
                _CmdUmstellen = New UiDelegateCommand(AddressOf UmstellungStart)
            End If
            Return _CmdUmstellen
        End Get
    End Property

    Private _CmdSetDefaultRegSettings As UiDelegateCommand
    Public ReadOnly Property CmdSetDefaultRegSettings As System.Windows.Input.ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            End If
            If _CmdSetDefaultRegSettings Is Nothing Then
                _CmdSetDefaultRegSettings = New UiDelegateCommand(AddressOf WriteDefaultRegSettings)
            End If
            Return _CmdSetDefaultRegSettings
        End Get
    End Property

    Private _CmdChangeShortcutIcon As UiDelegateCommand
    Public ReadOnly Property CmdChangeShortcutIcon As System.Windows.Input.ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            End If
            If _CmdChangeShortcutIcon Is Nothing Then
                _CmdChangeShortcutIcon = New UiDelegateCommand(AddressOf ChangeShortcutIcon)
            End If
            Return _CmdChangeShortcutIcon
        End Get
    End Property
End Class
