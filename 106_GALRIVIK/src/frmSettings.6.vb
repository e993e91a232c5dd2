' Keeps the shared settings objects in step with the controls of the settings form as the user
' edits them. Each change event writes the control's current value straight into LibrasZugang,
' AmazonZugang, BooklookerZugang, KNVZugang, BratavanZugang or Allgemein, or into the registry
' helper, so these objects hold the edited values as soon as a control changes. The supplier combo
' boxes share listLieferanten: it is filled when a box is clicked, and a selected index is later
' turned back into a supplier number. A few handlers clamp or reject input and then rely on the
' TextChanged event that their own Text assignment raises again. Some check boxes clear each
' other, and Formloading separates changes made while the form loads from changes made by the
' user.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.objects
Imports Quatero.Basis.general
Imports Quatero.Artikel.classes.General
Imports Quatero.controls.objects

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stores whether the LiBraS database is used, mirroring the check box state directly.
    ''' </summary>
    Private Sub check_LiBraS_DBBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_LiBraS_DBBenutzen.CheckedChanged
        LibrasZugang.LiBrasBenutzen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' txt_LibrasConnectionString_TextChanged handles this same TextChanged event, so each edit
    ''' also updates Allgemein.propConnectionStringLiBraS with the trimmed text, while this handler
    ''' stores the text untrimmed.
    ''' </summary>
    Private Sub txt_LIBRAS_ConnectionString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LIBRAS_ConnectionString.TextChanged
        LibrasZugang.LiBrasConnectionString = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Stores the hit limit as raw text with no range or number check, unlike the Amazon and
    ''' Booklooker limits below.
    ''' </summary>
    Private Sub txt_Libras_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Libras_MaxHit.TextChanged
        LibrasZugang.propMaxHits = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Shared Click handler for every supplier combo box: it reloads the supplier list from
    ''' LibrasSQL with the "*" argument and adds each entry's display part to the box that was
    ''' clicked.
    ''' </summary>
    Private Sub LieferantAuswahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Standard.Click, cmb_LieferantNr_KNV.Click, cmb_LieferantNr_Bratavan.Click, cmb_LieferantNr_KOE.Click, cmb_LieferantNr_Umbreit.Click, cmb_LieferantNr_VLB.Click, cmb_LieferantNr_ZVAB.Click

        Dim Nummer As String = ""
        Dim Bezeichnung As String = ""

        With LibrasSQL
            ' listLieferanten is a form-level list read by all the SelectedIndexChanged handlers
            ' below, so reloading it here also changes the list those handlers index into.
            listLieferanten = .getLieferanten("*")
        End With

        ' Each entry is a semicolon-separated string. Field 0 is the supplier number and field 1
        ' is the text shown; for example, "123;Sample" shows "Sample" in the box, and selecting it
        ' later yields "123". An entry with no semicolon makes index 1 throw here.
        For x As Integer = 0 To listLieferanten.Count - 1
            Nummer = listLieferanten.Item(x).Split(CType(";", Char))(0)
            ' The handlers below map the chosen SelectedIndex straight back to listLieferanten, so
            ' item i in the box must stand for entry i of the list.
            CType(sender, ComboBox).Items.Add(listLieferanten.Item(x).Split(CType(";", Char))(1))
        Next

    End Sub

    Private Sub cmb_LieferantNr_KNV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_KNV.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so Item(-1) throws and the catch stores an
        ' empty supplier number instead.
        Try
            LibrasZugang.LieferatNr_KNV = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_KNV = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same index-to-number mapping as the KNV handler, writing the standard supplier number.
    ''' </summary>
    Private Sub cmb_LieferantNr_Standard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Standard.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_StandardLieferant = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_StandardLieferant = ""
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the TextChanged handlers of the other supplier boxes, this one resolves the number
    ''' through SelectedIndex. Text typed without a matching selection gives index -1, which stores
    ''' an empty number.
    ''' </summary>
    Private Sub cmb_LieferantNr_Standard_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Standard.TextChanged
        Try
            LibrasZugang.LieferatNr_StandardLieferant = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_StandardLieferant = ""
        End Try
    End Sub

    ''' <summary>
    ''' Index-to-number mapping for the Bratavan supplier, with an empty string when no valid entry
    ''' is selected.
    ''' </summary>
    Private Sub cmb_LieferantNr_Bratavan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Bratavan.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_Bratavan = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_Bratavan = ""
        End Try
    End Sub

    ''' <summary>
    ''' Index-to-number mapping for the KOE supplier, with an empty string when no valid entry is
    ''' selected.
    ''' </summary>
    Private Sub cmb_LieferantNr_KOE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_KOE.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_KOE = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_KOE = ""
        End Try
    End Sub

    ''' <summary>
    ''' Index-to-number mapping for the Umbreit supplier, with an empty string when no valid entry
    ''' is selected.
    ''' </summary>
    Private Sub cmb_LieferantNr_Umbreit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Umbreit.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_Umbreit = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_Umbreit = ""
        End Try
    End Sub

    ''' <summary>
    ''' Index-to-number mapping for the VLB supplier, with an empty string when no valid entry is
    ''' selected.
    ''' </summary>
    Private Sub cmb_LieferantNr_VLB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_VLB.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_VLB = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_VLB = ""
        End Try
    End Sub

    ''' <summary>
    ''' Index-to-number mapping for the ZVAB supplier, with an empty string when no valid entry is
    ''' selected.
    ''' </summary>
    Private Sub cmb_LieferantNr_ZVAB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_ZVAB.SelectedIndexChanged
        Try
            LibrasZugang.LieferatNr_ZVAB = listLieferanten.Item(CType(sender, ComboBox).SelectedIndex).Split(CType(";", Char))(0).ToString()
        Catch ex As Exception
            LibrasZugang.LieferatNr_ZVAB = ""
        End Try
    End Sub

    ''' <summary>
    ''' Stores whatever text the box shows, without looking it up in listLieferanten. Because sender
    ''' is typed Object, .Text is resolved late-bound at run time.
    ''' </summary>
    Private Sub cmb_LieferantNr_KNV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_KNV.TextChanged
        LibrasZugang.LieferatNr_KNV = sender.Text
    End Sub

    ''' <summary>
    ''' Stores the box text as is, resolved late-bound on sender, for the Bratavan supplier.
    ''' </summary>
    Private Sub cmb_LieferantNr_Bratavan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Bratavan.TextChanged
        LibrasZugang.LieferatNr_Bratavan = sender.Text
    End Sub

    ''' <summary>
    ''' Stores the box text as is, resolved late-bound on sender, for the KOE supplier.
    ''' </summary>
    Private Sub cmb_LieferantNr_KOE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_KOE.TextChanged
        LibrasZugang.LieferatNr_KOE = sender.Text
    End Sub

    ''' <summary>
    ''' Stores the box text as is, resolved late-bound on sender, for the Umbreit supplier.
    ''' </summary>
    Private Sub cmb_LieferantNr_Umbreit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_Umbreit.TextChanged
        LibrasZugang.LieferatNr_Umbreit = sender.Text
    End Sub

    ''' <summary>
    ''' Stores the box text as is, resolved late-bound on sender, for the VLB supplier.
    ''' </summary>
    Private Sub cmb_LieferantNr_VLB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_VLB.TextChanged
        LibrasZugang.LieferatNr_VLB = sender.Text
    End Sub

    ''' <summary>
    ''' Stores the box text as is, resolved late-bound on sender, for the ZVAB supplier.
    ''' </summary>
    Private Sub cmb_LieferantNr_ZVAB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_LieferantNr_ZVAB.TextChanged
        LibrasZugang.LieferatNr_ZVAB = sender.Text
    End Sub

    ''' <summary>
    ''' The URL is always stored, but URLchanged is raised only outside form loading. Values written
    ''' into the box while Formloading is True therefore do not count as a change.
    ''' </summary>
    Private Sub txt_Bratavan_URL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bratavan_URL.TextChanged
        BratavanZugang.propURL = CType(sender, TextBox).Text
        If Formloading = False Then
            URLchanged = True
        End If
    End Sub


    ''' <summary>
    ''' Switches Amazon online use on or off to match the check box.
    ''' </summary>
    Private Sub check_Amazon_DBBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Amazon_DBBenutzen.CheckedChanged
        AmazonZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Caps the Amazon hit count at 50. Typing "75" sets the box to 50, which raises this handler
    ''' again with "50". That inner call is not over the limit and stores "50", and then the outer
    ''' call stores "50" too.
    ''' </summary>
    Private Sub txt_Amazon_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Amazon_MaxHit.TextChanged
        Try
            ' Non-numeric or empty text makes CInt throw. The empty catch swallows this, so the
            ' text is still stored unchanged below.
            If CInt(CType(sender, TextBox).Text) > 50 Then
                ' Assigning the Integer 50 to Text relies on implicit conversion to a string and
                ' re-enters this handler.
                CType(sender, TextBox).Text = 50
                objUtil.showPushInfo("Bei Amazon können maximal 50 Artikel abgerufen werden.", 5)
            End If
        Catch ex As Exception
        End Try
        AmazonZugang.propMaxHits = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Stores the display name for Amazon results exactly as typed.
    ''' </summary>
    Private Sub txt_AmazonAnzeigename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_AmazonAnzeigename.TextChanged
        AmazonZugang.Anzeigename = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The percent and fixed price surcharges are separate flags, so both can be on at once. Their
    ''' amounts come from the two text boxes below.
    ''' </summary>
    Private Sub check_AMAZON_Preis_Percent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_AMAZON_Preis_Percent.CheckedChanged
        AmazonZugang.PreisanzeigeErhoehen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_AMAZON_Preis_Fix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_AMAZON_Preis_Fix.CheckedChanged
        AmazonZugang.PreisanzeigeErhoehenFix = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Percent and fixed amounts are stored as raw text. No number check happens here.
    ''' </summary>
    Private Sub txt_AMAZON_PreisProzent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_AMAZON_PreisProzent.TextChanged
        AmazonZugang.PreisProzentsatz = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_AMAZON_PreisFix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_AMAZON_PreisFix.TextChanged
        AmazonZugang.PreisFix = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The postage surcharge flag and its amount, stored as text, are kept separately.
    ''' </summary>
    Private Sub check_Amazon_Portoaufschlag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Amazon_Portoaufschlag.CheckedChanged
        AmazonZugang.PortoAufschlagen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Amazon_Portoaufschlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Amazon_Portoaufschlag.TextChanged
        AmazonZugang.Portoaufschlag = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Maps the region text to AmazonRegion. Only "Deutschland" also clears the SearchIndex_Filter
    ''' items of propArtikel_Filter. Any text not listed leaves Region unchanged.
    ''' </summary>
    Private Sub cmb_Amazon_Region_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Amazon_Region.SelectedIndexChanged
        Select Case cmb_Amazon_Region.SelectedItem.ToString
            Case "Deutschland"
                AmazonZugang.Region = AmazonRegion.Deutschland
                propArtikel_Filter.SearchIndex_Filter.Items.Clear()
            Case "Italien"
                AmazonZugang.Region = AmazonRegion.Italien
            Case "Frankreich"
                AmazonZugang.Region = AmazonRegion.Frankreich
            Case "USA"
                AmazonZugang.Region = AmazonRegion.USA
            Case "UK"
                AmazonZugang.Region = AmazonRegion.UK
        End Select
    End Sub

    ''' <summary>
    ''' Caps the Booklooker hit count at 150. For "200", propMaxHits first receives "200", then
    ''' setting the text to "150" re-enters this handler, which stores "150" in the Else branch. The
    ''' final value is therefore "150".
    ''' </summary>
    Private Sub txt_Booklooker_MaxHit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Booklooker_MaxHit.TextChanged
        Try
            If Convert.ToInt32(CType(sender, TextBox).Text) > 150 Then
                BooklookerZugang.propMaxHits = CType(sender, TextBox).Text
                CType(sender, TextBox).Text = "150"
            Else
                BooklookerZugang.propMaxHits = CType(sender, TextBox).Text
            End If
        Catch ex As Exception
            CType(sender, TextBox).Text = "150"
        End Try
    End Sub

    ''' <summary>
    ''' Switches Booklooker online use on or off to match the check box.
    ''' </summary>
    Private Sub check_Booklooker_OnlineBenutzen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Booklooker_OnlineBenutzen.CheckedChanged
        BooklookerZugang.propOnlineBenutzen = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether the Amazon logo is replaced, mirroring the check box.
    ''' </summary>
    Private Sub check_ReplaceAmazonLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ReplaceAmazonLogo.CheckedChanged
        AmazonZugang.ReplaceAmazonLogo = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Converts the box's text, not its index, through getDbArt, so the stored database type
    ''' depends on the item wording.
    ''' </summary>
    Private Sub cmb_Amazon_UseDB_Amazon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Amazon_UseDB_Amazon.SelectedIndexChanged
        AmazonZugang.propUseDB_Amazon = getDbArt(cmb_Amazon_UseDB_Amazon.Text)
    End Sub

    ''' <summary>
    ''' Booklooker keeps the same pair of percent and fixed surcharge flags as Amazon, independent
    ''' of each other.
    ''' </summary>
    Private Sub check_Booklooker_Preis_Percent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Booklooker_Preis_Percent.CheckedChanged
        BooklookerZugang.PreisanzeigeErhoehen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_Booklooker_Preis_Fix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Booklooker_Preis_Fix.CheckedChanged
        BooklookerZugang.PreisanzeigeErhoehenFix = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Booklooker surcharge amounts are stored as raw text, unvalidated.
    ''' </summary>
    Private Sub txt_BOOKLOOKER_PreisProzent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_BOOKLOOKER_PreisProzent.TextChanged
        BooklookerZugang.PreisProzentsatz = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_BOOKLOOKER_PreisFix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_BOOKLOOKER_PreisFix.TextChanged
        BooklookerZugang.PreisFix = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Booklooker postage surcharge flag and amount, the amount stored as text.
    ''' </summary>
    Private Sub check_Booklooker_Portoaufschlag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Booklooker_Portoaufschlag.CheckedChanged
        BooklookerZugang.PortoAufschlagen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_Booklooker_Portoaufschlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Booklooker_Portoaufschlag.TextChanged
        BooklookerZugang.Portoaufschlag = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' KNV has percent and fixed surcharges, each with its own flag and text amount, but no postage
    ''' setting in this file.
    ''' </summary>
    Private Sub check_KNVBG_Preis_Percent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNVBG_Preis_Percent.CheckedChanged
        KNVZugang.PreisanzeigeErhoehen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_KNVBG_Preis_Fix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_KNVBG_Preis_Fix.CheckedChanged
        KNVZugang.PreisanzeigeErhoehenFix = CType(sender, CheckBox).Checked
    End Sub

    Private Sub txt_KNVBG_PreisProzent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNVBG_PreisProzent.TextChanged
        KNVZugang.PreisProzentsatz = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_KNVBG_PreisFix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KNVBG_PreisFix.TextChanged
        KNVZugang.PreisFix = CType(sender, TextBox).Text
    End Sub


#Region "Allgemeine Einstellungen"
    ''' <summary>
    ''' Turning the COM stock server on clears the LiBraS stock server and the WhBook stock-sync
    ''' boxes, so at most one of these is set by this path. Their own CheckedChanged handlers run
    ''' when the state actually changes.
    ''' </summary>
    Private Sub check_UseComLagerServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_UseComLagerServer.CheckedChanged
        Allgemein.UserComLagerServer = CType(sender, CheckBox).Checked
        If Allgemein.UserComLagerServer = True Then
            check_UseLibrasLagerserver.Checked = False
            check_LogLagerServer.Enabled = True
            txt_LagerServer_Name.Enabled = True
            check_UseWhBookLagerAbgleich.Checked = False
        Else
            check_LogLagerServer.Enabled = False
            check_LogLagerServer.Checked = False
            txt_LagerServer_Name.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stores the COM stock server name as typed. The box is only enabled while the COM server is
    ''' in use.
    ''' </summary>
    Private Sub txt_LagerServer_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LagerServer_Name.TextChanged
        Allgemein.NameComLagerServer = CType(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Checking the LiBraS stock server clears the COM box, whose handler then runs its Else branch
    ''' and disables the logging and server-name controls. Unchecking it changes nothing else.
    ''' </summary>
    Private Sub check_UseLibrasLagerserver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_UseLibrasLagerserver.CheckedChanged
        Allgemein.propUseLibrasLagerserver = CType(sender, CheckBox).Checked
        If Allgemein.propUseLibrasLagerserver = True Then
            check_UseComLagerServer.Checked = False
            check_UseWhBookLagerAbgleich.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Stores whether LiBraS branch stock sync is forced.
    ''' </summary>
    Private Sub check_ForceLibrasFilialbestände_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ForceLibrasFilialbestände.CheckedChanged
        Allgemein.ForceLiBraSFilialabgleich = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_clearWarenkorbAfterOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_clearWarenkorbAfterOrder.CheckedChanged
        Allgemein.ClearWarenkorbNachBestellung = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' The three output paths for article list, article details and order list are stored as typed,
    ''' with no check that the paths exist.
    ''' </summary>
    Private Sub txt_PfadArtikelliste_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PfadArtikelliste.TextChanged
        Allgemein.PfadArtikelliste = CType(sender, TextBox).Text

    End Sub

    Private Sub txt_PfadArtikelDetails_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PfadArtikelDetails.TextChanged
        Allgemein.PfadArtikelDetails = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_PfadBestellliste_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PfadBestellliste.TextChanged
        Allgemein.PfadBestellliste = CType(sender, TextBox).Text

    End Sub

    ''' <summary>
    ''' Stores whether the discount is always shown.
    ''' </summary>
    Private Sub check_RabattImmerAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_RabattImmerAnzeigen.CheckedChanged
        Allgemein.RabattImmerAnzeigen = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_SucheStartenBeiAlle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_SucheStartenBeiAlle.CheckedChanged
        Allgemein.StartSearchOnAll = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Second handler of txt_LIBRAS_ConnectionString.TextChanged. It stores the trimmed text in
    ''' Allgemein, separate from the untrimmed copy in LibrasZugang.
    ''' </summary>
    Private Sub txt_LibrasConnectionString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_LIBRAS_ConnectionString.TextChanged
        Allgemein.propConnectionStringLiBraS = Trim(CType(sender, TextBox).Text)
    End Sub

    ''' <summary>
    ''' Stores whether filters are discarded when a search runs.
    ''' </summary>
    Private Sub chkDiposeFilterOnSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDiposeFilterOnSearch.CheckedChanged
        Allgemein.DisposeFilterOnSearch = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether temporary articles are discarded at start.
    ''' </summary>
    Private Sub chkDisposeTempArtikelOnStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisposeTempArtikelOnStart.CheckedChanged
        Allgemein.DisposeTempArtikel = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Accepts only text that IsNumeric approves. For example, "12" stores 12. For "abc", the text
    ''' is cleared, which re-raises the event with "". IsNumeric("") is False, so Text is set to ""
    ''' again; since that is no change, no further event follows and the previous stored value
    ''' remains. CInt rounds fractional values to the nearest integer.
    ''' </summary>
    Private Sub txtShowAutoRegisterAfterSeconds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShowAutoRegisterAfterSeconds.TextChanged
        If IsNumeric(CType(sender, TextBox).Text) Then
            Allgemein.showAutoRegisterAfterSeconds = CInt(CType(sender, TextBox).Text)
            Return
        End If
        CType(sender, TextBox).Text = ""
    End Sub

    ''' <summary>
    ''' Stores whether auto-register is shown at all. The delay above is stored independently of
    ''' this flag.
    ''' </summary>
    Private Sub check_ShowAutoRegister_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ShowAutoRegister.CheckedChanged
        Allgemein.showAutoRegister = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether export runs instantly.
    ''' </summary>
    Private Sub check_InstantExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_InstantExport.CheckedChanged
        Allgemein.InstantExport = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether a tip is shown at startup, mirroring the check box.
    ''' </summary>
    Private Sub check_ShowInfoOnStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ShowInfoOnStartup.CheckedChanged
        Allgemein.showTip = CType(sender, CheckBox).Checked
    End Sub
#End Region

#Region "Bedienung"
    ''' <summary>
    ''' Stores whether duplicate ISBN entries are hidden.
    ''' </summary>
    Private Sub check_DoppelteEANZusammenfassen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_DoppelteISBNZusammenfassen.CheckedChanged
        Allgemein.DoppelteISBNAusblenden = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether hit limits are disabled.
    ''' </summary>
    Private Sub check_MaxTrefferDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_DisableMaxHits.CheckedChanged
        Allgemein.DisableMaxHits = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether the window minimises on close.
    ''' </summary>
    Private Sub check_MinimizeOnClose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_MinimizeOnClose.CheckedChanged
        Allgemein.MinimizeOnClose = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether the window starts maximised.
    ''' </summary>
    Private Sub check_StartMaximized_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_StartMaximized.CheckedChanged
        Allgemein.StartMaximized = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether results are cleared on stop.
    ''' </summary>
    Private Sub check_ClearResultsOnStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ClearResultsOnStop.CheckedChanged
        Allgemein.ClearResultsOnStop = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Shared handler for the four view radio buttons. It picks the view by comparing the sender's
    ''' Name with each button's Name and does not test Checked, so it also runs for the button being
    ''' cleared.
    ''' </summary>
    Private Sub StandardansichtWechseln(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_ListenAnsicht.CheckedChanged, radio_EinzelAnsicht.CheckedChanged, radio_SpaltenAnsicht.CheckedChanged, radio_Coveransicht.CheckedChanged
        Select Case CType(sender, RadioButton).Name
            Case radio_EinzelAnsicht.Name
                Allgemein.StandardAnsicht = MaskenModus.Einzel
            Case radio_ListenAnsicht.Name
                Allgemein.StandardAnsicht = MaskenModus.Liste
            Case radio_SpaltenAnsicht.Name
                Allgemein.StandardAnsicht = MaskenModus.Spalten
            Case radio_Coveransicht.Name
                Allgemein.StandardAnsicht = MaskenModus.Cover
        End Select
    End Sub

    ''' <summary>
    ''' Stores the item position, not its text, so the order of items in the box defines the stored
    ''' value. If nothing is selected, -1 is stored.
    ''' </summary>
    Private Sub cmb_AutomatischesUpdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_AutomatischesUpdate.SelectedIndexChanged
        Allgemein.AutomatischesUpdate = CType(sender, ComboBox).SelectedIndex
    End Sub

    ''' <summary>
    ''' Summing quantities and removing an article already in the basket are mutually exclusive.
    ''' Checking this box clears the other box, whose handler then runs with Checked False and does
    ''' not touch this box again, so the two handlers never loop.
    ''' </summary>
    Private Sub check_WarenkorbMengeAutomaitschSumieren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_WarenkorbMengeAutomaitschSumieren.CheckedChanged
        Allgemein.WarenkorbMengeAutomatischSummieren = CType(sender, CheckBox).Checked
        If CType(sender, CheckBox).Checked Then
            check_ArtikelInWarenkorbFreigeben.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above: checking this box clears the quantity-summing box.
    ''' </summary>
    Private Sub check_ArtikelInWarenkorbFreigeben_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ArtikelInWarenkorbFreigeben.CheckedChanged
        Allgemein.WarenkorbArtikelEntfernenWennVorhanden = CType(sender, CheckBox).Checked
        If CType(sender, CheckBox).Checked Then
            check_WarenkorbMengeAutomaitschSumieren.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The flag also enables or disables the four default product group boxes, so they can only be
    ''' edited while the flag is on.
    ''' </summary>
    Private Sub check_StandardWarengruppeEintragen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_StandardWarengruppeEintragen.CheckedChanged
        Allgemein.StandardWarengruppeEintragen = CType(sender, CheckBox).Checked
        setWarengruppenActive(Allgemein.StandardWarengruppeEintragen)
    End Sub

    ''' <summary>
    ''' Enables or disables all four default product group text boxes together.
    ''' </summary>
    Private Sub setWarengruppenActive(ByVal active As Boolean)
        txt_StandardWarengruppe.Enabled = active
        txt_StandardWarengruppe_Amazon.Enabled = active
        txt_StandardWarengruppe_Booklooker.Enabled = active
        txt_StandardWarengruppe_ZVAB.Enabled = active
    End Sub

    ''' <summary>
    ''' The general default group is stored as typed, while the ZVAB, Amazon and Booklooker variants
    ''' below store trimmed text.
    ''' </summary>
    Private Sub txt_StandardWarengruppe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StandardWarengruppe.TextChanged
        Allgemein.StandardWarengruppe = CType(sender, TextBox).Text
    End Sub

    Private Sub txt_StandardWarengruppe_ZVAB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StandardWarengruppe_ZVAB.TextChanged
        Allgemein.StandardWarengruppe_ZVAB = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_StandardWarengruppe_Amazon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StandardWarengruppe_Amazon.TextChanged
        Allgemein.StandardWarengruppe_Amazon = Trim(CType(sender, TextBox).Text)
    End Sub

    Private Sub txt_StandardWarengruppe_Booklooker_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StandardWarengruppe_Booklooker.TextChanged
        Allgemein.StandardWarengruppe_Booklooker = Trim(CType(sender, TextBox).Text)
    End Sub

    ''' <summary>
    ''' The registry holds a hide flag, so the check box value is inverted: a checked box stores
    ''' False.
    ''' </summary>
    Private Sub check_ShowWelcomeScreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ShowWelcomeScreen.CheckedChanged
        GlobaleVariablen.REG.setHideWelcomeScreen(Not CType(sender, CheckBox).Checked)
    End Sub

    ''' <summary>
    ''' Stores whether results are cleared when the filter is emptied.
    ''' </summary>
    Private Sub check_ErgebnisseLoeschenBeiFilterLeeren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_ErgebnisseLoeschenBeiFilterLeeren.CheckedChanged
        Allgemein.ErgebisseLoeschenBeiFilterLeeren = CType(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Stores whether a full-text search runs when a search finds no hits.
    ''' </summary>
    Private Sub check_VolltextSucheWennKeineTreffer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_VolltextSucheWennKeineTreffer.CheckedChanged
        Allgemein.VolltextsucheWennKeineTreffer = CType(sender, CheckBox).Checked

    End Sub

    ''' <summary>
    ''' Stores whether the ranking is hidden.
    ''' </summary>
    Private Sub check_RankingAusblenden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_RankingAusblenden.CheckedChanged
        Allgemein.RankingAusblenden = CType(sender, CheckBox).Checked
    End Sub


#End Region

#Region "PopUp Sektion"
    ''' <summary>
    ''' Each pop-up check box sets one Allgemein flag for whether that external source is offered in
    ''' the pop-up. The flags are independent of each other.
    ''' </summary>
    Private Sub check_PopUpAmazon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpAmazon.CheckedChanged
        Allgemein.popUpShowAmazon = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpEbay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpEbay.CheckedChanged
        Allgemein.popUpShowEbay = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpWikipedia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpWikipedia.CheckedChanged
        Allgemein.popUpShowWikipedia = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpGoogle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpGoogle.CheckedChanged
        Allgemein.popUpShowGoogle = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpKinderbuchCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpKinderbuchCouch.CheckedChanged
        Allgemein.PopUpShowKinderbuchcouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpKochbuchCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpKochbuchCouch.CheckedChanged
        Allgemein.PopUpShowKochbuchcouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpPhantastikCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpPhantastikCouch.CheckedChanged
        Allgemein.PopUpShowPhantastikcouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpJugendbuchCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpJugendbuchCouch.CheckedChanged
        Allgemein.PopUpShowJugendbuchcouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpKrimicouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpKrimicouch.CheckedChanged
        Allgemein.PopUpShowKrimiCouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpBelletristikCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpBelletristikCouch.CheckedChanged
        Allgemein.PopUpShowBelletristikcouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpHistoCouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpHistoCouch.CheckedChanged
        Allgemein.PopUpShowHistocouch = CType(sender, CheckBox).Checked
    End Sub

    Private Sub check_PopUpHistoPerlentaucher_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_PopUpPerlentaucher.CheckedChanged
        Allgemein.popUpShowPerlentaucher = CType(sender, CheckBox).Checked
    End Sub
#End Region



    ''' <summary>
    ''' Picks the external ordering program. Cancelling the dialog clears the path instead of
    ''' keeping the previous one.
    ''' </summary>
    Private Sub cmd_OpenFileExternesBestellprogramm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OpenFileExternesBestellprogramm.Click
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txt_ExternesBestellprogrammPfad.Text = OpenFileDialog1.FileName
        Else
            txt_ExternesBestellprogrammPfad.Text = ""
        End If
    End Sub
End Class
