''' <summary>
''' Collects company details plus web-database and FTP credentials in a setup dialog and copies them
''' into the shared ObjectHandler.Grunddaten settings. Save first runs a completeness check, which
''' lets the user accept missing values after a yes/no prompt. It then copies trimmed field values
''' and fixed defaults into Allgemein and KOEZugang and closes the form. Two test buttons try the
''' web login and an FTP directory before saving. Typing an FTP user fills in the in and out folder
''' paths, and closing without a successful save asks for confirmation and can cancel the close.
''' </summary>
Public Class KOEWizzard

    Private objutil As New clsUtils
    ''' <summary>
    ''' Set to True only by a successful Save; FormClosing reads it to decide whether to ask before
    ''' letting the form close.
    ''' </summary>
    Private blnSetupOK As Boolean = False

    Public Property SetupOK() As Boolean
        Get
            Return blnSetupOK
        End Get
        Set(ByVal value As Boolean)
            blnSetupOK = value
        End Set
    End Property


    Private Sub cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Save.Click
        ' blnSetupOK must be True before Me.Close, otherwise FormClosing would show the abort
        ' prompt for a setup that was just completed.
        If checkAllEntriesOK() = True Then
            blnSetupOK = True
            DatenUebernehmen()
            Me.Close()
        End If
    End Sub

    Private Sub DatenUebernehmen()
        With ObjectHandler.Grunddaten.Allgemein
            .Firma_Name = txt_Firmenname.Text
            .Firma_Telefonnummer = txt_Telefonnummer.Text
        End With
        With ObjectHandler.Grunddaten.KOEZugang
            .propBenutzer = Trim(txt_Biblos_Benutzername.Text)
            .propPassword = Trim(txt_Biblos_Passwort.Text)
            .FTPPassword = Trim(txt_FTP_Passwort.Text)
            .FTPUser = Trim(txt_FTP_Benutzer.Text)
            .FTPReceiveFolder = Trim(txt_FTP_OUT.Text)
            .FTPSendFolder = Trim(txt_FTP_IN.Text)
            .FTPURL = Trim(txt_FTP_Server.Text)
            .propVerkehrsnummer = clsBaseFunctions.nz(Trim(txt_Verkehrsnummer.Text), "")
            ' Online use, the active Koenemann database and standard search are forced on,
            ' whatever the user entered.
            .propOnlineBenutzen = True
            .propUseDB_Koenemann = UseDBArt.Aktiv
            .propVerkehrsnummerLager = Trim(txt_Lagerverkehrsnummer.Text)
            .propIstStandardSuche = True
        End With
    End Sub

    Private Function checkAllEntriesOK() As Boolean
        ' Every field must be non-blank after trimming, and the FTP folders must not still hold
        ' the placeholder paths that the FTP user handler writes when that user is empty.
        If Not Trim(txt_Biblos_Benutzername.Text) = "" And _
               Not Trim(txt_Biblos_Passwort.Text) = "" And _
               Not Trim(txt_FTP_IN.Text) = "" And _
               Not Trim(txt_FTP_IN.Text) = "orders/?????/in" And _
               Not Trim(txt_FTP_OUT.Text) = "" And _
               Not Trim(txt_FTP_OUT.Text) = "orders/?????/out" And _
                Not Trim(txt_FTP_Passwort.Text) = "" And _
                Not Trim(txt_FTP_Server.Text) = "" And _
                Not Trim(txt_Verkehrsnummer.Text) = "" And _
                Not Trim(txt_FTP_Benutzer.Text) = "" And _
                Not Trim(txt_Firmenname.Text) = "" And _
                Not Trim(txt_Telefonnummer.Text) = "" Then
            Return True
        Else
            ' Answering Yes accepts the incomplete data anyway; any other answer falls through to
            ' False, so Save does nothing and the dialog stays open for editing.
            If objutil.showMessageYesNo("Es wurden nicht alle Daten versorgt. Sollen die Einstellungen wirklich so übernommen werden?", "ACHTUNG", "Einstellungen übernehmen", "Einstellungen bearbeiten", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                Return True 'nix checken
            End If
        End If
        Return False
    End Function

    Private Sub cmd_checkWebLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_checkWebLogin.Click
        Dim objBratavan As New clsBratavanApi(True)
        ' These credentials are written untrimmed into the shared KOEZugang before the test and
        ' stay there even if the wizard is later cancelled.
        ObjectHandler.Grunddaten.KOEZugang.propBenutzer = txt_Biblos_Benutzername.Text
        ObjectHandler.Grunddaten.KOEZugang.propPassword = txt_Biblos_Passwort.Text
        If objBratavan.OpenDatabase = True Then
            objutil.showMessageOK("Verbindungstest war erfolgreich", "Erfolg")
            objBratavan.CloseDatabase()
        Else
            objutil.showMessageOK("Verbindungsversuch fehlgeschlagen. Bitte überprüfen Sie die Zugangsdaten", "Fehler bei der Verbindung")
        End If
    End Sub

    Private Sub cmd_CheckFTPLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_CheckFTPLogin.Click
        If objutil.testFTP("ftp://" & txt_FTP_Server.Text & "/" & txt_FTP_OUT.Text & "/", txt_FTP_Benutzer.Text, txt_FTP_Passwort.Text, False) = True Then
            objutil.showMessageOK("Verbindungstest war erfolgreich", "Erfolg")
        Else
            objutil.showMessageOK("Verbindungsversuch fehlgeschlagen. Bitte überprüfen Sie die FTP Zugangsdaten", "Fehler bei der Verbindung")
        End If
    End Sub

    Private Sub btn_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub KOEWizzard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnSetupOK = False Then
            ' Any answer other than Yes cancels the close and keeps the wizard open.
            If objutil.showMessageYesNo("Soll der Konfigurationsvorgang abgebrochen werden? Einstellungen müssen dann alle manuell getätigt werden.", "Wirklich abbrechen?", "Konfiguration abbrechen", "Konfiguration fortsetzen", MessageBoxStyle.Standard) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
            blnSetupOK = False
        End If
    End Sub

    Private Sub txt_FTP_Benutzer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_FTP_Benutzer.TextChanged
        If Not txt_FTP_Benutzer.Text = "" Then
            ' For user abc the folders become orders/abc/in and orders/abc/out; each keystroke
            ' overwrites any manual edits to those folder fields.
            txt_FTP_IN.Text = "orders/" & txt_FTP_Benutzer.Text & "/in"
            txt_FTP_OUT.Text = "orders/" & txt_FTP_Benutzer.Text & "/out"
        Else
            ' These placeholder paths are what checkAllEntriesOK treats as not filled in.
            txt_FTP_IN.Text = "orders/?????/in"
            txt_FTP_OUT.Text = "orders/?????/out"
        End If
    End Sub

    Private Sub KOEWizzard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_Firmenname.Focus()
    End Sub


End Class
