' Shows the details of one article in its own form. The constructor stores the article and helper
' objects, then fills the labels, description box and cover picture from the article. Einblenden
' then places the form over the main form and fades it in. Right-clicking certain labels opens a
' popup menu. The menu's copy entry puts that label's text on the clipboard, using strTextCopy to
' carry the text from the click to the copy.
Imports Quatero.Basis.Forms
Public Class ArtikelDetailNeu
    Private artikel As clsBaseArtikel
    Private objStrings As clsString
    Private objutil As clsUtils
    Private mainform As Form
    Private initBeendet As Boolean = False
    ''' <summary>
    ''' Holds the text captured at right-click until textcopy uses it and clears it.
    ''' </summary>
    Private strTextCopy As String = ""

    Public Sub New(artikel As clsBaseArtikel, objStrings As clsString, objutil As clsUtils, frmmain As Form)
        Me.InitializeComponent()
        Me.artikel = artikel
        Me.objStrings = objStrings
        Me.objutil = objutil
        Me.mainform = frmmain
        ' Runs after InitializeComponent because it writes into the controls that the designer
        ' creates.
        DatenSetzen()
    End Sub

    Private Sub DatenSetzen()
        ' If any step fails, for example when Autoren or Preise is empty, execution moves on to
        ' the following statement, so the other fields are still filled.
        On Error Resume Next
        ' Only non-blank values overwrite a label, so blank fields keep the label's designer text.
        If Trim(artikel.Autoren(0).Name) <> "" Then
            lbl_autor.Text = artikel.Autoren(0).Name
        End If

        If Trim(artikel.EAN) <> "" Then
            lbl_ean.Text = artikel.EAN
        End If
        If Trim(artikel.ISBN) <> "" Then
            lbl_isbn.Text = artikel.ISBN
        End If

        If Trim(artikel.Abmessungen) <> "" Then
            lbl_format.Text = artikel.Abmessungen
        End If

        If Trim(artikel.Gewicht) <> "" Then
            lbl_gewicht.Text = artikel.Gewicht
        End If

        If Trim(artikel.Seiten) <> "" Then
            lbl_seiten.Text = artikel.Seiten
        End If

        If Trim(artikel.Klappentext) <> "" Then
            richtxt_kurzbeschreibung.Text = artikel.Klappentext
        End If

        ' Shows the first price with two decimals, so 12.5 becomes "12.50", using the current
        ' culture's decimal separator.
        lbl_preis.Text = Format(artikel.Preise(0).VKBrutto, "0.00").ToString

        ' An MWSTArt value not listed here leaves the label unchanged.
        Select Case artikel.Preise(0).MWSTArt
            Case TypMWSTArt.Halb
                lbl_mwst.Text = "7 %"
            Case TypMWSTArt.NichtDefiniert
                lbl_mwst.Text = "n.v."
            Case TypMWSTArt.Ohne
                lbl_mwst.Text = "0 %"
            Case TypMWSTArt.Voll
                lbl_mwst.Text = "19 %"
        End Select

        If artikel.Preise(0).Preisbindung = True Then
            lbl_preisbindung.Text = "Ja"
        Else
            lbl_preisbindung.Text = "Nein"
        End If

        ' Uses the full release date when present and falls back to the year only when the date is
        ' blank.
        If Trim(artikel.Erscheinungsdatum) <> "" Then
            lbl_Erscheinungsdatum.Text = artikel.Erscheinungsdatum
        ElseIf Trim(artikel.ErscheinungsJahr) <> "" Then
            lbl_Erscheinungsdatum.Text = artikel.ErscheinungsJahr
        End If

        If Trim(artikel.Titel) <> "" Then
            lbl_titel.Text = artikel.Titel
        End If
        If Trim(artikel.Untertitel) <> "" Then
            lbl_untertitel.Text = artikel.Untertitel
        End If
        If Trim(artikel.Verlag) <> "" Then
            lbl_verlag.Text = artikel.Verlag
        End If

        If Trim(artikel.Warengruppe) <> "" Then
            lbl_warengruppe.Text = artikel.Warengruppe
        End If

        If Trim(artikel.Meldenummer) <> "" Then
            lbl_Meldenummer.Text = artikel.Meldenummer
            Me.ToolTip1.SetToolTip(lbl_Meldenummer, artikel.MeldeText)
        End If

        ' The downloaded picture is stored on the article, so opening it again reuses it. Without
        ' a URL, a built-in placeholder is shown and not stored.
        If artikel.Image Is Nothing Then
            If Me.artikel.ImageURL <> String.Empty Then
                artikel.Image = objStrings.DownloadPicture(Me.artikel.ImageURL, Me.artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
                Cover.Image = artikel.Image
            Else
                Cover.Image = My.Resources.Buch
            End If
        Else
            Cover.Image = artikel.Image
        End If

        Cover.SizeMode = PictureBoxSizeMode.Zoom

    End Sub

    Public Sub Einblenden()
        ObjectHandler.MainForm.Enabled = False
        ' Opacity is 0 during Show so the form stays invisible until it is positioned and faded
        ' in.
        Me.Opacity = 0
        Me.Show()
        objutil.setlocation(Me, Me.mainform)
        ' Places the cursor 10 pixels inside the form's top-right corner.
        Dim pt As Point = New Point(Me.Left + Me.Width - 10, Me.Top + 10)
        Cursor.Position = pt
        objutil.initVisibility(Me, BlendDirection.Einblenden, BlendSpeed.middle, True)
        Me.Opacity = 1
        Me.initBeendet = True
        Me.TopMost = True
    End Sub

    Private Sub lbl_titel_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_titel.MouseDown, lbl_autor.MouseDown, lbl_ean.MouseDown, lbl_isbn.MouseDown, lbl_Erscheinungsdatum.MouseDown, lbl_untertitel.MouseDown, lbl_verlag.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim popupMenu As New PopUp(CType(sender, Label))
            Try
                ' Falls back to an empty string if reading the clicked label's text fails.
                strTextCopy = clsBaseFunctions.nz(CType(sender, Label).Text, "")
            Catch ex As Exception
                strTextCopy = ""
            End Try
            popupMenu.AddItem("Kopieren", "kopieren", AddressOf textcopy)
            popupMenu.Show()
        End If
    End Sub

    Private Sub textcopy()
        Clipboard.SetText(strTextCopy)
        strTextCopy = ""
    End Sub

End Class
