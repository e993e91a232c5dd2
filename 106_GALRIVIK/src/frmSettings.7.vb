' These handlers copy each settings control's value into shared settings objects as the user
' edits: SettingsOrder, Allgemein, LibrasZugang, BooklookerZugang and CustomPages. Several
' checkbox handlers keep options mutually exclusive by unchecking one another, and each such
' change runs the other box's CheckedChanged handler too. Buttons open file, folder and colour
' dialogs that feed the same text boxes, so the value reaches the settings through those boxes'
' TextChanged handlers. Other buttons back up or restore settings.xml in the program folder, reset
' all preferences, and rebuild the custom-page and blacklist combo lists. After a restore,
' PfadeChecken clears stored paths that do not exist, then calls save() and SetObjectReferences().
Imports combit.ListLabel25
Imports System.ServiceModel
Imports Quatero.Artikel
Imports System.Web.Services.Protocols
Imports System.Xml

Imports System.IO
Imports System.Data.OleDb
Imports Quatero.Basis.Import
Imports Quatero.Controls
Imports System.Data.SqlClient
Imports Quatero.Artikel.Library
Imports Quatero.Basis
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Bestellung/Order"
    ''' <summary>
    ''' Checking this box unchecks the built-in order module's box, whose handler then stores False
    ''' in UseGalrivikBestellprogramm. The data-path button is disabled because it belongs to the
    ''' built-in module. Unchecking only disables the file-open button and leaves the other box
    ''' alone, so both options can end up unchecked.
    ''' </summary>
    Private Sub check_externesBestellprogrammBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_externesBestellprogrammBenutzen.CheckedChanged
        If CType(sender, CheckBox).Checked Then
            cmd_OpenFileExternesBestellprogramm.Enabled = True
            check_GALRIVIKBestellmodulBenutzen.Checked = False
            cmd_SetDatenpfadBestellungen.Enabled = False
        Else
            cmd_OpenFileExternesBestellprogramm.Enabled = False
        End If

        ' This runs after the nested CheckedChanged of the other box, so that box's flag is
        ' already written when this flag is stored.
        SettingsOrder.ExternesBestellprogrammbenutzen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_ExternesBestellprogrammPfad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ExternesBestellprogrammPfad.TextChanged
        SettingsOrder.PfadExternesBestellprogramm = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' This handler mirrors the external-program handler. Unchecking here does not disable
    ''' cmd_SetDatenpfadBestellungen. The button stays enabled until the external-program box is
    ''' checked.
    ''' </summary>
    Private Sub check_GALRIVIKBestellmodulBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_GALRIVIKBestellmodulBenutzen.CheckedChanged
        If CType(sender, CheckBox).Checked Then
            check_externesBestellprogrammBenutzen.Checked = False
            cmd_SetDatenpfadBestellungen.Enabled = True

        End If
        SettingsOrder.UseGalrivikBestellprogramm = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' This master switch only changes Enabled on the two sub-options. Their Checked state, and so
    ''' their SettingsOrder flags, stay as they were while orders are off.
    ''' </summary>
    Private Sub check_ActivateOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ActivateOrders.CheckedChanged
        check_GALRIVIKBestellmodulBenutzen.Enabled = CType(sender, CheckBox).Checked
        check_externesBestellprogrammBenutzen.Enabled = CType(sender, CheckBox).Checked
        SettingsOrder.ActivateOrders = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Cancelling the dialog clears the text box. That runs txt_BestellungenPfad_TextChanged with
    ''' an empty string, so the stored order-data path is replaced as well.
    ''' </summary>
    Private Sub cmd_SetDatenpfadBestellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SetDatenpfadBestellungen.Click
        If FolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            txt_BestellungenPfad.Text = FolderBrowserDialog.SelectedPath
        Else
            txt_BestellungenPfad.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The text is passed through objUtil.MakeValidDirName before it is stored. The box itself is
    ''' not updated, so the stored path may differ from what the user sees.
    ''' </summary>
    Private Sub txt_BestellungenPfad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_BestellungenPfad.TextChanged
        SettingsOrder.PfadBestelldaten = objUtil.MakeValidDirName(CType(sender, TextBox).Text)
    End Sub

#End Region

#Region "Firmendaten"
    Private Sub txt_Firma_UstID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_UstID.TextChanged
        ' Every occurrence of the box's EvrovanBeschreibung text is removed before storing, even
        ' inside real input. The sender must be both a TextBox and a EvrovanTextBoxMitBeschreibung.
        Allgemein.Firma_UstID = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    ''' <summary>
    ''' Each company-data handler from here to Firma_Name uses the same description-stripping
    ''' pattern as Firma_UstID and writes to its own Allgemein field. A box that shows only its
    ''' description text therefore stores an empty string.
    ''' </summary>
    Private Sub txt_Firma_Strasse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Strasse.TextChanged
        Allgemein.Firma_Strasse = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_PLZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_PLZ.TextChanged
        Allgemein.Firma_PLZ = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Ort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Ort.TextChanged
        Allgemein.Firma_Ort = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Telefon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Telefon.TextChanged
        Allgemein.Firma_Telefonnummer = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Fax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Fax.TextChanged
        Allgemein.Firma_Fax = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Email.TextChanged
        Allgemein.Firma_Email = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Internet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Internet.TextChanged
        Allgemein.Firma_Internet = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

    Private Sub txt_Firma_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Firma_Name.TextChanged
        Allgemein.Firma_Name = Replace(CType(sender, TextBox).Text, CType(sender, EvrovanTextBoxMitBeschreibung).EvrovanBeschreibung, "")
    End Sub

#End Region

#Region "Geringe Menge Lieferbar"
    Private Sub check_GeringeMengeLieferbar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_GeringeMengeLieferbar.CheckedChanged
        Allgemein.CheckGeringeMengeLieferbar = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' sender is typed Object, so .Text is resolved late at run time. The raw text is assigned
    ''' without trimming or a numeric check, and any conversion to the property's type happens
    ''' implicitly.
    ''' </summary>
    Private Sub txt_GeringeMengeLieferbar_WenigerAls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_GeringeMengeLieferbar_WenigerAls.TextChanged
        Allgemein.GeringerMengeLieferbar_WenigerAls = (sender.Text)
    End Sub

    Private Sub txt_GeringeMengeLieferbar_MehrAls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_GeringeMengeLieferbar_MehrAls.TextChanged
        Allgemein.GeringerMengeLieferbar_MehrAls = (sender.Text)
    End Sub

#End Region

#Region "Exporteinstellungen"

    ''' <summary>
    ''' XML and TXT export are mutually exclusive. Checking XML unchecks TXT and TXT-DOS and
    ''' disables TXT-DOS. Unchecking TXT re-enters check_ExportTXT_CheckedChanged, which only acts
    ''' when TXT becomes checked, so the calls do not loop. Unchecking XML changes nothing else, so
    ''' both formats can be off.
    ''' </summary>
    Private Sub check_ExportXML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportXML.CheckedChanged
        Allgemein.propExportXML = CType(sender, CheckBox).Checked
        If Allgemein.propExportXML = True Then
            Me.check_ExportTXT.Checked = False
            Me.check_ExportTXTDOS.Checked = False
            Me.check_ExportTXTDOS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The box state is stored unchanged, so a checked box sets DoNotExportBundleInfo to True.
    ''' </summary>
    Private Sub check_ExportBundleInfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportBundleInfo.CheckedChanged
        Allgemein.DoNotExportBundleInfo = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Checking TXT unchecks XML. XML's handler then sees False and does nothing more. TXT-DOS is
    ''' re-enabled because the XML handler may have disabled it, but it stays unchecked until the
    ''' user checks it again.
    ''' </summary>
    Private Sub check_ExportTXT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportTXT.CheckedChanged
        Allgemein.propExportTXT = CType(sender, CheckBox).Checked
        If Allgemein.propExportTXT = True Then
            Me.check_ExportXML.Checked = False
            Me.check_ExportTXTDOS.Enabled = True
        End If
    End Sub

    Private Sub check_ExportTXTDOS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportTXTDOS.CheckedChanged
        Allgemein.propExportTXTDOS = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_ExportMitVerlagsadresse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportMitVerlagsadresse.CheckedChanged
        Allgemein.VerlagsadresseExportieren = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Leading and trailing spaces are trimmed here. The browse button sets this box first, which
    ''' stores the trimmed name through this handler, and then assigns the untrimmed FileName
    ''' directly. The last write wins.
    ''' </summary>
    Private Sub txt_ExportPfad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ExportPfad.TextChanged
        Allgemein.propExportPfad = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub btn_ExportPfad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ExportPfad.Click

        ' ExportPfadDialog returns a file name, not a folder. PfadeChecken later checks only the
        ' folder part of this path.
        If Me.ExportPfadDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txt_ExportPfad.Text = ExportPfadDialog.FileName
            Allgemein.propExportPfad = ExportPfadDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' sender.checked is late-bound on an Object, so the call only works while sender is a control
    ''' that has a Checked property.
    ''' </summary>
    Private Sub check_checkPreis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_checkPreis.CheckedChanged
        ObjectHandler.Grunddaten.Allgemein.checkPreis = sender.checked
    End Sub

    Private Sub check_checkRabatt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_checkRabatt.CheckedChanged
        ObjectHandler.Grunddaten.Allgemein.checkRabatt = sender.checked
    End Sub
#End Region

#Region "Cover"
    ''' <summary>
    ''' Unlike the order-data path button, cancelling here leaves the existing cover path unchanged.
    ''' Setting the text runs txt_CoverExportPath_TextChanged, which stores the path untrimmed.
    ''' </summary>
    Private Sub cmd_CoverExportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_CoverExportPath.Click

        If FolderBrowserDialog.ShowDialog = DialogResult.OK Then
            txt_CoverExportPath.Text = FolderBrowserDialog.SelectedPath
        End If

    End Sub

    Private Sub check_CoverExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_CoverExport.CheckedChanged
        Allgemein.ExportCover = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_CoverExportPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_CoverExportPath.TextChanged
        Allgemein.ExportCoverPath = CType(sender, TextBox).Text
    End Sub


#End Region

#Region "LiBras"
    Private Sub check_SwitchToLibrasAfterExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_SwitchToLibrasAfterExport.CheckedChanged
        Allgemein.SwitchToLibrasAfterExport = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_ExportViaF7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ExportViaF7.CheckedChanged
        Allgemein.ExportViaF7 = CType(sender, CheckBox).Checked
    End Sub

#End Region

#Region "Bibwin"
    ''' <summary>
    ''' A new TestZugang instance is created on each click and passed with objUtil into
    ''' Grunddaten.checkBibwinExist.
    ''' </summary>
    Private Sub cmd_getBibWinConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_getBibWinConfig.Click
        Grunddaten.checkBibwinExist(objUtil, New TestZugang)
    End Sub
#End Region

#Region "KoeWeb"
    ''' <summary>
    ''' The Handles clause binds this handler to cmd_getKOEWEBConfig, so the name Button1_Click does
    ''' not identify the button. The handler does the same as the Bibwin button but calls
    ''' checkKOEWebExist.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_getKOEWEBConfig.Click
        Grunddaten.checkKOEWebExist(objUtil, New TestZugang)
    End Sub

#End Region

#Region "Notizzettel"

    ''' <summary>
    ''' A new clsNotizzettel for the local notes path is created on each click. Setting NZ to
    ''' Nothing only drops the local reference. This button calls deleteAllNotizzettel, while the
    ''' reset handler calls DoDeleteAllNotizzettel.
    ''' </summary>
    Private Sub cmd_DeleteAllNotizzettel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DeleteAllNotizzettel.Click
        Dim NZ As New clsNotizzettel(NotizzetelPfad.LokaleNotizzettel)
        NZ.deleteAllNotizzettel()
        NZ = Nothing
    End Sub
#End Region

#Region "CleanUp"
    ''' <summary>
    ''' The user must answer Yes to two warnings in a row before anything is reset. Answering No to
    ''' either one leaves settings, notes and cart untouched.
    ''' </summary>
    Private Sub cmd_ResetPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ResetPreferences.Click
        If objUtil.showMessageYesNo("Vorsicht, Sie beabsichten alle Einstellungen von GALRIVIK zurückzusetzen. Dadurch gehen alle Einstellungen verloren und GALRIVIK wird neu gestartet. Wollen Sie den Vorgang wirklich fortsetzen?", "ACHTUNG", "Einstellungen zurücksetzen", "Einstellungen nicht zurücksetzen", MessageBoxStyle.PictureExclamation) = MsgBoxResult.Yes Then
            If objUtil.showMessageYesNo("Sind Sie wirklich sicher, dass Sie alle Einstellungen zurücksetzen wollen? Alle Daten werden unwiederruflich gelöscht!", "ACHTUNG", "Einstellungen zurücksetzen", "Einstellungen nicht zurücksetzen", MessageBoxStyle.PictureExclamation) = MsgBoxResult.Yes Then

                Try
                    ' The copy must come before SendFileToPaperBin, because the original file is
                    ' gone afterwards. Any exception in this block is discarded, and the notes and
                    ' cart questions below are still asked.
                    Dim strSettingsAlt As String = Application.StartupPath & "\settings.xml"
                    ' Colons in the short time are replaced by dots because ":" is not allowed in
                    ' file names. For example, 14:05 becomes "_Time_14.05.xml". The date part is
                    ' inserted as ToShortDateString formats it for the current culture.
                    IO.File.Copy(strSettingsAlt, Application.StartupPath & "\settings_deleted_Date" & DateTime.Now.ToShortDateString & "_Time_" & DateTime.Now.ToShortTimeString.Replace(":", ".") & ".xml")
                    ' objUtil is replaced by a fresh clsUtils before the file is sent to the
                    ' recycle bin. Later calls in this method use the new instance.
                    objUtil = New clsUtils()
                    objUtil.SendFileToPaperBin(Application.StartupPath & "\settings.xml")
                    ' This is set before loadOptions and save run, and it stays False after the
                    ' reset.
                    beimSchliessenSpeichern = False
                    Me.loadOptions()
                    Me.save()
                Catch ex As Exception

                End Try
                ' These two questions are asked only after both confirmations. They run whether or
                ' not the settings block above succeeded.
                If objUtil.showMessageYesNo("Sollen auch alle Notizzettel aus dem Programm entfernt werden?", "Notizzettel", "Alle Notizzettel löschen", "Notizzettel nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                    Dim NZ As New clsNotizzettel(NotizzetelPfad.LokaleNotizzettel)
                    NZ.DoDeleteAllNotizzettel()
                End If

                If objUtil.showMessageYesNo("Soll auch der Warenkorb geleert werden?", "Warenkorb löschen", "Warenkorb löschen", "Warenkorb nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then

                    ArtikelHandler.ClearWarenkorb(False)
                End If
            End If
        End If
    End Sub
#End Region

#Region "GUIColors"
    ''' <summary>
    ''' Each colour button follows this pattern. Cancel leaves the colour as it was. On OK, the
    ''' button's BackColor shows the choice and the value is stored as an ARGB integer. ColorDialog1
    ''' is shared, so it opens with the last colour picked on any of these buttons.
    ''' </summary>
    Private Sub cmd_choseColor_Ebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_choseColor_Ebook.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmd_choseColor_Ebook.BackColor = ColorDialog1.Color
            Allgemein.Color_Ebook = ColorDialog1.Color.ToArgb
        End If
    End Sub

    Private Sub cmd_choseColor_Table1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_choseColor_Table1.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmd_choseColor_Table1.BackColor = ColorDialog1.Color
            Allgemein.Color_Table1 = ColorDialog1.Color.ToArgb
        End If
    End Sub


    Private Sub cmd_choseColor_Table2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_choseColor_Table2.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmd_choseColor_Table2.BackColor = ColorDialog1.Color
            Allgemein.Color_Table2 = ColorDialog1.Color.ToArgb
        End If
    End Sub

    Private Sub cmd_choseColor_WarenkorbArtikel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_choseColor_WarenkorbArtikel.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmd_choseColor_WarenkorbArtikel.BackColor = ColorDialog1.Color
            Allgemein.Color_WarenkorbArtikel = ColorDialog1.Color.ToArgb
        End If
    End Sub

    Private Sub cmd_choseColor_FilterFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_choseColor_FilterFocus.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmd_choseColor_FilterFocus.BackColor = ColorDialog1.Color
            Allgemein.Color_FilterFocus = ColorDialog1.Color.ToArgb
        End If
    End Sub

    ''' <summary>
    ''' FromArgb with three arguments sets alpha to 255, so FromArgb(255, 0, 0) stores fully opaque
    ''' red. save() runs before initSettings(), so the defaults are written before the form is set
    ''' up again.
    ''' </summary>
    Private Sub cmd_setStandardColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_setStandardColors.Click
        Allgemein.Color_Ebook = System.Drawing.Color.LightGray.ToArgb
        Allgemein.Color_CD_DVD = System.Drawing.Color.FromArgb(120, 208, 226).ToArgb
        Allgemein.Color_Table1 = System.Drawing.Color.FromArgb(237, 240, 224).ToArgb
        Allgemein.Color_Table2 = System.Drawing.Color.FromArgb(239, 248, 204).ToArgb
        Allgemein.Color_WarenkorbArtikel = System.Drawing.Color.FromArgb(255, 0, 0).ToArgb
        Allgemein.Color_FilterFocus = System.Drawing.Color.FromArgb(207, 252, 197).ToArgb
        Allgemein.Color_GesucheAmLager = System.Drawing.Color.FromArgb(255, 128, 64).ToArgb

        save()

        initSettings()

    End Sub
#End Region

#Region "Währungen umrechnen"

    ''' <summary>
    ''' Text that is not numeric is replaced by the stored rate, and the handler exits. That
    ''' assignment fires this handler again, which now sees numeric text and stores it. Clearing the
    ''' box works the same way, because IsNumeric("") is False, so the last stored rate comes back.
    ''' IsNumeric and CType use the current culture, so whether "1,08" or "1.08" is accepted depends
    ''' on the locale.
    ''' </summary>
    Private Sub txt_FrankenInEuro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_FrankenInEuro.TextChanged
        Try
            If Not IsNumeric(CType(sender, TextBox).Text) Then
                txt_FrankenInEuro.Text = ObjectHandler.Grunddaten.Allgemein.FrankenInEuro

                Exit Sub
            End If
            Allgemein.FrankenInEuro = CType(txt_FrankenInEuro.Text, Double)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The pound rate uses the same revert-on-invalid logic as the franc rate.
    ''' </summary>
    Private Sub txt_PfundInEuro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PfundInEuro.TextChanged
        Try
            If Not IsNumeric(CType(sender, TextBox).Text) Then
                txt_PfundInEuro.Text = ObjectHandler.Grunddaten.Allgemein.PfundInEuro
                Exit Sub
            End If
            Allgemein.PfundInEuro = CType(txt_PfundInEuro.Text, Double)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The dollar rate uses the same revert-on-invalid logic as the franc rate.
    ''' </summary>
    Private Sub txt_DollarInEuro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_DollarInEuro.TextChanged
        Try
            If Not IsNumeric(CType(sender, TextBox).Text) Then
                txt_DollarInEuro.Text = ObjectHandler.Grunddaten.Allgemein.DollarInEuro
                Exit Sub
            End If
            Allgemein.DollarInEuro = CType(txt_DollarInEuro.Text, Double)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handles check_WaehrungUmrechnen despite its name. Disabling the three rate boxes keeps
    ''' their stored rates. Only the WaehrungUmrechnen flag changes.
    ''' </summary>
    Private Sub check_UsdToEur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_WaehrungUmrechnen.CheckedChanged
        txt_FrankenInEuro.Enabled = CType(sender, CheckBox).Checked
        txt_PfundInEuro.Enabled = CType(sender, CheckBox).Checked
        txt_DollarInEuro.Enabled = CType(sender, CheckBox).Checked
        Allgemein.WaehrungUmrechnen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' The handlers above change values in memory as the user edits. This button writes them out
    ''' through save().
    ''' </summary>
    Private Sub cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Save.Click
        save()
    End Sub

#End Region

#Region "Booklooker Post Shops"
    ''' <summary>
    ''' The combo's display text, not its index, is passed to getDbArt, and the result is stored as
    ''' the LiBras database choice.
    ''' </summary>
    Private Sub cmb_Libras_UseDB_Libras_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Libras_UseDB_Libras.SelectedIndexChanged
        LibrasZugang.propUseDB_LiBras = getDbArt(cmb_Libras_UseDB_Libras.Text)

    End Sub

    Private Sub cmb_Booklooker_UseDB_Booklooker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Booklooker_UseDB_Booklooker.SelectedIndexChanged
        BooklookerZugang.propUseDB_Booklooker = getDbArt(cmb_Booklooker_UseDB_Booklooker.Text)
    End Sub

#End Region

#Region "Backup/Restore"

    ''' <summary>
    ''' A trailing backslash is added because backup and restore append "settings.xml.bkp" directly
    ''' to this text. Mid with Len reads the last character, so "D:\Backup" becomes "D:\Backup\"
    ''' while a root such as "D:\" is left as is.
    ''' </summary>
    Private Sub cmd_ChoseBackupPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ChoseBackupPath.Click
        If Me.FolderBrowserDialog.ShowDialog = DialogResult.OK Then
            Me.txt_BackUpPath.Text = Me.FolderBrowserDialog.SelectedPath
            If Not Mid(Me.txt_BackUpPath.Text, Len(Me.txt_BackUpPath.Text), 1) = "\" Then Me.txt_BackUpPath.Text &= "\"
        End If
    End Sub

    ''' <summary>
    ''' If the folder does not exist, nothing happens and no message is shown. save() runs first so
    ''' the copied settings.xml holds the current values. An existing .bkp file in the folder is
    ''' overwritten.
    ''' </summary>
    Private Sub cmd_DoBackupSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DoBackupSettings.Click
        If Directory.Exists(Me.txt_BackUpPath.Text) Then

            save()
            Try

                File.Copy(Application.StartupPath & "\settings.xml", Me.txt_BackUpPath.Text & "settings.xml.bkp", True)
                objUtil.showMessageOK("Die Sicherungskopie wurde erfolgreich erstellt.", "")
            Catch ex As Exception
                objUtil.showMessageOK("Beim Sichern der Einstellungen ist ein Fehler aufgetreten. Bitte kontaktieren Sie den dordeRel Support.", "")
            End Try

        End If

    End Sub

    Private Sub cmd_RestoreBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_RestoreBackup.Click
        ' A hand-typed path without a trailing backslash gets one here. An empty box stays empty,
        ' and Directory.Exists("") is False, so the restore is skipped silently.
        If Not Me.txt_BackUpPath.Text = "" Then If Not Me.txt_BackUpPath.Text.EndsWith("\") Then Me.txt_BackUpPath.Text &= "\"

        If Directory.Exists(Me.txt_BackUpPath.Text) Then
            Try
                If File.Exists(Me.txt_BackUpPath.Text & "settings.xml.bkp") Then
                    ' This overwrites the live settings.xml. SetObjectReferences runs next, then
                    ' PfadeChecken, which itself saves and calls SetObjectReferences again.
                    File.Copy(Me.txt_BackUpPath.Text & "settings.xml.bkp", Application.StartupPath & "\settings.xml", True)

                    SetObjectReferences()
                    PfadeChecken()
                    objUtil.showMessageOK("Die Einstellungen wurden erfolgreich übernommen.", "")

                Else
                    objUtil.showMessageOK("Es wurde keine Sicherung der Einstellungen gefunden.", "")


                End If
            Catch ex As Exception
                objUtil.showMessageOK("Beim Zurücksichern der Einstellungen ist ein Fehler aufgetreten. Bitte kontaktieren Sie den dordeRel Support.", "Fehler")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Each stored order, template and list path that does not exist on this machine is set to an
    ''' empty string. File.Exists("") is False, so a blank entry stays blank.
    ''' </summary>
    Private Sub PfadeChecken()
        Try
            If Not Directory.Exists(SettingsOrder.PfadBestelldaten) Then SettingsOrder.PfadBestelldaten = ""
            If Not File.Exists(SettingsOrder.PfadExternesBestellprogramm) Then SettingsOrder.PfadExternesBestellprogramm = ""
            If Not File.Exists(Allgemein.PfadArtikelDetails) Then Allgemein.PfadArtikelDetails = ""
            If Not File.Exists(Allgemein.PfadArtikelliste) Then Allgemein.PfadArtikelliste = ""
            If Not File.Exists(Allgemein.PfadBestellliste) Then Allgemein.PfadBestellliste = ""
            If Not File.Exists(Allgemein.PfadEinfacheArtikelliste) Then Allgemein.PfadEinfacheArtikelliste = ""
            If Not File.Exists(Allgemein.PfadArtikellisteVolltext) Then Allgemein.PfadArtikellisteVolltext = ""
            ' The export path falls back to the fixed "C:\TEMP\vlb.txt" when its folder is missing
            ' or Path.GetDirectoryName throws. In the .NET Framework an empty path makes
            ' GetDirectoryName throw ArgumentException, so an empty export path is also replaced.
            Try
                If Not Directory.Exists(Path.GetDirectoryName(Allgemein.propExportPfad)) Then
                    Allgemein.propExportPfad = "C:\TEMP\vlb.txt"
                End If
            Catch ex As Exception
                Allgemein.propExportPfad = "C:\TEMP\vlb.txt"
            End Try
        Catch ex As Exception

        End Try
        ' If one of the checks throws, the outer Catch skips the checks after it. save() and
        ' SetObjectReferences still run afterwards.
        save()
        SetObjectReferences()
    End Sub
#End Region

#Region "CustomPages"
    Private Sub cmd_SaveCustomPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SaveCustomPage.Click
        ' Both fields must be non-blank after trimming, but add receives the untrimmed text. A
        ' False result from add is reported as a duplicate entry.
        If Trim(Me.txt_CustomPageBezeichnung.Text) <> "" And Trim(Me.txt_CustomPageURL.Text) <> "" Then

            If CustomPages.add(Me.txt_CustomPageBezeichnung.Text, Me.txt_CustomPageURL.Text) Then
                loadCustomPages()
                Me.txt_CustomPageBezeichnung.Clear()
                Me.txt_CustomPageURL.Clear()

            Else
                objUtil.showMessageOK("Der Eintrag kann nicht hinzugefügt werden, da bereits ein identischer Eintrag existiert", "Doppelter Eintrag")
            End If
        Else
            objUtil.showMessageOK("Bezeichnung und Internetadresse müssen ausgefüllt sein. Bitte prüfen Sie Ihre Eingaben", "Eingabefehler")
        End If
    End Sub

    Private Sub cmd_ClearNewPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ClearNewPage.Click
        Me.txt_CustomPageBezeichnung.Clear()
        Me.txt_CustomPageURL.Clear()

    End Sub

    ''' <summary>
    ''' The selected label is looked up through getURL. An empty URL opens nothing. Otherwise
    ''' Process.Start hands the URL to the system's default handler. Any failure is discarded in
    ''' testCustomePage.
    ''' </summary>
    Private Sub cmd_TestPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_TestPage.Click
        If Me.cmb_CustomPages.SelectedIndex > -1 Then
            testCustomePage(Me.cmb_CustomPages.SelectedItem.ToString)
        End If

    End Sub

    ''' <summary>
    ''' The list is reloaded even when nothing is selected. Text is cleared because Items.Clear does
    ''' not reset the editable text of the combo.
    ''' </summary>
    Private Sub cmd_DeleteCustomPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DeleteCustomPage.Click
        If Me.cmb_CustomPages.SelectedIndex > -1 Then
            CustomPages.DeleteItem(Me.cmb_CustomPages.SelectedItem.ToString)
        End If
        loadCustomPages()
        cmb_CustomPages.Text = ""
    End Sub

    Private Sub cmd_CustomPagesFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_CustomPagesFilePath.Click

        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\"
        OpenFileDialog1.Filter = "txt Dateien (*.txt)|*.txt"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Setting the text runs txt_CustomPagesFilepath_TextChanged, so the new path is
            ' already stored in Allgemein.SpeicherpfadCustomPages when CustomPages.init() runs.
            txt_CustomPagesFilepath.Text = OpenFileDialog1.FileName
            CustomPages.init()
        End If
    End Sub

    Private Sub txt_CustomPagesFilepath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_CustomPagesFilepath.TextChanged
        Allgemein.SpeicherpfadCustomPages = CType(sender, TextBox).Text
    End Sub

    Private Sub testCustomePage(ByVal Bezeichnung As String)
        Try
            If CustomPages.getURL(Bezeichnung) <> "" Then
                System.Diagnostics.Process.Start(CustomPages.getURL(Bezeichnung))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The combo is rebuilt from CustomPages.Bezeichnungen in list order, so any current selection
    ''' is lost.
    ''' </summary>
    Private Sub loadCustomPages()
        cmb_CustomPages.Items.Clear()
        For i As Integer = 0 To CustomPages.Bezeichnungen.Count - 1
            cmb_CustomPages.Items.Add(CustomPages.Bezeichnungen.Item(i))
        Next
    End Sub
#End Region

#Region "Blacklist"
    ''' <summary>
    ''' The blacklist combo is rebuilt from BlackList.Blacklist in list order, the same way as the
    ''' custom pages.
    ''' </summary>
    Private Sub loadBlackList()
        cmb_Blacklist.Items.Clear()
        For i As Integer = 0 To BlackList.Blacklist.Count - 1
            cmb_Blacklist.Items.Add(BlackList.Blacklist.Item(i))
        Next
    End Sub

#End Region

#Region "Connection String"
    ''' <summary>
    ''' The connection string is checked first, then saved, and then the form is initialised again,
    ''' so the form shows whatever checkConnectionStringLiBras left in the settings.
    ''' </summary>
    Private Sub cmd_GetConnectionString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GetConnectionString.Click

        Grunddaten.checkConnectionStringLiBras()
        save()
        initSettings()
    End Sub
#End Region

#Region "Artikelliste bearbeiten"
    ''' <summary>
    ''' An empty path does nothing. A path to a missing file shows an error. Otherwise a new
    ''' clsPrintingService opens the template at that path for editing.
    ''' </summary>
    Private Sub cmd_ArtiellisteBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ArtiellisteBearbeiten.Click
        If Me.txt_PfadArtikelliste.Text <> "" Then
            If File.Exists(Me.txt_PfadArtikelliste.Text) Then
                Dim PS As clsPrintingService = New clsPrintingService
                PS.editArtikelListeVorlage(Me.txt_PfadArtikelliste.Text)
            Else
                objUtil.showMessageOK("Die angegebene Datei konnte nicht gefunden werden", "Fehler")
            End If

        End If


    End Sub

#End Region

End Class
