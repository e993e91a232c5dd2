' Copies each control change straight into the settings objects under Grunddaten or
' ObjectHandler.Grunddaten as soon as a checkbox, combo box or text box raises its change event.
' Some handlers keep pairs or groups of checkboxes mutually exclusive by unchecking the other
' boxes, and that fires those boxes' own handlers in turn. UpdateCurrencies takes exchange rates
' from clsDouble, inverts them into euro values and shows them in text boxes. The blacklist
' buttons edit GlobaleVariablen.BlackList and then reload the list. initFontSettings fills the
' font combo boxes, and cmb_FontType is owner-drawn so each family name appears in its own
' typeface.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "SOFORTBESTELLUNG"

    ''' <summary>
    ''' Checking this box clears check_NichtAutomatischUmbestellen. That raises its CheckedChanged,
    ''' which writes False to NichtAutomatischUmbestellen and stops there because that box is now
    ''' unchecked. So these handlers never leave both settings True, although both may be False.
    ''' </summary>
    Private Sub check_AutomatischUmbestellen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_AutomatischUmbestellen.CheckedChanged
        Grunddaten.SettingsOrder.AutomatischUmbestellen = CType(sender, CheckBox).Checked
        If Grunddaten.SettingsOrder.AutomatischUmbestellen Then
            check_NichtAutomatischUmbestellen.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of check_AutomatischUmbestellen_CheckedChanged: checking this box unchecks the other
    ''' one, whose handler then stores False for AutomatischUmbestellen.
    ''' </summary>
    Private Sub check_NichtAutomatischUmbestellen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_NichtAutomatischUmbestellen.CheckedChanged
        Grunddaten.SettingsOrder.NichtAutomatischUmbestellen = CType(sender, CheckBox).Checked
        If Grunddaten.SettingsOrder.NichtAutomatischUmbestellen Then
            check_AutomatischUmbestellen.Checked = False
        End If
    End Sub

#End Region


    Private Sub check_KNV_UseGeneralSearch_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_KNV_UseGeneralSearch.CheckedChanged
        Grunddaten.KNVZugang.UseGeneralSearch = CType(sender, CheckBox).Checked
    End Sub


    ''' <summary>
    ''' On every selection change the combo's current text is mapped through getDbArt and stored in
    ''' propUseDB_GratiaArtis.
    ''' </summary>
    Private Sub cmb_BELLETRA_UseDB_BELLETRA_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_BELLETRA_UseDB_BELLETRA.SelectedIndexChanged
        '08.03.2014 Angepasst für anzuwendende Datenbank
        Grunddaten.BelletraZugang.propUseDB_GratiaArtis = getDbArt(cmb_BELLETRA_UseDB_BELLETRA.Text)
    End Sub

#Region "Einstellungen zu Importen"
    Private Sub check_Import_Log_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_Import_Log.CheckedChanged
        Grunddaten.Import.ActivateImportLog = CType(sender, CheckBox).Checked
    End Sub
#End Region

#Region "Einstellungen zur Hintergrundfarbe"
    Private Sub check_Hervorheben_Lagerartikel_CheckedChanged(sender As Object, e As EventArgs) Handles check_Hervorheben_Lagerartikel.CheckedChanged
        Me.Grunddaten.Allgemein.Color_LagerArtikel_Aktiv = CType(sender, CheckBox).Checked
    End Sub
#End Region

#Region "Mathematik"

    Private Sub cmd_UpdateCurrencies_Click(sender As Object, e As EventArgs) Handles cmd_UpdateCurrencies.Click
        UpdateCurrencies()
    End Sub

    ''' <summary>
    ''' Reads the array from getECBCurrencyExchanges with row 0 of each column as currency text and
    ''' row 1 as rate text. For a USD, GBP or CHF entry it stores 1 divided by the rate and shows
    ''' the result in the matching text box. Every other currency is ignored.
    ''' </summary>
    Private Sub UpdateCurrencies()
        Dim valutaClass As New clsDouble
        Dim cursorCurrency(,) As String
        ReDim cursorCurrency(1, 1)

        cursorCurrency = valutaClass.getECBCurrencyExchanges()

        Try
            ' With two rows, Length is twice the column count, so Length / 2 - 1 is the last
            ' column index. For an array sized (1, 30), Length is 62 and i runs from 1 to 30, so
            ' column 0 is never read.
            For i As Integer = 1 To cursorCurrency.Length / 2 - 1

                ' Columns with an empty rate are skipped before they reach CDbl. Codes are matched
                ' with Contains, so any text that holds USD, GBP or CHF counts as a match.
                If cursorCurrency(1, i) <> "" Then
                    If cursorCurrency(0, i).Contains("USD") Then
                        ' CDbl parses by the current culture. The swap turns a rate text such as
                        ' 1.25 into 1,25, which a decimal-comma culture reads as 1.25, giving 1.0
                        ' / 1.25 = 0.8 stored as DollarInEuro.
                        ObjectHandler.Grunddaten.Allgemein.DollarInEuro = 1.0 / CDbl(cursorCurrency(1, i).Replace(".", ","))
                        ' Assigning the Double to Text converts it implicitly with the current
                        ' culture.
                        Me.txt_DollarInEuro.Text = ObjectHandler.Grunddaten.Allgemein.DollarInEuro
                    ElseIf cursorCurrency(0, i).Contains("GBP") Then
                        ObjectHandler.Grunddaten.Allgemein.PfundInEuro = 1.0 / CDbl(cursorCurrency(1, i).Replace(".", ","))
                        Me.txt_PfundInEuro.Text = ObjectHandler.Grunddaten.Allgemein.PfundInEuro
                    ElseIf cursorCurrency(0, i).Contains("CHF") Then
                        ObjectHandler.Grunddaten.Allgemein.FrankenInEuro = 1.0 / CDbl(cursorCurrency(1, i).Replace(".", ","))
                        Me.txt_FrankenInEuro.Text = ObjectHandler.Grunddaten.Allgemein.FrankenInEuro
                    End If
                End If

            Next
        Catch ex As Exception
            ' Any failure, such as a rate CDbl cannot parse, ends the loop. Currencies handled
            ' before it keep their new values and later ones keep their old values. Only a fixed
            ' message is logged, not the exception.
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Aktualisieren der Umrechnungskurse")
        End Try
    End Sub

    Private Sub check_UpdateCurrenciesOnStartup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_UpdateCurrenciesOnStartup.CheckedChanged
        Grunddaten.Allgemein.AutoUpdateCurrencies = CType(sender, CheckBox).Checked
    End Sub

#End Region

#Region "Update"

    Private Sub cmd_GetComputerName_Click(sender As Object, e As EventArgs) Handles cmd_GetComputerName.Click
        ' Environ returns an empty string if COMPUTERNAME is unset. Setting Text fires
        ' txt_Update_ComputerName_TextChanged, which stores the value in UpdateComputername.
        txt_Update_ComputerName.Text = Environ("COMPUTERNAME")
    End Sub

    Private Sub cmd_GetUserName_Click(sender As Object, e As EventArgs) Handles cmd_GetUserName.Click
        ' Same path for the user name: txt_Update_Username_TextChanged copies it into
        ' UpdateUserName.
        txt_Update_Username.Text = Environ("Username")
    End Sub

    Private Sub check_Update_CheckForComputername_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_Update_CheckForComputername.CheckedChanged
        Grunddaten.Allgemein.UpdateRequiresSpecificComputer = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_Update_CheckForUsername_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_Update_CheckForUsername.CheckedChanged
        Grunddaten.Allgemein.UpdateRequiresSpecificUser = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Update_ComputerName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Update_ComputerName.TextChanged
        Grunddaten.Allgemein.UpdateComputername = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_Update_Username_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Update_Username.TextChanged
        Grunddaten.Allgemein.UpdateUserName = CType(sender, TextBox).Text
    End Sub

#End Region


#Region "Bestellung"

    Private Sub check_SofortBestAktiv_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_SofortBestAktiv.CheckedChanged
        Grunddaten.SettingsOrder.SofortBestAktiv = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_KeinAuflagenExport_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_KeinAuflagenExport.CheckedChanged
        ObjectHandler.Grunddaten.Allgemein.KeinAuflagenExport = CType(sender, CheckBox).Checked
    End Sub

#End Region

#Region "Archivieren"
    Private Sub check_ArchivierenOhneFrage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_ArchivierenOhneFrage.CheckedChanged
        Grunddaten.SettingsOrder.AutoArchivierenFrageNichtStellen = CType(sender, CheckBox).Checked
    End Sub
#End Region


#Region "Blacklist"

    Private Sub cmd_AddToBlacklist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_AddToBlacklist.Click
        ' Only blank or whitespace-only input is rejected, and the untrimmed text is what gets
        ' added. A False result from add is reported as an identical existing entry.
        If Trim(txt_BlacklistAdd.Text) <> "" Then
            If ObjectHandler.GlobaleVariablen.BlackList.add(txt_BlacklistAdd.Text) Then
                ' The list is reloaded so the combo shows the new entry. The input box is cleared
                ' only on success, so rejected text stays there for correction.
                loadBlackList()
                txt_BlacklistAdd.Clear()
            Else
                objUtil.showMessageOK("Der Eintrag kann nicht hinzugefügt werden, da bereits ein identischer Eintrag existiert", "Doppelter Eintrag")
            End If

        Else
            objUtil.showMessageOK("Ungültiger Präfix. Bitte prüfen Sie Ihre Eingaben", "Eingabefehler")
        End If


    End Sub

    Private Sub cmd_BlacklistFilePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_BlacklistFilePath.Click
        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\"
        OpenFileDialog1.Filter = "txt Dateien (*.txt)|*.txt"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Setting Text fires txt_BlacklistFilePath_TextChanged first, so SpeicherpfadBlacklist
            ' already holds the chosen file when BlackList.init runs. A cancelled dialog changes
            ' nothing.
            txt_BlacklistFilePath.Text = OpenFileDialog1.FileName

            ObjectHandler.GlobaleVariablen.BlackList.init()
        End If
    End Sub

    Private Sub cmd_RemoveFromBlacklist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_RemoveFromBlacklist.Click
        ' Deletion needs a selected item; typed text alone deletes nothing. The reload and the
        ' clearing of the combo text run in both cases.
        If cmb_Blacklist.SelectedIndex > -1 Then ObjectHandler.GlobaleVariablen.BlackList.DeleteItem(cmb_Blacklist.SelectedItem.ToString)
        loadBlackList()
        cmb_Blacklist.Text = ""
    End Sub

    Private Sub check_BlackListingActive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_BlackListingActive.CheckedChanged
        Grunddaten.Allgemein.BlackListingActive = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_BlacklistFilePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BlacklistFilePath.TextChanged
        Grunddaten.Allgemein.SpeicherpfadBlacklist = CType(sender, TextBox).Text
    End Sub

#End Region

#Region "Schriftsatz"

    ''' <summary>
    ''' A null selection stores an empty FontType instead of keeping the previous value.
    ''' </summary>
    Private Sub cmb_FontType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_FontType.SelectedIndexChanged
        If CType(sender, ComboBox).SelectedItem IsNot Nothing Then
            Grunddaten.Allgemein.FontType = CType(sender, ComboBox).SelectedItem
        Else
            Grunddaten.Allgemein.FontType = ""
        End If
    End Sub

    ''' <summary>
    ''' Unlike the font type, a null selection leaves FontSize unchanged.
    ''' </summary>
    Private Sub cmb_FontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_FontSize.SelectedIndexChanged
        If CType(sender, ComboBox).SelectedItem IsNot Nothing Then
            Grunddaten.Allgemein.FontSize = CType(sender, ComboBox).SelectedItem
        End If
    End Sub

    Private Sub check_FontBold_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_FontBold.CheckedChanged
        Grunddaten.Allgemein.FontBold = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Empties both lists and switches cmb_FontType to owner drawing, so ComboBox1_DrawItem renders
    ''' each entry. Only families that have a Regular style are listed. Sizes 8 to 15 are added as
    ''' strings, so FontSize receives the text of the chosen item.
    ''' </summary>
    Private Sub initFontSettings()
        cmb_FontType.Items.Clear()
        cmb_FontSize.Items.Clear()

        cmb_FontType.DrawMode = DrawMode.OwnerDrawFixed
        cmb_FontType.Font = New Font("Microsoft Sans Serif, 11.25pt", 11.25F)
        ' Fixed 20-pixel rows hold the 14-point samples drawn in ComboBox1_DrawItem.
        cmb_FontType.ItemHeight = 20


        Dim allFonts As System.Drawing.Text.InstalledFontCollection = New System.Drawing.Text.InstalledFontCollection
        Dim installedFamily As FontFamily
        For Each installedFamily In allFonts.Families
            If installedFamily.IsStyleAvailable(FontStyle.Regular) = True Then
                cmb_FontType.Items.Add(installedFamily.Name)

            End If

        Next

        cmb_FontSize.Items.Add("8")
        cmb_FontSize.Items.Add("9")
        cmb_FontSize.Items.Add("10")
        cmb_FontSize.Items.Add("11")
        cmb_FontSize.Items.Add("12")
        cmb_FontSize.Items.Add("13")
        cmb_FontSize.Items.Add("14")
        cmb_FontSize.Items.Add("15")


    End Sub

    ''' <summary>
    ''' Reads the name back from Items by e.Index, builds a FontFamily from it, and draws the name
    ''' in that family at 14 points inside the item bounds.
    ''' </summary>
    Private Sub ComboBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmb_FontType.DrawItem
        e.DrawBackground()

        If (e.State And DrawItemState.Focus) <> 0 Then e.DrawFocusRectangle()

        Dim brush As Brush = Nothing

        Try
            brush = New SolidBrush(e.ForeColor)
            Dim thisFontName As String
            thisFontName = cmb_FontType.Items.Item(e.Index)
            Dim tmpFont As Font
            tmpFont = Nothing
            Dim tmpFontF As FontFamily

            tmpFontF = New FontFamily(thisFontName)

            ' Styles are tried in the order Regular, Bold, Italic. Because initFontSettings lists
            ' only families with Regular, the first branch is the one normally taken.
            If tmpFontF.IsStyleAvailable(FontStyle.Regular) Then
                tmpFont = New Font(tmpFontF, 14, FontStyle.Regular)
            ElseIf tmpFontF.IsStyleAvailable(FontStyle.Bold) Then
                tmpFont = New Font(tmpFontF, 14, FontStyle.Bold)
            ElseIf tmpFontF.IsStyleAvailable(FontStyle.Italic) Then
                tmpFont = New Font(tmpFontF, 14, FontStyle.Italic)
            End If

            e.Graphics.DrawString(thisFontName, tmpFont, brush, e.Bounds)

        Finally

            ' Disposing in Finally frees the brush on every redraw, even when building the font
            ' throws.
            If brush IsNot Nothing Then brush.Dispose()
            brush = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Typed text that matches no list entry leaves SelectedItem null, which clears FontType.
    ''' cmb_FontType_SelectedIndexChanged sets it again once an item is picked.
    ''' </summary>
    Private Sub cmb_FontType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_FontType.TextChanged
        If CType(sender, ComboBox).SelectedItem Is Nothing Then
            Grunddaten.Allgemein.FontType = ""
        End If
    End Sub

#End Region
    ''' <summary>
    ''' From here on, each price handler stores the raw text on every change, without parsing or
    ''' range checks. BuchfreundZugang, BooklookerZugang, AmazonZugang and ZVABZugang each get their
    ''' own Porto, PreisFix and PreisProzentsatz values.
    ''' </summary>
    Private Sub txt_BUCHFREUND_PortoaufschlagÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BUCHFREUND_PortoaufschlagÜber.TextChanged
        Grunddaten.BuchfreundZugang.PortoaufschlagÜberSockel = CType(sender, TextBox).Text
    End Sub


    ''' <summary>
    ''' PreiskalkulationSockelbetrag lives in Allgemein and is shared, not tied to one platform
    ''' object.
    ''' </summary>
    Private Sub txt_Preiskalkulation_Sockelbetrag_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Preiskalkulation_Sockelbetrag.TextChanged
        Grunddaten.Allgemein.PreiskalkulationSockelbetrag = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_BUCHFREUND_PreisProzentÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BUCHFREUND_PreisProzentÜber.TextChanged
        Grunddaten.BuchfreundZugang.PreisProzentsatzÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_Booklooker_PortoaufschlagÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Booklooker_PortoaufschlagÜber.TextChanged
        Grunddaten.BooklookerZugang.PortoaufschlagÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_BOOKLOOKER_PreisFixÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BOOKLOOKER_PreisFixÜber.TextChanged
        Grunddaten.BooklookerZugang.PreisFixÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_BOOKLOOKER_PreisProzentÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BOOKLOOKER_PreisProzentÜber.TextChanged
        Grunddaten.BooklookerZugang.PreisProzentsatzÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_Amazon_PortoaufschlagÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Amazon_PortoaufschlagÜber.TextChanged
        Grunddaten.AmazonZugang.PortoaufschlagÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_AMAZON_PreisFixÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_AMAZON_PreisFixÜber.TextChanged
        Grunddaten.AmazonZugang.PreisFixÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_AMAZON_PreisProzentÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_AMAZON_PreisProzentÜber.TextChanged
        Grunddaten.AmazonZugang.PreisProzentsatzÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_ZVAB_PortoaufschlagÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_ZVAB_PortoaufschlagÜber.TextChanged
        Grunddaten.ZVABZugang.PortoaufschlagÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_ZVAB_PreisFixÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_ZVAB_PreisFixÜber.TextChanged
        Grunddaten.ZVABZugang.PreisFixÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_ZVAB_PreisProzentÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_ZVAB_PreisProzentÜber.TextChanged
        Grunddaten.ZVABZugang.PreisProzentsatzÜberSockel = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_BUCHFREUND_PreisFixÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_BUCHFREUND_PreisFixÜber.TextChanged
        Grunddaten.BuchfreundZugang.PreisFixÜberSockel = CType(sender, TextBox).Text
    End Sub
    ''' <summary>
    ''' KNVZugang uses property names ending in Sockelbetrag and gets no postage value from this
    ''' form.
    ''' </summary>
    Private Sub txt_KNVBG_PreisFixÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_KNVBG_PreisFixÜber.TextChanged
        Grunddaten.KNVZugang.PreisFixÜberSockelbetrag = CType(sender, TextBox).Text
    End Sub
    Private Sub txt_KNVBG_PreisProzentÜber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_KNVBG_PreisProzentÜber.TextChanged
        Grunddaten.KNVZugang.PreisProzentsatzÜberSockelbetrag = CType(sender, TextBox).Text
    End Sub

#Region "KNV Einstellung bei Preiskalk"

    Private Sub check_KNV_PreiskalkBeiInaktiverPreisbindung_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_KNV_PreiskalkBeiInaktiverPreisbindung.CheckedChanged
        Grunddaten.KNVZugang.PreiskalkBeiInaktiverPreisbindung = CType(sender, CheckBox).Checked
    End Sub

#End Region


#Region "Wh-Book"

    ''' <summary>
    ''' Turning this on unchecks check_UseComLagerServer and check_UseLibrasLagerserver, which
    ''' raises their CheckedChanged events. Turning it off leaves both boxes as they are.
    ''' </summary>
    Private Sub check_UseWhBookLagerAbgleich_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_UseWhBookLagerAbgleich.CheckedChanged
        Grunddaten.Allgemein.UseWhBookLagerAbgleich = CType(sender, CheckBox).Checked

        If Grunddaten.Allgemein.UseWhBookLagerAbgleich = True Then
            check_UseComLagerServer.Checked = False
            check_UseLibrasLagerserver.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' The key is stored exactly as typed, on every keystroke.
    ''' </summary>
    Private Sub txt_WhBookApiKey_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_WhBookApiKey.TextChanged
        Grunddaten.Allgemein.WhBookApiKey = CType(sender, TextBox).Text
    End Sub

#End Region

End Class
