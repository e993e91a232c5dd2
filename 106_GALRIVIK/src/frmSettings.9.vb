' Keeps the settings form in step with the shared Grunddaten configuration: each handler copies a
' control's value into one of its sections the moment the control changes, so no separate save
' step runs here. Some handlers also enable, disable or show dependent controls based on the value
' just stored. Registering a provider checks the address data, calls a webservice client and
' writes the result into a checkbox, whose own handler then stores the flag. A path reset rewrites
' stored paths that sit under a program folder to defaults beneath the application's startup
' folder, after two confirmations.
Imports System.IO
Imports combit.ListLabel25
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Projekte.Galrivik.Order
Imports Webkeeper

Imports GALRIVIK.logic


Partial Public Class frmSettings
    Inherits Form


#Region "IBU"

    ''' <summary>
    ''' Like the other plain text handlers in this class, this stores the raw text on every
    ''' keystroke, with no trimming or validation, so values typed halfway are stored too.
    ''' </summary>
    Private Sub txt_IBU_FTP_IBUVerkehrsnummer_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_IBUVerkehrsnummer.TextChanged
        Grunddaten.IBUZugang.IBUVerkehrsnummer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_IBU_FTP_SendFolder_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_SendFolder.TextChanged
        Grunddaten.IBUZugang.FTPSendFolder = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_IBU_FTP_ELSFolder_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_ELSFolder.TextChanged
        Grunddaten.IBUZugang.FTPReceiveFolder = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The FTP inputs and the Austria checkbox take their Enabled state from the flag read back
    ''' from Grunddaten, so they always match what was stored. Unchecking disables the inputs but
    ''' keeps their stored values.
    ''' </summary>
    Private Sub check_FTP_IBU_Aktivate_CheckedChanged(sender As Object, e As EventArgs) Handles check_FTP_IBU_Aktivate.CheckedChanged
        Grunddaten.IBUZugang.FTPSendenAktiv = CType(sender, CheckBox).Checked
        Me.txt_IBU_FTP_ClearingPasswort.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_ELSFolder.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_IBUVerkehrsnummer.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_Passwort.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_SendFolder.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_URL.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
        Me.txt_IBU_FTP_User.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv

        Me.check_IBU_FTP_BestellsatzOesterreich.Enabled = Grunddaten.IBUZugang.FTPSendenAktiv
    End Sub

    Private Sub check_IBU_FTP_BestellsatzOesterreich_CheckedChanged(sender As Object, e As EventArgs) Handles check_IBU_FTP_BestellsatzOesterreich.CheckedChanged
        Grunddaten.IBUZugang.BestellsatzAustria = CType(sender, CheckBox).Checked
    End Sub

#End Region

#Region "Buchfreund"

    ''' <summary>
    ''' The combo's visible item text, not its SelectedIndex, is passed to getDbArt, so the result
    ''' depends on the item strings the combo shows.
    ''' </summary>
    Private Sub cmb_Buchfreund_UseDB_Buchfreund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Buchfreund_UseDB_Buchfreund.SelectedIndexChanged
        Grunddaten.BuchfreundZugang.propUseDB_Buchfreund = getDbArt(Me.cmb_Buchfreund_UseDB_Buchfreund.Text)
    End Sub

    ''' <summary>
    ''' The delivery address group is shown or hidden from the stored flag. Hiding it does not clear
    ''' the Lieferadresse fields already stored.
    ''' </summary>
    Private Sub check_AbweichendeLieferanschrift_CheckedChanged(sender As Object, e As EventArgs) Handles check_Buchfreund_AbweichendeLieferanschrift.CheckedChanged
        Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden = CType(sender, CheckBox).Checked
        Me.grp_Buchfreund_Lieferadresse.Visible = Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden
    End Sub

    Private Sub check_Buchfreund_OnlineBenutzen_CheckedChanged(sender As Object, e As EventArgs) Handles check_Buchfreund_OnlineBenutzen.CheckedChanged
        Grunddaten.BuchfreundZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Unlike the other text fields, the e-mail text is trimmed of surrounding blanks and passed
    ''' through nz with "" as its second argument before it is stored.
    ''' </summary>
    Private Sub txt_Buchfreund_EmailAdresse_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_EmailAdresse.TextChanged
        Grunddaten.BuchfreundZugang.EmailAdresse = nz(Trim(CType(sender, TextBox).Text), "")
    End Sub

    ''' <summary>
    ''' The delivery address handlers write into Lieferadresse one field at a time. TextChanged also
    ''' fires when code sets Text, so they run even while the group is hidden.
    ''' </summary>
    Private Sub txt_Buchfreund_LIEFERADRESSE_Firmenname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Firmenname.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Firmenname = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_LIEFERADRESSE_Vorname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Vorname.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Vorname = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_LIEFERADRESSE_Nachname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Nachname.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Nachname = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_LIEFERADRESSE_Strasse_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Strasse.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Strasse = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_LIEFERADRESSE_Hausnummer_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Hausnummer.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Hausnummer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_LIEFERADRESSE_Ort_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Ort.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Ort = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_Buchfreund_LIEFERADRESSE_PLZ_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_PLZ.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.PLZ = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_Buchfreund_LIEFERADRESSE_Land_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_LIEFERADRESSE_Land.TextChanged
        Grunddaten.BuchfreundZugang.Lieferadresse.Land = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' These mirror the delivery address handlers but write to Rechnungsadresse. They are declared
    ''' in reverse field order, which does not change behaviour.
    ''' </summary>
    Private Sub txt_Buchfreund_RECHNUNG_Land_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Land.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Land = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_PLZ_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_PLZ.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.PLZ = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Ort_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Ort.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Ort = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Hausnummer_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Hausnummer.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Hausnummer = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Strasse_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Strasse.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Strasse = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Nachname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Nachname.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Nachname = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Vorname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Vorname.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Vorname = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Buchfreund_RECHNUNG_Firmenname_TextChanged(sender As Object, e As EventArgs) Handles txt_Buchfreund_RECHNUNG_Firmenname.TextChanged
        Grunddaten.BuchfreundZugang.Rechnungsadresse.Firmenname = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The price and postage surcharge boxes store the typed text as it is. Nothing here parses it
    ''' or checks its range.
    ''' </summary>
    Private Sub txt_BUCHFREUND_PreisProzent_TextChanged(sender As Object, e As EventArgs) Handles txt_BUCHFREUND_PreisProzent.TextChanged
        Grunddaten.BuchfreundZugang.PreisProzentsatz = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_BUCHFREUND_PreisFix_TextChanged(sender As Object, e As EventArgs) Handles txt_BUCHFREUND_PreisFix.TextChanged
        Grunddaten.BuchfreundZugang.PreisFix = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_BUCHFREUND_Portoaufschlag_TextChanged(sender As Object, e As EventArgs) Handles txt_BUCHFREUND_Portoaufschlag.TextChanged
        Grunddaten.BuchfreundZugang.Portoaufschlag = CType(sender, TextBox).Text
    End Sub
    Private Sub check_Buchfreund_Portoaufschlag_CheckedChanged(sender As Object, e As EventArgs) Handles check_Buchfreund_Portoaufschlag.CheckedChanged
        Grunddaten.BuchfreundZugang.PortoAufschlagen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' The fixed-price and percentage checkboxes set separate flags. Nothing here makes them
    ''' exclusive, so both can be on at the same time.
    ''' </summary>
    Private Sub check_Buchfreund_Preis_Fix_CheckedChanged(sender As Object, e As EventArgs) Handles check_Buchfreund_Preis_Fix.CheckedChanged
        Grunddaten.BuchfreundZugang.PreisanzeigeErhoehenFix = CType(sender, CheckBox).Checked
    End Sub
    Private Sub check_Buchfreund_preis_Percent_CheckedChanged(sender As Object, e As EventArgs) Handles check_Buchfreund_preis_Percent.CheckedChanged
        Grunddaten.BuchfreundZugang.PreisanzeigeErhoehen = CType(sender, CheckBox).Checked
    End Sub


    ''' <summary>
    ''' Although it sits in this region, the handler writes to Grunddaten.Allgemein rather than
    ''' BuchfreundZugang. Its name ends in 2, but the control it handles is
    ''' check_ScharfeSucheUnterbindenBratavanKoe.
    ''' </summary>
    Private Sub check_ScharfeSucheUnterbinden2_CheckedChanged(sender As Object, e As EventArgs) Handles check_ScharfeSucheUnterbindenBratavanKoe.CheckedChanged
        Grunddaten.Allgemein.ScharfeSucheUnterbindenBratavanKoe = CType(sender, CheckBox).Checked
    End Sub


#End Region

#Region "PasswordFields Show or HIdde, needed by all Password Fields"
    ''' <summary>
    ''' One handler serves all ten listed password boxes. Alt+C switches masking on the box that has
    ''' focus, so the user can check what was typed.
    ''' </summary>
    Private Sub txt_KOE_Passwort_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        txt_KOE_Passwort.KeyDown,
        txt_KNV_Passwort.KeyDown,
        txt_Umbreit_Passwort.KeyDown,
        txt_Umbreit_FTP_Passwort.KeyDown,
        txt_Bratavan_Passwort.KeyDown,
        txt_VLB_Passwort.KeyDown,
        txt_IBU_FTP_Passwort.KeyDown,
        txt_Bratavan_FTP_Passwort.KeyDown,
        txt_KNV_FTP_Passwort.KeyDown,
        txt_KOE_FTP_Passwort.KeyDown


        ' Modifiers must equal Alt exactly, so Ctrl+Alt+C or Shift+Alt+C does nothing. A second
        ' Alt+C masks the text again. The stored password value is not touched.
        If e.KeyCode = Keys.C And e.Modifiers = Keys.Alt Then
            With CType(sender, TextBox)
                .UseSystemPasswordChar = Not .UseSystemPasswordChar
            End With
        End If
    End Sub


#End Region

#Region "Einstellunge Seite 2"

    ''' <summary>
    ''' This reads the checkbox field instead of casting sender; since only this control is handled,
    ''' the result is the same.
    ''' </summary>
    Private Sub check_NeueSucheBeiAlleWennKeineTreffer_CheckedChanged(sender As Object, e As EventArgs) Handles check_NeueSucheBeiAlleWennKeineTreffer.CheckedChanged
        Grunddaten.Allgemein.NeueSucheBeiAlleWennKeineTreffer = check_NeueSucheBeiAlleWennKeineTreffer.Checked
    End Sub

    Private Sub check_DetailbereichGruppieren_CheckedChanged(sender As Object, e As EventArgs) Handles check_DetailbereichGruppieren.CheckedChanged
        Grunddaten.Allgemein.DetailbereichGruppieren = (CType(sender, CheckBox).Checked)
    End Sub

    ''' <summary>
    ''' Both import-type radios share this handler. It picks its branch by the sender's Name and
    ''' never reads Checked, so the branch also runs for the button being cleared. Choosing
    ''' clipboard import disables the path box and the browse button but leaves the stored path as
    ''' it was.
    ''' </summary>
    Private Sub radio_ImportArt_ImportZwischenablage_CheckedChanged(sender As Object, e As EventArgs) Handles _
        radio_KNV_ImportArt_Zwischenablage.CheckedChanged,
        radio_KNV_Importart_ImportFile.CheckedChanged

        Select Case CType(sender, RadioButton).Name

            Case radio_KNV_Importart_ImportFile.Name
                Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Filebased
                txt_KNV_Import_PfadImportDatei.Enabled = True
                cmd_KNV_Import_PfadImportDatei.Enabled = True
            Case radio_KNV_ImportArt_Zwischenablage.Name
                Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Clipboard
                txt_KNV_Import_PfadImportDatei.Enabled = False

                cmd_KNV_Import_PfadImportDatei.Enabled = False
            Case Else
        End Select


    End Sub


    ''' <summary>
    ''' The three format radios use the same Name-based dispatch. A name that matches none of the
    ''' cases leaves KNV_ImportFormat unchanged.
    ''' </summary>
    Private Sub radio_Import_ImportFormat_KNV_CheckedChanged(sender As Object, _
                                                             e As EventArgs) Handles _
        radio_KNV_Import_ImportFormat_KNV.CheckedChanged,
        radio_KNV_Import_ImportFormat_CSV.CheckedChanged,
        radio_KNV_Import_ImportFormat_BWA.CheckedChanged

        Select Case CType(sender, RadioButton).Name
            Case radio_KNV_Import_ImportFormat_BWA.Name
                Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.BWA
            Case radio_KNV_Import_ImportFormat_CSV.Name
                Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.CSV
            Case radio_KNV_Import_ImportFormat_KNV.Name
                Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.KNV
        End Select

    End Sub


    Private Sub cmd_Import_PfadImportDatei_Click(sender As Object, _
                                                 e As EventArgs) Handles _
        cmd_KNV_Import_PfadImportDatei.Click

        ' OpenFileDialog1 is a form-level component, so the filter is set only for this call and
        ' cleared at the end so it does not carry over to other uses of the dialog.
        OpenFileDialog1.Filter = "Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                ' Setting the textbox raises its TextChanged, and that handler stores the path in
                ' Grunddaten.Import, so the browse button needs no write of its own. A cancelled
                ' dialog leaves both the box and the setting unchanged.
                Me.txt_KNV_Import_PfadImportDatei.Text = OpenFileDialog1.FileName
            End If
        End If
        OpenFileDialog1.Filter = ""
    End Sub


    Private Sub txt_Import_PfadImportDatei_TextChanged(sender As Object, _
                                                       e As EventArgs) Handles _
        txt_KNV_Import_PfadImportDatei.TextChanged

        ' This also catches typing in the path box. Each change overwrites KNV_PfadImportdatei
        ' with no check that the file exists.
        Grunddaten.Import.KNV_PfadImportdatei = txt_KNV_Import_PfadImportDatei.Text

    End Sub

    Private Sub check_Import_ActivateImport_CheckedChanged(sender As Object, _
                                                           e As EventArgs) Handles _
        check_Import_ActivateImport.CheckedChanged
        Grunddaten.Import.ImportActivated = CType(sender, CheckBox).Checked
    End Sub
    Private Sub check_Import_DelteFileAfterImport_CheckedChanged(sender As Object, _
                                                                 e As EventArgs) Handles _
        check_Import_DeleteFileAfterImport.CheckedChanged
        Grunddaten.Import.DeleteFileAfterImport = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Import_Intervall_TextChanged(sender As Object, _
                                                 e As EventArgs) Handles _
        txt_Import_Intervall.TextChanged
        ' An empty box returns without storing anything, so the user can clear the field before
        ' typing a new number while the previous interval stays in effect.
        If CType(sender, TextBox).Text = "" Then
            Exit Sub
        End If
        ' Text that is not numeric, such as "abc", is replaced with "3" and 3 is stored. Setting
        ' Text re-enters this handler, which takes the numeric branch and stores CInt("3") = 3 a
        ' second time. Numeric text such as "5" stores 5. A number beyond the Integer range passes
        ' IsNumeric, but CInt then throws an OverflowException.
        If Not IsNumeric(CType(sender, TextBox).Text) Then
            txt_Import_Intervall.Text = CStr(3)
            Grunddaten.Import.ImportIntervall = 3
        Else
            Grunddaten.Import.ImportIntervall = CInt(CType(sender, TextBox).Text)
        End If

    End Sub


    ''' <summary>
    ''' Switching the fast order path on also sets BestellbuchNichtOeffnen to True, and switching it
    ''' off sets it to False, so after this handler the two always hold the same value.
    ''' </summary>
    Private Sub check_SchnellerBestellweg_CheckedChanged(sender As Object, e As EventArgs) Handles check_SchnellerBestellweg.CheckedChanged

        Grunddaten.SettingsOrder.SchnellerBestellweg = CType(sender, CheckBox).Checked
        Grunddaten.SettingsOrder.BestellbuchNichtOeffnen = Grunddaten.SettingsOrder.SchnellerBestellweg

    End Sub


#End Region

#Region "Einstellungen Seite 3"

    Private Sub check_PreiseDrittanbieterAusblenden_CheckedChanged(sender As Object, e As EventArgs) Handles check_PreiseDrittanbieterAusblenden.CheckedChanged

        Grunddaten.Allgemein.PreiseDrittanbieterAusblenden = CType(sender, CheckBox).Checked

    End Sub

    ''' <summary>
    ''' The quick-print layout copies the value PfadArtikelliste holds at this moment; a later
    ''' change to PfadArtikelliste does not reach PfadSchnellDruck until a radio fires again.
    ''' Neither radio handler reads Checked, so each writes its path whenever its button changes
    ''' state, whether it is being set or cleared.
    ''' </summary>
    Private Sub radio_Schnelldruck_Normal_CheckedChanged(sender As Object, e As EventArgs) Handles radio_Schnelldruck_Normal.CheckedChanged
        Grunddaten.Allgemein.PfadSchnellDruck = Grunddaten.Allgemein.PfadArtikelliste

    End Sub

    Private Sub radio_SchnellDruck_Volltext_CheckedChanged(sender As Object, e As EventArgs) Handles radio_SchnellDruck_Volltext.CheckedChanged
        Grunddaten.Allgemein.PfadSchnellDruck = Grunddaten.Allgemein.PfadArtikellisteVolltext

    End Sub


    Private Sub check_Umbreit_OrderEbookFreigeschaltet_CheckedChanged(sender As Object, e As EventArgs) Handles check_Umbreit_OrderEbookFreigeschaltet.CheckedChanged
        Grunddaten.UmbreitZugang.UmbreitEbookBestellungFreigeschaltet = CType(sender, CheckBox).Checked
    End Sub
#End Region

#Region "Einstellungen Seite 4 "

    ''' <summary>
    ''' Cancelling the dialog changes nothing. The button's BackColor doubles as a preview, and the
    ''' setting is stored as a packed ARGB Integer through ToArgb. ColorDialog1 is shared and keeps
    ''' its Color between uses, so it opens on the last color picked with either button.
    ''' </summary>
    Private Sub cmd_choseColor_CDDVD_Click(sender As Object, e As EventArgs) Handles cmd_choseColor_CDDVD.Click

        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            cmd_choseColor_CDDVD.BackColor = ColorDialog1.Color
            Grunddaten.Allgemein.Color_CD_DVD = ColorDialog1.Color.ToArgb
        End If

    End Sub

    Private Sub cmd_choseColor_GesucheAmLager_Click(sender As Object, e As EventArgs) Handles cmd_choseColor_GesucheAmLager.Click

        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            cmd_choseColor_GesucheAmLager.BackColor = ColorDialog1.Color
            Grunddaten.Allgemein.Color_GesucheAmLager = ColorDialog1.Color.ToArgb
        End If
    End Sub

    ''' <summary>
    ''' This stores only the on/off flag for highlighting; the color itself is stored by the button
    ''' handler above.
    ''' </summary>
    Private Sub check_Hervorheben_CDDVD_CheckedChanged(sender As Object, e As EventArgs) Handles check_Hervorheben_CDDVD.CheckedChanged
        Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active = CType(sender, CheckBox).Checked
    End Sub

#End Region

#Region "ANGrbote Gesuche"


    Private Sub cmb_BELLETRA_UseDB_Gesuche_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_BELLETRA_UseDB_Gesuche.SelectedIndexChanged

        ' As with the other database combo, the visible item text is what getDbArt receives.
        Grunddaten.BelletraZugang.propUseDB_Gesuche = getDbArt(Me.cmb_BELLETRA_UseDB_Gesuche.Text)
    End Sub

    Private Sub check_BELLETRA_OnlineBenutzen_CheckedChanged(sender As Object, _
                                                            e As EventArgs) Handles _
        check_BELLETRA_OnlineBenutzen.CheckedChanged

        Grunddaten.BelletraZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked


    End Sub


    Private Sub cmb_BELLETRA_UseDB_Angebote_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_BELLETRA_UseDB_Angebote.SelectedIndexChanged
        Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = getDbArt(Me.cmb_BELLETRA_UseDB_Angebote.Text)
    End Sub

    ''' <summary>
    ''' Registration needs complete provider address data (alleDatenVersorgt) and a valid e-mail
    ''' address. Either failure shows a message and returns before any webservice call is made.
    ''' </summary>
    Private Sub cmd_Belletra_RegisterAnbieter_Click(sender As Object, _
                                                   e As EventArgs) Handles _
        cmd_Belletra_RegisterAnbieter.Click

        If (Grunddaten.BelletraZugang.AnbieterAdresse.alleDatenVersorgt) Then
            Dim strTis As New clsString
            ' The check runs on the textbox, which the e-mail handler below copies into
            ' AnbieterAdresse.Email on every change, so the address checked is the one that is
            ' sent.
            If Not strTis.isValidEmail(txt_Anbierter_email.Text) Then
                objUtil.showMessageOK("Keine gültige Email-Adresse angegeben. Registrieren nicht möglich",
                                      "Fehler beim registrieren.")
                Exit Sub
            End If

            ' The client is built for the Angebote search type. The Boolean from addAnbieter is
            ' written to the checkbox, whose CheckedChanged handler stores
            ' AngeboteGesucheEinstellenAktiv, so a failed registration leaves that flag False.
            Dim objBelletra As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "", False, False)
            check_BELLETRA_AngeboteGesucheEinstellenAktiv.Checked =
                objBelletra.addAnbieter(Grunddaten.BelletraZugang.AnbieterAdresse.toAnbieterStruct,
                                       ObjectHandler.GlobaleVariablen.Online_KundenID,
                                       BelleTra.WebService.WebService.KundenGruppe.Galrivik)

            ' On success the same Online_KundenID is kept as RegistrierteKundenNr and, converted
            ' with CInt, as the address's KdNummer, together with the customer group that was
            ' sent.
            If check_BELLETRA_AngeboteGesucheEinstellenAktiv.Checked Then
                '-- Registrieren erfolgreich-
                Grunddaten.BelletraZugang.RegistrierteKundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID
                Grunddaten.BelletraZugang.AnbieterAdresse.KdGruppe = BelleTra.WebService.WebService.KundenGruppe.Galrivik
                Grunddaten.BelletraZugang.AnbieterAdresse.KdNummer = CInt(ObjectHandler.GlobaleVariablen.Online_KundenID)
                objUtil.showPushInfo(
                    "Diese GALRIVIK Installation wurde erfolgreich für das Hinzufügen und kaufen von Angeboten registriert.",
                    10)
            End If
        Else
            ' When address data is missing, only a push notice is shown and the e-mail check is
            ' not reached.
            objUtil.showPushInfo(
                "Nicht alle Anbieterinformationen sind versorgt. Bitte vervollständigen Sie Ihre Angaben.", 10)
        End If

    End Sub


    ''' <summary>
    ''' The field mapping is shifted by one: the Firmenname box fills Name1, the Name1 box fills
    ''' Name2 and the Name2 box fills Name3. A rename on either side must keep this mapping.
    ''' </summary>
    Private Sub txt_Anbieter_Firmenname_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Firmenname.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Name1 = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Name1_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Name1.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Name2 = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Name2_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Name2.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Name3 = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Strasse_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Strasse.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Strasse = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_PLZ_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_PLZ.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.PLZ = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Ort_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Ort.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Ort = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Land_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Land.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Land = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbierter_email_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbierter_email.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Email = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Anbieter_Telefon_TextChanged(sender As Object, e As EventArgs) Handles txt_Anbieter_Telefon.TextChanged
        Grunddaten.BelletraZugang.AnbieterAdresse.Telefon = CType(sender, TextBox).Text
    End Sub

    Private Sub check_BELLETRA_AngeboteGesucheEinstellenAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles check_BELLETRA_AngeboteGesucheEinstellenAktiv.CheckedChanged
        ' This runs for user clicks and also when the registration button sets Checked from the
        ' webservice result.
        Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = (CType(sender, CheckBox).Checked)
    End Sub


#End Region

#Region "Premium"

    Private Sub check_AngehangenAlsStichwort_CheckedChanged(sender As Object, e As EventArgs) Handles check_AngehangenAlsStichwort.CheckedChanged
        ' Each checkbox in this region copies one Boolean straight into Grunddaten.Allgemein,
        ' except the last one, which writes to KOEZugang.
        Grunddaten.Allgemein.AngehangenAlsStichwort = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_DisableEbooks_CheckedChanged(sender As Object, e As EventArgs) Handles check_DisableEbooks.CheckedChanged
        Grunddaten.Allgemein.DisbaleEbooks = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_UseISBNStapelErweitert_CheckedChanged(sender As Object, e As EventArgs) Handles check_UseISBNStapelErweitert.CheckedChanged
        Grunddaten.Allgemein.UseISBNStapelErweitert = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_GroupAbholzettel_CheckedChanged(sender As Object, e As EventArgs) Handles check_GroupAbholzettel.CheckedChanged
        Grunddaten.Allgemein.GroupABholzettel = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_ShowFilialBox_CheckedChanged(sender As Object, e As EventArgs) Handles check_ShowFilialBox.CheckedChanged
        Grunddaten.Allgemein.ShowFilialBox = CType(sender, CheckBox).Checked
    End Sub


    Private Sub check_KOE_FTPOLA_CheckedChanged(sender As Object, e As EventArgs) Handles check_KOE_FTPOLA.CheckedChanged

        Grunddaten.KOEZugang.FTPOLA = CType(sender, CheckBox).Checked

    End Sub


#End Region

#Region "EXPERT"

    Private Sub check_EnableLog_CheckedChanged(sender As Object, e As EventArgs) Handles check_EnableLog.CheckedChanged
        ' Each expert option is a direct Boolean copy with no dependent controls.
        Grunddaten.Allgemein.EnableLog = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_Umbreit_DisableEbookExport_CheckedChanged(sender As Object, e As EventArgs) Handles check_Umbreit_DisableEbookExport.CheckedChanged
        Grunddaten.UmbreitZugang.DisableEbookExport = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_DisableArtikelStartpage_CheckedChanged(sender As Object, e As EventArgs) Handles check_DisableArtikelStartpage.CheckedChanged
        Grunddaten.Allgemein.DisableArtikelStartpage = CType(sender, CheckBox).Checked
    End Sub


    ''' <summary>
    ''' Both Yes/No prompts must be answered Yes. After that, each of the twelve paths is replaced
    ''' only if shouldReplacePath accepts the textbox's current text. The textbox and Grunddaten are
    ''' both set, so the form and the settings agree without relying on a TextChanged handler.
    ''' </summary>
    Private Sub pfadReset()
        If EvrovanMsgBox.Show("Sollen alle Pfad auf Standardpfade zurückgesetzt werden? Diese Funktion sollte nur bei Umstellung von 32-Bit auf 64-Bit Systemen aufgerufen werden. Wirklich fortsetzen?", EvrovanMsgBoxStyle.ButtonYesNo, "Auf 64Bit Pfade umstellen", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then
            If EvrovanMsgBox.Show("ACHTUNG: Alle lokalen Pfade werden überschrieben und auf Standardpfade angepasst. Wollen Sie wirklich fortsetzen?", EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonYesNo, "Pfade jetzt umstellen", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then
                ' Example: with the application started from "D:\Apps\Tool", a box holding
                ' "C:\Program Files (x86)\Tool\Stapel.dat" becomes "D:\Apps\Tool\Stapel.dat",
                ' while "C:\Daten\Stapel.dat" is left as it is.
                If (shouldReplacePath(txt_SpeicherpfadISBNStapel.Text)) Then
                    txt_SpeicherpfadISBNStapel.Text = Application.StartupPath + "\Stapel.dat"
                    Grunddaten.Allgemein.SpeicherpfadISBNStapel = Application.StartupPath + "\Stapel.dat"
                End If
                If (shouldReplacePath(txt_SpeicherpfadLokalerNotizzettel.Text)) Then
                    ' The local and the global notes both reset to the same \note\ folder. Folder
                    ' defaults end with a backslash; file defaults do not.
                    txt_SpeicherpfadLokalerNotizzettel.Text = Application.StartupPath + "\note\"
                    Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel = Application.StartupPath + "\note\"
                End If
                If (shouldReplacePath(txt_SpeicherpfadGlobalerNotizzettel.Text)) Then
                    txt_SpeicherpfadGlobalerNotizzettel.Text = Application.StartupPath + "\note\"
                    Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel = Application.StartupPath + "\note\"
                End If
                If (shouldReplacePath(txt_SpeicherpfadModule.Text)) Then
                    txt_SpeicherpfadModule.Text = Application.StartupPath + "\APPDIR\"
                    Grunddaten.Allgemein.SpeicherpfadModule = Application.StartupPath + "\APPDIR\"
                End If
                If (shouldReplacePath(txt_SpeicherpfadWarenkorb.Text)) Then
                    txt_SpeicherpfadWarenkorb.Text = Application.StartupPath + "\Warenkorb.dat"
                    Grunddaten.Allgemein.SpeicherpfadWarenkorb = Application.StartupPath + "\Warenkorb.dat"
                End If
                If (shouldReplacePath(txt_BestellungenPfad.Text)) Then
                    txt_BestellungenPfad.Text = Application.StartupPath + "\ORDER\"
                    ' The order folder is stored under SettingsOrder, not Allgemein like the other
                    ' paths.
                    Grunddaten.SettingsOrder.PfadBestelldaten = Application.StartupPath + "\ORDER\"
                End If
                If (shouldReplacePath(txt_PfadArtikelDetails.Text)) Then
                    ' All .lst layout defaults sit in the Formular subfolder of the startup path.
                    txt_PfadArtikelDetails.Text = Application.StartupPath + "\Formular\ArtikelDetail.lst"
                    Grunddaten.Allgemein.PfadArtikelDetails = Application.StartupPath + "\Formular\ArtikelDetail.lst"
                End If
                If (shouldReplacePath(txt_PfadArtikelliste.Text)) Then
                    txt_PfadArtikelliste.Text = Application.StartupPath + "\Formular\Artikelliste.lst"
                    Grunddaten.Allgemein.PfadArtikelliste = Application.StartupPath + "\Formular\Artikelliste.lst"
                End If
                If (shouldReplacePath(txt_PfadArtikellisteVolltext.Text)) Then
                    txt_PfadArtikellisteVolltext.Text = Application.StartupPath + "\Formular\ArtikellisteVolltext.lst"
                    Grunddaten.Allgemein.PfadArtikellisteVolltext = Application.StartupPath + "\Formular\ArtikellisteVolltext.lst"
                End If
                If (shouldReplacePath(txt_PfadBestellliste.Text)) Then
                    txt_PfadBestellliste.Text = Application.StartupPath + "\Formular\BestelllisteA4.lst"
                    Grunddaten.Allgemein.PfadBestellliste = Application.StartupPath + "\Formular\BestelllisteA4.lst"
                End If
                If (shouldReplacePath(txt_PfadEinfacheArtikelliste.Text)) Then
                    txt_PfadEinfacheArtikelliste.Text = Application.StartupPath + "\Formular\ArtikellisteEinfach.lst"
                    Grunddaten.Allgemein.PfadEinfacheArtikelliste = Application.StartupPath + "\Formular\ArtikellisteEinfach.lst"
                End If
                If (shouldReplacePath(txt_CustomPagesFilepath.Text)) Then
                    txt_CustomPagesFilepath.Text = Application.StartupPath + "\CustomPages.txt"
                    Grunddaten.Allgemein.SpeicherpfadCustomPages = Application.StartupPath + "\CustomPages.txt"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for a path on drive C or D that contains a program-folder segment; these
    ''' are the only paths the reset overwrites. A null path or one shorter than three characters
    ''' returns False. Contains is case-sensitive, so "C:\program files\x" returns False. The third
    ''' test is needed because "\Program Files\" does not match "\Program Files (x86)\", where a
    ''' space follows "Files".
    ''' </summary>
    Private Function shouldReplacePath(ByVal Path As String) As Boolean
        If Path Is Nothing OrElse Path.Length < 3 Then
            Return False
        End If
        If (Path.Substring(0, 3) = "C:\") Then
            If Path.Contains("\Programme\") Or Path.Contains("\Program Files\") Or Path.Contains("\Program Files (x86)\") Then
                Return True
            End If
            Return False
        End If
        ' A matching D: path returns True. A D: path without a program-folder segment falls
        ' through to the final False, and any other drive returns False through the Else branch.
        If (Path.Substring(0, 3) = "D:\") Then
            If Path.Contains("\Programme\") Or Path.Contains("\Program Files\") Or Path.Contains("\Program Files (x86)\") Then
                Return True
            End If
        Else
            Return False
        End If
        Return False
    End Function

    Private Sub cmd_PfadReset_Click(sender As Object, e As EventArgs) Handles cmd_PfadReset.Click
        ' The button simply starts the reset; both confirmations happen inside pfadReset.
        pfadReset()
    End Sub

    Private Sub check_GlobalerNotizzettelBeimStart_CheckedChanged(sender As Object, e As EventArgs) Handles check_GlobalerNotizzettelBeimStart.CheckedChanged
        ' This is a direct Boolean copy, like the handlers that follow.
        Grunddaten.Allgemein.GlobalerNotizzettelBeimStart = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_LagerServerNonThreaded_CheckedChanged(sender As Object, e As EventArgs) Handles check_LagerServerNonThreaded.CheckedChanged
        Grunddaten.Allgemein.LagerServerNonThreaded = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_KOE_AuchInaktiveAbrufen_CheckedChanged(sender As Object, e As EventArgs) Handles check_KOE_AuchInaktiveAbrufen.CheckedChanged
        ' This reads the control field rather than sender, as its counterpart below does; the
        ' effect is the same because each handler handles only one checkbox.
        Grunddaten.KOEZugang.INaktiveTitelImmerAbrufen = check_KOE_AuchInaktiveAbrufen.Checked
    End Sub

    Private Sub check_Bratavan_AuchInaktiveSuchen_CheckedChanged(sender As Object, e As EventArgs) Handles check_Bratavan_AuchInaktiveSuchen.CheckedChanged
        Grunddaten.BratavanZugang.INaktiveTitelImmerAbrufen = check_Bratavan_AuchInaktiveSuchen.Checked
    End Sub

    Private Sub check_OrderOnDoubleclick_CheckedChanged(sender As Object, e As EventArgs) Handles check_OrderOnDoubleclick.CheckedChanged
        Grunddaten.SettingsOrder.BestellenDurchDoppelklick = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_KNV_OrderEbookFreigeschaltet_CheckedChanged(sender As Object, e As EventArgs) Handles check_KNV_OrderEbookFreigeschaltet.CheckedChanged
        ' This gates e-book ordering for KNVZugang, separate from the matching flag stored under
        ' UmbreitZugang.
        Grunddaten.KNVZugang.KNVEbookBestellungFreigeschaltet = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_LagerabgleichOnlyOnDetail_CheckedChanged(sender As Object, e As EventArgs) Handles check_LagerabgleichOnlyOnDetail.CheckedChanged
        ' This is the last setting in the class; like the others, it takes effect in Grunddaten
        ' the moment the box is toggled.
        Grunddaten.Allgemein.LagerAbgleichOnlyOnDetail = CType(sender, CheckBox).Checked
    End Sub

#End Region

End Class
