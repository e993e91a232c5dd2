' Event handlers of the settings window copy each control's value into the shared Grunddaten
' settings objects as soon as the value changes. Path fields are filled by typing or through the
' shared OpenFileDialog1, ExportPfadDialog or FolderBrowserDialog. When a dialog sets a box's
' Text, that goes through the same TextChanged handler that stores the value. Template buttons
' pass an existing .lst file to a new clsPrintingService for editing, and the nine standard-search
' checkboxes are kept mutually exclusive by clearing the other flags and then mirroring every flag
' back through UpdateStandardsuche. Other handlers link dependent options, run an FTP connection
' test for each BestellenBeiBarsortiment value, and store a user-group password chosen through the
' modus field.
Imports GALRIVIK.ObjectHandler
Imports GALRIVIK.ObjectHandler.SettingsObj
Imports Quatero.Basis.Classes
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Web.Services.Protocols
Imports Quatero.Basis.Forms
Imports GALRIVIK.ObjectHandler.CSV_Settings

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the article-details template for editing. An empty path box does nothing. A path that
    ''' does not exist shows an error message, so only an existing file reaches the printing
    ''' service.
    ''' </summary>
    Private Sub cmd_ArtikeldetailsBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_ArtikeldetailsBearbeiten.Click
        If txt_PfadArtikelDetails.Text <> "" Then
            If System.IO.File.Exists(txt_PfadArtikelDetails.Text) Then
                Dim ps As New clsPrintingService
                ps.editArtikelDetailsVorlage(txt_PfadArtikelDetails.Text)
            Else
                objUtil.showMessageOK("Die angegebene Datei konnte nicht gefunden werden", "Fehler")
            End If


        End If
    End Sub

    ''' <summary>
    ''' The guards run in the same order as in the other edit buttons: empty text is ignored
    ''' silently, a missing file shows the error, and only an existing file is passed on to a fresh
    ''' clsPrintingService.
    ''' </summary>
    Private Sub cmd_BestelllisteBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_BestelllisteBearbeiten.Click
        If txt_PfadBestellliste.Text <> "" Then
            If System.IO.File.Exists(txt_PfadBestellliste.Text) Then
                Dim ps As New clsPrintingService
                ps.editBestelllisteVorlage(txt_PfadBestellliste.Text)
            Else
                objUtil.showMessageOK("Die angegebene Datei konnte nicht gefunden werden", "Fehler")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The path is stored on every keystroke, so the setting holds partial text while the user
    ''' types and the full file name once one is picked in the dialog.
    ''' </summary>
    Private Sub txt_PfadEinfacheArtikelliste_TextChanged(sender As Object, e As EventArgs) Handles txt_PfadEinfacheArtikelliste.TextChanged
        Grunddaten.Allgemein.PfadEinfacheArtikelliste = DirectCast(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The shared file dialog is limited to .lst files for this pick only. If the dialog is
    ''' cancelled or returns an empty file name, the current path stays as it is.
    ''' </summary>
    Private Sub cmd_PfadVorlageEinfacheArtikelliste_Click(sender As Object, e As EventArgs) Handles cmd_PfadVorlageEinfacheArtikelliste.Click
        OpenFileDialog1.Filter = "lst Dateien (*.lst)|*.lst"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_PfadEinfacheArtikelliste.Text = OpenFileDialog1.FileName
            End If
        End If
        ' The filter is cleared because OpenFileDialog1 is shared. cmd_GlobalSettingsPath_Click
        ' opens it without setting a filter of its own, so a leftover .lst filter would hide other
        ' files there.
        OpenFileDialog1.Filter = ""
    End Sub

    ''' <summary>
    ''' Passes the simple article-list template to editArtikelListeVorlage after the same
    ''' empty-then-exists checks as the other edit buttons.
    ''' </summary>
    Private Sub cmd_EinfacheArtikellisteBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_EinfacheArtikellisteBearbeiten.Click
        If txt_PfadEinfacheArtikelliste.Text <> "" Then
            If System.IO.File.Exists(txt_PfadEinfacheArtikelliste.Text) Then
                Dim ps As New clsPrintingService
                ps.editArtikelListeVorlage(txt_PfadEinfacheArtikelliste.Text)
            Else
                objUtil.showMessageOK("Die angegebene Datei konnte nicht gefunden werden", "Fehler")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pick-and-reset pattern as the other template buttons; only the target text box
    ''' differs.
    ''' </summary>
    Private Sub cmd_PfadVorlageArtikelliste_Click(sender As Object, e As EventArgs) Handles cmd_PfadVorlageArtikelliste.Click
        OpenFileDialog1.Filter = "lst Dateien (*.lst)|*.lst"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_PfadArtikelliste.Text = OpenFileDialog1.FileName
            End If
        End If
        OpenFileDialog1.Filter = ""
    End Sub

    Private Sub cmd_PfadVorlageBestellliste_Click(sender As Object, e As EventArgs) Handles cmd_PfadVorlageBestellliste.Click
        OpenFileDialog1.Filter = "lst Dateien (*.lst)|*.lst"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_PfadBestellliste.Text = OpenFileDialog1.FileName
            End If
        End If
        OpenFileDialog1.Filter = ""
    End Sub


    ''' <summary>
    ''' Same .lst pick for the article-details template as the other template buttons.
    ''' </summary>
    Private Sub cmd_PfadVorlageArtikeldetails_Click(sender As Object, e As EventArgs) Handles cmd_PfadVorlageArtikeldetails.Click
        OpenFileDialog1.Filter = "lst Dateien (*.lst)|*.lst"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_PfadArtikelDetails.Text = OpenFileDialog1.FileName
                ' Update makes the box repaint at once, so the new path is visible before the
                ' handler returns.
                txt_PfadArtikelDetails.Update()
            End If
        End If
        OpenFileDialog1.Filter = ""
    End Sub

    ''' <summary>
    ''' The full-text list path is stored on every change, the same way as the simple article-list
    ''' path.
    ''' </summary>
    Private Sub txt_PfadArtikellisteVolltext_TextChanged(sender As Object, e As EventArgs) Handles txt_PfadArtikellisteVolltext.TextChanged
        Grunddaten.Allgemein.PfadArtikellisteVolltext = DirectCast(sender, TextBox).Text
    End Sub

    Private Sub cmd_PfadVorlageArtikellisteVolltext_Click(sender As Object, e As EventArgs) Handles cmd_PfadVorlageArtikellisteVolltext.Click
        OpenFileDialog1.Filter = "lst Dateien (*.lst)|*.lst"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_PfadArtikellisteVolltext.Text = OpenFileDialog1.FileName
            End If
        End If
        OpenFileDialog1.Filter = ""
    End Sub

    ''' <summary>
    ''' Uses the same empty and exists checks as the other edit buttons before a clsPrintingService
    ''' is created.
    ''' </summary>
    Private Sub cmd_ArtiellisteVolltextBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_ArtiellisteVolltextBearbeiten.Click
        If txt_PfadArtikellisteVolltext.Text <> "" Then
            If System.IO.File.Exists(txt_PfadArtikellisteVolltext.Text) Then
                Dim ps As New clsPrintingService
                ps.editBestelllisteVorlage(txt_PfadArtikellisteVolltext.Text)
            Else
                objUtil.showMessageOK("Die angegebene Datei konnte nicht gefunden werden", "Fehler")
            End If
        End If
    End Sub


    ''' <summary>
    ''' The six supplier-number combos can be edited only while this box is unchecked. Checking it
    ''' disables all six, and unchecking enables them again. The flag itself is stored last.
    ''' </summary>
    Private Sub check_ImmerStandardlieferant_CheckedChanged(sender As Object, e As EventArgs) Handles check_ImmerStandardlieferant.CheckedChanged
        cmb_LieferantNr_Umbreit.Enabled = Not DirectCast(sender, CheckBox).Checked
        cmb_LieferantNr_Bratavan.Enabled = Not DirectCast(sender, CheckBox).Checked
        cmb_LieferantNr_ZVAB.Enabled = Not DirectCast(sender, CheckBox).Checked
        cmb_LieferantNr_KNV.Enabled = Not DirectCast(sender, CheckBox).Checked
        cmb_LieferantNr_KOE.Enabled = Not DirectCast(sender, CheckBox).Checked
        cmb_LieferantNr_VLB.Enabled = Not DirectCast(sender, CheckBox).Checked
        Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' The dialog opens with whatever filter the previous caller left behind, which the template
    ''' buttons reset to empty.
    ''' </summary>
    Private Sub cmd_GlobalSettingsPath_Click(sender As Object, e As EventArgs) Handles cmd_GlobalSettingsPath.Click

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                txt_GlobalSettingsPath.Text = OpenFileDialog1.FileName
                ' LoadGlobalPath has to run before initSettings, so that the form setup works from
                ' the settings file that was just chosen and not the previous one.
                objUtil.LoadGlobalPath(txt_GlobalSettingsPath.Text)
                initSettings()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Both order options below are stored directly from the checkbox, with no dependency on other
    ''' controls.
    ''' </summary>
    Private Sub check_ExportArtikelNachBestellung_CheckedChanged(sender As Object, e As EventArgs) Handles check_ExportArtikelNachBestellung.CheckedChanged
        Grunddaten.SettingsOrder.ExportArtikelNachBestellung = DirectCast(sender, CheckBox).Checked

    End Sub

    Private Sub check_BestellungenLoeschenErlauben_CheckedChanged(sender As Object, e As EventArgs) Handles check_BestellungenLoeschenErlauben.CheckedChanged
        Grunddaten.SettingsOrder.BestellungenLoeschenErlauben = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' Checking this box makes its source the only standard search: its flag becomes True and the
    ''' other eight flags become False. Unchecking clears only its own flag, which leaves no
    ''' standard search at all. This means at most one flag is True after any of these handlers.
    ''' </summary>
    Private Sub check_KOE_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_KOE_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.KOEZugang.propIstStandardSuche = True
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            ' This access object names its flag IstStandardSuche, while the others use
            ' propIstStandardSuche, so it needs its own line in every handler.
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.KOEZugang.propIstStandardSuche = False
        End If
        ' UpdateStandardsuche unchecks the box that was checked before. That box's CheckedChanged
        ' then runs its Else branch, sets its already False flag again and calls
        ' UpdateStandardsuche once more. This changes nothing and raises no further events,
        ' because Checked only raises the event when the value actually changes.
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern as the handler above, with this box's flag as the only one set True.
    ''' </summary>
    Private Sub check_Bratavan_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_Bratavan_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.BratavanZugang.propIstStandardSuche = True
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.BratavanZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern: this flag is set True and the eight others are cleared before the
    ''' boxes are refreshed.
    ''' </summary>
    Private Sub check_VLB_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_VLB_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.VLBZugang.propIstStandardSuche = True
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.VLBZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern, with this box as the chosen standard search.
    ''' </summary>
    Private Sub check_KNV_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_KNV_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.KNVZugang.propIstStandardSuche = True
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.KNVZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern; unchecking leaves every standard-search flag False.
    ''' </summary>
    Private Sub check_Umbreit_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_Umbreit_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.UmbreitZugang.propIstStandardSuche = True
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern, with this box's flag set True.
    ''' </summary>
    Private Sub check_ZVAB_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_ZVAB_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.ZVABZugang.propIstStandardSuche = True
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.ZVABZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern. Here the chosen source is the one with the IstStandardSuche
    ''' property.
    ''' </summary>
    Private Sub check_Libras_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_Libras_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.LibrasZugang.IstStandardSuche = True
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.LibrasZugang.IstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern, with this box's flag set True.
    ''' </summary>
    Private Sub check_Amazon_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_Amazon_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.AmazonZugang.propIstStandardSuche = True
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        Else
            Grunddaten.AmazonZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Same exclusive pattern; with this handler, all nine sources are covered.
    ''' </summary>
    Private Sub check_Booklooker_StandardSuche_CheckedChanged(sender As Object, e As EventArgs) Handles check_Booklooker_StandardSuche.CheckedChanged
        If DirectCast(sender, CheckBox).CheckState = CheckState.Checked Then
            Grunddaten.BooklookerZugang.propIstStandardSuche = True
            Grunddaten.AmazonZugang.propIstStandardSuche = False
            Grunddaten.LibrasZugang.IstStandardSuche = False
            Grunddaten.ZVABZugang.propIstStandardSuche = False
            Grunddaten.VLBZugang.propIstStandardSuche = False
            Grunddaten.UmbreitZugang.propIstStandardSuche = False
            Grunddaten.KNVZugang.propIstStandardSuche = False
            Grunddaten.BratavanZugang.propIstStandardSuche = False
            Grunddaten.KOEZugang.propIstStandardSuche = False
        Else
            Grunddaten.BooklookerZugang.propIstStandardSuche = False
        End If
        UpdateStandardsuche()
    End Sub

    ''' <summary>
    ''' Copies all nine flags into their boxes. Every flag already has its final value before this
    ''' runs, so the nested CheckedChanged calls these assignments cause find consistent data, and
    ''' the order of the lines does not matter.
    ''' </summary>
    Private Sub UpdateStandardsuche()
        check_KNV_StandardSuche.Checked = Grunddaten.KNVZugang.propIstStandardSuche
        check_VLB_StandardSuche.Checked = Grunddaten.VLBZugang.propIstStandardSuche
        check_KOE_StandardSuche.Checked = Grunddaten.KOEZugang.propIstStandardSuche
        check_Bratavan_StandardSuche.Checked = Grunddaten.BratavanZugang.propIstStandardSuche
        check_Umbreit_StandardSuche.Checked = Grunddaten.UmbreitZugang.propIstStandardSuche
        check_ZVAB_StandardSuche.Checked = Grunddaten.ZVABZugang.propIstStandardSuche
        check_Libras_StandardSuche.Checked = Grunddaten.LibrasZugang.IstStandardSuche
        check_Amazon_StandardSuche.Checked = Grunddaten.AmazonZugang.propIstStandardSuche
        check_Booklooker_StandardSuche.Checked = Grunddaten.BooklookerZugang.propIstStandardSuche
    End Sub

    Private Sub check_RegisterImmerAlleAbrufen_CheckedChanged(sender As Object, e As EventArgs) Handles check_RegisterImmerAlleAbrufen.CheckedChanged
        Grunddaten.Allgemein.RegisterImmerAlleAbrufen = DirectCast(sender, CheckBox).Checked
    End Sub


    ''' <summary>
    ''' Stored on every keystroke, like the other path boxes.
    ''' </summary>
    Private Sub txt_SpeicherpfadWarenkorb_TextChanged(sender As Object, e As EventArgs) Handles txt_SpeicherpfadWarenkorb.TextChanged
        Grunddaten.Allgemein.SpeicherpfadWarenkorb = DirectCast(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Setting Text already stores the path through the TextChanged handler. The next line writes
    ''' the same value once more.
    ''' </summary>
    Private Sub cmd_SpeicherpfadWarenkorbWaehlen_Click(sender As Object, e As EventArgs) Handles cmd_SpeicherpfadWarenkorbWaehlen.Click
        If ExportPfadDialog.ShowDialog = DialogResult.OK Then
            txt_SpeicherpfadWarenkorb.Text = ExportPfadDialog.FileName
            Grunddaten.Allgemein.SpeicherpfadWarenkorb = txt_SpeicherpfadWarenkorb.Text
        End If
    End Sub

    Private Sub txt_SpeicherpfadISBNStapel_TextChanged(sender As Object, e As EventArgs) Handles txt_SpeicherpfadISBNStapel.TextChanged
        Grunddaten.Allgemein.SpeicherpfadISBNStapel = DirectCast(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' Same pattern as the basket path: the dialog result goes into the box, and its TextChanged
    ''' has already stored it before the explicit assignment.
    ''' </summary>
    Private Sub cmd_SpeicherpfadISBNStapel_Click(sender As Object, e As EventArgs) Handles cmd_SpeicherpfadISBNStapel.Click
        If ExportPfadDialog.ShowDialog = DialogResult.OK Then
            txt_SpeicherpfadISBNStapel.Text = ExportPfadDialog.FileName
            Grunddaten.Allgemein.SpeicherpfadISBNStapel = txt_SpeicherpfadISBNStapel.Text
        End If
    End Sub

    ''' <summary>
    ''' Each change also checks again whether the start-up option for the global note should be
    ''' shown, because that depends on comparing the local and global note paths.
    ''' </summary>
    Private Sub txt_SpeicherpfadNotizzettel_TextChanged(sender As Object, e As EventArgs) Handles txt_SpeicherpfadLokalerNotizzettel.TextChanged
        Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel = DirectCast(sender, TextBox).Text
        checkNotizzettel()
    End Sub

    ''' <summary>
    ''' Folder picks are made to end in a backslash, for example C:\Notizen becomes C:\Notizen\,
    ''' while a root such as C:\ stays unchanged. Each Text assignment fires TextChanged, so the
    ''' setting is written twice, first without the backslash and then with it.
    ''' </summary>
    Private Sub cmd_SpeicherpfadNotizzettel_Click(sender As Object, e As EventArgs) Handles cmd_SpeicherpfadLokalerNotizzettel.Click
        If (FolderBrowserDialog.ShowDialog = DialogResult.OK) Then
            txt_SpeicherpfadLokalerNotizzettel.Text = FolderBrowserDialog.SelectedPath
            If Mid(txt_SpeicherpfadLokalerNotizzettel.Text, Len(txt_SpeicherpfadLokalerNotizzettel.Text), 1) <> "\" Then
                txt_SpeicherpfadLokalerNotizzettel.Text = txt_SpeicherpfadLokalerNotizzettel.Text & "\"
                ' The TextChanged handler has already called checkNotizzettel for each assignment;
                ' this call runs only when a backslash was appended.
                checkNotizzettel()
            End If
        End If
    End Sub

    Private Sub txt_SpeicherpfadGlobalerNotizzettel_TextChanged(sender As Object, e As EventArgs) Handles txt_SpeicherpfadGlobalerNotizzettel.TextChanged
        Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel = DirectCast(sender, TextBox).Text
        checkNotizzettel()
    End Sub

    ''' <summary>
    ''' check_GlobalerNotizzettelBeimStart is shown only while isSpeicherpfadNotizzettelGleich
    ''' returns False, and hidden when it returns True.
    ''' </summary>
    Private Sub checkNotizzettel()
        If Not Grunddaten.Allgemein.isSpeicherpfadNotizzettelGleich Then
            check_GlobalerNotizzettelBeimStart.Visible = True
        Else
            check_GlobalerNotizzettelBeimStart.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same backslash rule to the global note folder. Each assignment stores the path
    ''' and checks again whether the start-up option should be visible.
    ''' </summary>
    Private Sub cmd_SpeicherpfadGlobalerNotizzettel_Click(sender As Object, e As EventArgs) Handles cmd_SpeicherpfadGlobalerNotizzettel.Click
        If (FolderBrowserDialog.ShowDialog = DialogResult.OK) Then
            txt_SpeicherpfadGlobalerNotizzettel.Text = FolderBrowserDialog.SelectedPath
            If Mid(txt_SpeicherpfadGlobalerNotizzettel.Text, Len(txt_SpeicherpfadGlobalerNotizzettel.Text), 1) <> "\" Then
                txt_SpeicherpfadGlobalerNotizzettel.Text = txt_SpeicherpfadGlobalerNotizzettel.Text & "\"
                checkNotizzettel()
            End If
        End If

    End Sub

    Private Sub txt_SpeicherpfadModule_TextChanged(sender As Object, e As EventArgs) Handles txt_SpeicherpfadModule.TextChanged
        Grunddaten.Allgemein.SpeicherpfadModule = DirectCast(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The module folder gets the same trailing-backslash rule. It has no effect on the note
    ''' checkbox.
    ''' </summary>
    Private Sub cmd_SpeicherpfadModule_Click(sender As Object, e As EventArgs) Handles cmd_SpeicherpfadModule.Click
        If (FolderBrowserDialog.ShowDialog = DialogResult.OK) Then
            txt_SpeicherpfadModule.Text = FolderBrowserDialog.SelectedPath
            If Mid(txt_SpeicherpfadModule.Text, Len(txt_SpeicherpfadModule.Text), 1) <> "\" Then
                txt_SpeicherpfadModule.Text = txt_SpeicherpfadModule.Text & "\"
            End If
        End If
    End Sub



    ''' <summary>
    ''' Turning printing off also turns off the print question. That assignment fires
    ''' chk_ListendruckFrageStellen_CheckedChanged, which stores False. Its extra step only runs for
    ''' True, so the two handlers cannot call each other in a loop.
    ''' </summary>
    Private Sub chk_ListenDruckenAktivieren_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ListenDruckenAktivieren.CheckedChanged
        Grunddaten.SettingsOrder.ActivatePrintList = DirectCast(sender, CheckBox).Checked

        If Grunddaten.SettingsOrder.ActivatePrintList = False Then
            chk_ListendruckFrageStellen.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The reverse rule: asking to print requires printing to be active. Setting the other box to
    ''' True runs its handler, whose extra step only applies to False. Through these two boxes,
    ''' AskToPrintList True and ActivatePrintList False never exist at the same time.
    ''' </summary>
    Private Sub chk_ListendruckFrageStellen_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ListendruckFrageStellen.CheckedChanged
        Grunddaten.SettingsOrder.AskToPrintList = DirectCast(sender, CheckBox).Checked
        If Grunddaten.SettingsOrder.AskToPrintList = True Then
            chk_ListenDruckenAktivieren.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' The warning switch is stored separately from the threshold box below, so each can change
    ''' without the other.
    ''' </summary>
    Private Sub check_BestellMengeGroesserAls_CheckedChanged(sender As Object, e As EventArgs) Handles check_BestellMengeGroesserAls.CheckedChanged
        Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAls = DirectCast(sender, CheckBox).Checked

    End Sub

    Private Sub txt_BestellmengeGroesserAls_TextChanged_1(sender As Object, e As EventArgs) Handles txt_BestellmengeGroesserAls.TextChanged
        ' The threshold is the number of the masked text, for example "25" gives 25. It is stored on
        ' every change, independent of the warning checkbox. Val reads the digits only: the box shows
        ' its prompt characters ("__", "7_") while the window is built and while a number is typed.
        Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAlsX = CInt(Val(DirectCast(sender, MaskedTextBox).Text))

    End Sub

    ''' <summary>
    ''' Stored directly from the checkbox on every change.
    ''' </summary>
    Private Sub check_AutoArchivieren_CheckedChanged(sender As Object, e As EventArgs) Handles check_AutoArchivieren.CheckedChanged
        Grunddaten.SettingsOrder.AutoArchivieren = DirectCast(sender, CheckBox).Checked
    End Sub

    Private Sub check_LogLagerServer_CheckedChanged(sender As Object, e As EventArgs) Handles check_LogLagerServer.CheckedChanged
        Grunddaten.Allgemein.ActivateLagerServerLog = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' With auto logoff on, both detail options are unchecked and locked. Unchecking auto logoff
    ''' enables them again but leaves them unchecked; the earlier values are not restored.
    ''' </summary>
    Private Sub check_VLBAutoLogoff_CheckedChanged(sender As Object, e As EventArgs) Handles check_VLB_AutoLogoff.CheckedChanged
        Grunddaten.VLBZugang.AutoLogOff = DirectCast(sender, CheckBox).Checked
        If Grunddaten.VLBZugang.AutoLogOff = True Then
            check_VLB_MedienOnDetail.Checked = False
            check_VLB_MedienOnDetail.Enabled = False
            check_VLB_VerlagsdatenOnDetail.Checked = False
            check_VLB_VerlagsdatenOnDetail.Enabled = False
        Else
            check_VLB_VerlagsdatenOnDetail.Enabled = True
            check_VLB_MedienOnDetail.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Each test button only picks the enum value; all connection data is read inside TestFTP.
    ''' </summary>
    Private Sub cmd_UMBREIT_FTPTest_Click(sender As Object, e As EventArgs) Handles cmd_UMBREIT_FTPTest.Click
        TestFTP(BestellenBeiBarsortiment.Umbreit)
    End Sub

    Private Sub cmd_IBU_FTPTest_Click(sender As Object, e As EventArgs) Handles cmd_IBU_FTPTest.Click
        TestFTP(BestellenBeiBarsortiment.IBU)
    End Sub

    Private Sub cmd_KNV_FTPTest_Click(sender As Object, e As EventArgs) Handles cmd_KNV_FTPTest.Click
        TestFTP(BestellenBeiBarsortiment.KNV)
    End Sub
    Private Sub cmd_Bratavan_FTPTest_Click(sender As Object, e As EventArgs) Handles cmd_Bratavan_FTPTest.Click
        TestFTP(BestellenBeiBarsortiment.Bratavan)
    End Sub
    Private Sub cmd_KOE_FTPTest_Click(sender As Object, e As EventArgs) Handles cmd_KOE_FTPTest.Click
        TestFTP(BestellenBeiBarsortiment.Könemann)
    End Sub

    Private Sub TestFTP(Barsortiment As BestellenBeiBarsortiment)
        Dim objUtil As New clsUtils
        Dim createFolder As Boolean
        Select Case Barsortiment
            Case BestellenBeiBarsortiment.KNV
                createFolder = objUtil.testFTP("ftp://" & txt_KNV_FTP_URL.Text & "/" & txt_KNV_FTP_SendFolder.Text & "/", txt_KNV_FTP_User.Text, txt_KNV_FTP_Passwort.Text, True)
            Case BestellenBeiBarsortiment.Könemann
                createFolder = objUtil.testFTP("ftp://" & txt_KOE_FTP_URL.Text & "/" & txt_KOE_FTP_SendFolder.Text & "/", txt_KOE_FTP_User.Text, txt_KOE_FTP_Passwort.Text, False)
            Case BestellenBeiBarsortiment.Bratavan
                createFolder = objUtil.testFTP("ftp://" & txt_Bratavan_FTP_URL.Text & "/" & txt_Bratavan_FTP_SendFolder.Text & "/", txt_Bratavan_FTP_User.Text, txt_Bratavan_FTP_Passwort.Text, False)
            Case BestellenBeiBarsortiment.Umbreit
                createFolder = objUtil.testFTP("ftp://" & txt_Umbreit_FTP_URL.Text & "/" & txt_Umbreit_FTP_SendFolder.Text & "/", txt_Umbreit_FTP_User.Text, txt_Umbreit_FTP_Passwort.Text, True)
            Case BestellenBeiBarsortiment.IBU
                createFolder = objUtil.testFTP("ftp://" & txt_IBU_FTP_URL.Text & "/" & txt_IBU_FTP_SendFolder.Text & "/", txt_IBU_FTP_User.Text, txt_IBU_FTP_Passwort.Text, True)
        End Select

        ' Only the boolean returned by testFTP decides which of the two messages is shown.
        If (createFolder) Then
            objUtil.showMessageOK("Verbindungstest erfolgreich", "Erfolg")
        Else
            objUtil.showMessageOK("Verbindungstest fehlgeschlagen", "Fehler")
        End If
    End Sub

    ''' <summary>
    ''' Both the stored flag and the enabled state of the password controls come from
    ''' updateBenutzermodus.
    ''' </summary>
    Private Sub chbox_benutzergruppenmodusAktivieren_CheckedChanged(sender As Object, e As EventArgs) Handles chbox_benutzergruppenmodusAktivieren.CheckedChanged
        updateBenutzermodus()
    End Sub

    Private Sub check_AllowOrderForRestricted_CheckedChanged(sender As Object, e As EventArgs) Handles check_AllowOrderForRestrictedUsers.CheckedChanged

        Grunddaten.Benutzergruppenmodus.AllowOrdersForRestrictedUsers = DirectCast(sender, CheckBox).Checked
    End Sub

    ''' <summary>
    ''' The activation flag is stored first, and the four password controls are then enabled from
    ''' that stored value. Turning the mode off locks the group selection, both password boxes and
    ''' the change button.
    ''' </summary>
    Private Sub updateBenutzermodus()

        ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated = chbox_benutzergruppenmodusAktivieren.Checked

        cmb_benutzergruppe.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated
        txt_kennwort.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated
        txt_kennwortWiederholen.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated
        btn_kennwortAendern.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated

    End Sub


    ''' <summary>
    ''' The button is enabled only while both boxes hold exactly the same text; String.Equals
    ''' compares case-sensitively. Two empty boxes also count as equal.
    ''' </summary>
    Private Sub txt_kennwort_TextChanged(sender As Object, e As EventArgs) Handles txt_kennwort.TextChanged

        If txt_kennwort.Text.Equals(txt_kennwortWiederholen.Text) Then
            btn_kennwortAendern.Enabled = True
        Else
            btn_kennwortAendern.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Same matching rule as txt_kennwort, checked from the other box, so whichever box is edited
    ''' last decides.
    ''' </summary>
    Private Sub txt_kennwortWiederholen_TextChanged(sender As Object, e As EventArgs) Handles txt_kennwortWiederholen.TextChanged

        If txt_kennwort.Text.Equals(txt_kennwortWiederholen.Text) Then

            btn_kennwortAendern.Enabled = True
        Else
            btn_kennwortAendern.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' modus holds the selected index of cmb_benutzergruppe. Index 0 sets the administrator
    ''' password and index 1 the restricted one. Any other value, including -1 when nothing is
    ''' selected, stores nothing and shows no message, but the boxes are still cleared.
    ''' </summary>
    Private Sub btn_kennwortAendern_Click(sender As Object, e As EventArgs) Handles btn_kennwortAendern.Click

        If (modus = 0) Then
            Grunddaten.Benutzergruppenmodus.Admin_Kennwort = txt_kennwort.Text
            objUtil.showMessageOK("Kennwort für den Administrator-Modus wurde übernommen!", "Benutzergruppenverwaltung")
        ElseIf (modus = 1) Then
            Grunddaten.Benutzergruppenmodus.Eingeschraenktes_Kennwort = txt_kennwort.Text
            objUtil.showMessageOK("Kennwort für den eingeschränkten Modus wurde übernommen!", "Benutzergruppenverwaltung")
        End If

        ' Clearing fires both TextChanged handlers. After the first clear, an empty box is
        ' compared with the old repeated text, so the button is disabled. After the second clear,
        ' both boxes are empty, so it is enabled again.
        txt_kennwort.Clear()
        txt_kennwortWiederholen.Clear()
    End Sub

    ''' <summary>
    ''' SelectedIndex is copied as it is, so the order of the combo's items decides which password
    ''' btn_kennwortAendern writes.
    ''' </summary>
    Private Sub cmb_benutzergruppe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_benutzergruppe.SelectedIndexChanged
        modus = cmb_benutzergruppe.SelectedIndex
    End Sub


    ''' <summary>
    ''' Each IBU access field is written to Grunddaten.IBUZugang on every keystroke, including
    ''' partial input while the user types.
    ''' </summary>
    Private Sub txt_IBU_FTP_URL_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_URL.TextChanged
        Grunddaten.IBUZugang.FTPURL = DirectCast(sender, TextBox).Text
    End Sub

    Private Sub txt_IBU_FTP_User_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_User.TextChanged
        Grunddaten.IBUZugang.FTPUser = DirectCast(sender, TextBox).Text
    End Sub

    Private Sub txt_IBU_FTP_Passwort_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_Passwort.TextChanged
        Grunddaten.IBUZugang.FTPPassword = DirectCast(sender, TextBox).Text
    End Sub

    ''' <summary>
    ''' The clearing password is stored separately from the FTP password above, each from its own
    ''' box.
    ''' </summary>
    Private Sub txt_IBU_FTP_ClearingPasswort_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_ClearingPasswort.TextChanged
        Grunddaten.IBUZugang.ClearingPassword = DirectCast(sender, TextBox).Text
    End Sub

    Private Sub txt_IBU_FTP_EigeneVerkehrsnummer_TextChanged(sender As Object, e As EventArgs) Handles txt_IBU_FTP_EigeneVerkehrsnummer.TextChanged
        Grunddaten.IBUZugang.EigeneVerkehrsnummer = DirectCast(sender, TextBox).Text
    End Sub
End Class
