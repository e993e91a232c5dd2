' A Windows Forms dialog for entering an offer for an article and sending it to the Belletra web
' service. The constructor with a clsBaseArtikel prepares an existing article, optionally in
' change mode. The parameterless constructor starts a blank new article. On Load, init fills the
' controls from artikel and baseArtikel. On submit, a new article is first validated and copied
' back into artikel by DatenÜbernehmen, then quantity, price, shipping and delivery time go into
' the Angebot struct, and after a yes/no confirmation it is passed to AddArtikelAngebot.
Imports BelleTra.WebService.SOAP
Imports BelleTra.WebService


Public Class frmAddAngebot
    Private baseArtikel As clsBaseArtikel
    ''' <summary>
    ''' Copy of the article data that is sent as Angebot.Artikel; edited by DatenÜbernehmen and by
    ''' the picture button.
    ''' </summary>
    Private artikel As ArtikelStruct
    Private Angebot As New AddAngebotsStruct
    ''' <summary>
    ''' Set only by the first constructor; when True, the offer and article GUIDs are sent along and
    ''' the stock, shipping and notes fields are prefilled.
    ''' </summary>
    Private isAendernModus As Boolean = False
    ''' <summary>
    ''' Set only by the parameterless constructor; when True, baseArtikel is empty and its prices
    ''' must not be read.
    ''' </summary>
    Private isNeuModus As Boolean = False
    Private objUtil As New clsUtils

    ''' <summary>
    ''' init runs first, so the duration index chosen here is not reset by it.
    ''' </summary>
    Private Sub frmAddGesuch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()

        cmb_Anzeigedauer.SelectedIndex = 1
    End Sub


    Sub New(ByVal artikel As clsBaseArtikel, Optional ByVal aendernModus As Boolean = False)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.artikel = artikel.toArtikelStruct
        ' The original object is kept because ISBN, EAN, image, prices, GUIDs and shipping values
        ' are read from it rather than from the struct.
        baseArtikel = artikel
        isAendernModus = aendernModus

        objUtil.setlocation(Me, ObjectHandler.MainForm)
    End Sub

    ''' <summary>
    ''' Wird für einen neuen Artikel aufgerufen.
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set before Load fires, so init already sees the new mode and skips the price and image
        ' block.
        isNeuModus = True

        'Add any initialization after the InitializeComponent() call.
        artikel = New ArtikelStruct
        baseArtikel = New clsBaseArtikel
        objUtil.setlocation(Me, ObjectHandler.MainForm)

        Try

            ' Only direct children of the form are visited; any exception is swallowed and the
            ' form still opens.
            For Each cnt As Control In Me.Controls
                cnt.Enabled = True
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears every field, then refills it, so reopening starts from the article data and not from
    ''' earlier input.
    ''' </summary>
    Private Sub init()
        txt_Titel.Clear()
        txt_Autor.Clear()
        txt_Verlag.Clear()
        txt_ISBN.Clear()
        txt_EAN.Clear()
        txt_Ausgabe.Clear()
        txt_Erscheinungsjahr.Clear()
        txt_Einband.Clear()
        txt_Zusatztext.Clear()
        txt_Preis.Clear()
        txt_Menge.Clear()
        pic_Image.Image = Nothing
        cmb_MWST.SelectedIndex = 1


        txt_Titel.Text = artikel.Titel
        txt_Autor.Text = artikel.Autor
        txt_Verlag.Text = artikel.Verlag


        ' ISBN and EAN come from baseArtikel, while the other texts come from the converted
        ' struct.
        txt_ISBN.Text = baseArtikel.ISBN
        txt_EAN.Text = baseArtikel.EAN
        txt_Ausgabe.Text = artikel.Ausgabe
        txt_Erscheinungsjahr.Text = artikel.Erscheinungsjahr
        txt_Einband.Text = artikel.Einband
        txt_Zusatztext.Text = artikel.Zusatztext
        txt_Preis.Text = artikel.Preis
        ' Default quantity of 1; in change mode it is replaced by MengeLieferbar.
        txt_Menge.Text = 1


        'Wenn Neu Modus, darf baseArtikel nicht gelesen werden!
        If isNeuModus = False Then
            'Bild übernehmen. Bitte beachten, Bild nicht über Webservice laden, da kein Bild eingestellt kann es hier nichts geben
            If baseArtikel.Image IsNot Nothing Then
                ' An image equal to the Buch resource is not copied, so the picture box stays
                ' empty.
                If baseArtikel.Image.Equals(My.Resources.Buch) Then
                Else
                    pic_Image.Image = baseArtikel.Image
                End If
            End If

            'MWST und Preisbindung
            cmb_MWST.SelectedIndex = CInt(baseArtikel.Preise(0).MWSTArt) 'Index von 0..3
            txt_WKZ.Text = baseArtikel.Preise(0).WKZ
            ' Changing Checked here raises check_Preisbindung_CheckedChanged, which also locks WKZ
            ' and MWST.
            check_Preisbindung.Checked = baseArtikel.Preise(0).Preisbindung
        End If

        If check_Preisbindung.Checked = True Then

            txt_Preis.Enabled = False

        End If


        'Ist dies ein bereits eingestelltes Angebot, müssen wir noch ein paar Werte eintragen. 
        If isAendernModus = True Then
            'Artikelinfo übernehmen
            Try
                ' If Hinweise has no first entry, the exception is swallowed and the notes field
                ' stays empty.
                txt_Besonderheiten.Text = baseArtikel.Hinweise(0).ToString
            Catch ex As Exception

            End Try


            txt_Menge.Text = baseArtikel.MengeLieferbar
            txt_Lieferzeit.Text = baseArtikel.Lieferbarkeitsdatum
            txt_VersandkostenInland.Text = baseArtikel.Versandkosten

            'Versandkosten Ausland nur anzeigen wenn es einen Wert gibt welcher nicht 0,00 ist.
            If baseArtikel.VersandkostenAusland <> "" _
                AndAlso baseArtikel.VersandkostenAusland <> "0,00" Then 'muss so sein, da string

                txt_VersandkostenAusland.Text = baseArtikel.VersandkostenAusland
                ' Unchecking raises the CheckedChanged handler, which makes the foreign shipping
                ' field visible.
                check_NurInlandVersand.Checked = False
            End If

        End If


        ' The customer group and number controls are only made visible while a debugger is
        ' attached; otherwise their designer visibility stays.
        If Debugger.IsAttached = True Then
            lbl_KdGruppe.Visible = Debugger.IsAttached
            lbl_KDNummer.Visible = Debugger.IsAttached
            txt_KDGruppe.Visible = Debugger.IsAttached
            txt_KdNummer.Visible = Debugger.IsAttached
        End If


        ' Fills the same group 2 and customer ID that the submit handler writes into artikel.
        txt_KDGruppe.Text = 2
        txt_KdNummer.Text = ObjectHandler.GlobaleVariablen.Online_KundenID


    End Sub


    Private Sub cmd_AngebotAbsenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AngebotAbsenden.Click

        ' CInt throws if Online_KundenID is not numeric text.
        artikel.KdGruppe = 2
        artikel.KdNummer = CInt(ObjectHandler.GlobaleVariablen.Online_KundenID)

        'Wenn neues Angebot, dann alle Daten erfassen. Bei Update, müssen
        'Nur die Angebotsdaten übertragen werden.
        If isNeuModus = True Then
            ' An incomplete new article stops the whole send; the validation method has already
            ' shown the reason.
            If checkAlleDatenVorhanden() = True Then
                'Alle obligatorischen Felder sind gefüllt. 
                DatenÜbernehmen()
            Else
                Return
            End If


        End If

        Angebot.Artikel = artikel
        ' A fresh AngebotsStruct on each click, so values from an earlier attempt do not carry
        ' over.
        Angebot.Angebot = New AngebotsStruct

        'Nur für update notwendig. 
        If isAendernModus = True Then
            ' Only updates carry the existing GUIDs; for new offers they keep their default
            ' values.
            Angebot.Angebot.AngebotsGUID = baseArtikel.BELLETRA_AngebotsGUID
            Angebot.Artikel.ArtikelGUID = baseArtikel.BELLETRA_ArtikelGUID
        End If


        ' Quantity is checked in every mode, before any shipping values are read.
        If Trim(txt_Menge.Text) = "" Then
            objUtil.showPushInfo("Menge darf nicht leer sein", 5)
            Return
        ElseIf Not IsNumeric(txt_Menge.Text) = True Then
            objUtil.showPushInfo("ungültige Mengenangabe.", 5)
            Return
        End If

        Angebot.Angebot.Menge = CDec(txt_Menge.Text)
        Angebot.Angebot.Preis = CDec(txt_Preis.Text)
        Angebot.Angebot.Besonderheiten = txt_Besonderheiten.Text

        If Trim(txt_VersandkostenInland.Text) = "" Then
            objUtil.showPushInfo("Keine Versandkosten angegeben", 5)
            Return
        Else

            If check_NurInlandVersand.Checked = True Then
                Try
                    ' A dot is turned into a comma before CDec. For example, "4.50" becomes
                    ' "4,50", which a comma-decimal culture reads as 4.5.
                    Angebot.Angebot.Versandkosten = CDec(txt_VersandkostenInland.Text.Replace(".", ","))
                Catch ex As Exception
                    objUtil.showPushInfo("Die eingegebenen Versandkosten sind keine Zahl. Bitte prüfen Sie Ihre Eingaben.", 5)
                    Exit Sub
                End Try

            Else
                If Trim(txt_VersandkostenAusland.Text) = "" Then
                    objUtil.showPushInfo("Keine Versandkosten für das Ausland angegeben", 5)
                    Return
                Else
                    Try
                        ' With foreign shipping allowed, both amounts are converted; a bad value
                        ' in either aborts without sending.
                        Angebot.Angebot.Versandkosten = CDec(txt_VersandkostenInland.Text.Replace(".", ","))
                        Angebot.Angebot.VersandkostenAusland = CDec(txt_VersandkostenAusland.Text.Replace(".", ","))
                    Catch ex As Exception
                        objUtil.showPushInfo("Die eingegebenen Versandkosten sind keine Zahl. Bitte prüfen Sie Ihre Eingaben.", 5)
                        Exit Sub
                    End Try
                End If
            End If


        End If

        ' Delivery time is passed through as free text.
        Angebot.Angebot.Lieferzeit = txt_Lieferzeit.Text

        'Angebotsdaten jetzt an den Belletra Server senden
        Dim Text As String
        ' The verb chosen here is put into all four texts of the confirmation dialog.
        If isAendernModus = True Then
            Text = "ändern"
        Else
            Text = "einstellen"
        End If

        If objUtil.showMessageYesNo("Wollen Sie das Angebot jetzt " & Text & "?", "Angebot " & Text, "Angebot jetzt " & Text, "Angebot nicht " & Text, MessageBoxStyle.Standard) = DialogResult.Yes Then


            ' A new API object is created for each send.
            Dim API As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, SuchArt.DB_BELLETRA_ANGEBOTE, False, False)

            ' The form closes only when the call reports success; otherwise it stays open with the
            ' entered data.
            If API.AddArtikelAngebot(Angebot) Then
                If isAendernModus = True Then
                    objUtil.showPushInfo("Ihr Angebot wurde erfolgreich geändert.", 10)
                Else
                    objUtil.showPushInfo("Ihr Angebot wurde erfolgreich eingestellt.", 10)
                End If

                Me.Close()
            End If
        Else
            objUtil.showMessageOK("Beim Einstellen Ihres Angebot ist ein Fehler aufgetreten, bitte versuchen Sie es später erneut.", "Unbekannter Fehler")

        End If


    End Sub


    Private Sub check_NurInlandVersand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_NurInlandVersand.CheckedChanged

        ' The foreign shipping label and box are shown exactly when inland-only shipping is
        ' unchecked.
        lbl_VersandAusland.Visible = Not check_NurInlandVersand.Checked
        txt_VersandkostenAusland.Visible = Not check_NurInlandVersand.Checked
    End Sub

    Private Sub check_Preisbindung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Preisbindung.CheckedChanged

        ' With price binding set, price, WKZ and VAT type cannot be edited.
        txt_Preis.Enabled = Not check_Preisbindung.Checked
        txt_WKZ.Enabled = Not check_Preisbindung.Checked
        cmb_MWST.Enabled = Not check_Preisbindung.Checked

    End Sub


    ''' <summary>
    ''' Gibt True / False zurück 
    ''' true= alles Ok
    ''' false = element fehlt
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkAlleDatenVorhanden() As Boolean

        ' Fields are checked in a fixed order; only the first missing one is reported.
        If Trim(txt_Titel.Text) = "" Then
            objUtil.showPushInfo("Titel darf nicht leer sein", 5)
            Return False
        ElseIf Trim(txt_Autor.Text) = "" Then
            objUtil.showPushInfo("Autor / Künstler darf nicht leer sein", 5)
            Return False
        ElseIf Trim(txt_Verlag.Text) = "" Then
            objUtil.showPushInfo("Verlag darf nicht leer sein", 5)
            Return False
        ElseIf Trim(txt_EAN.Text) = "" And Trim(txt_ISBN.Text) = "" Then
            objUtil.showPushInfo("ISBN oder EAN dürfen nicht leer sein", 5)
            Return False

        ElseIf Trim(txt_Preis.Text) = "" Then
            objUtil.showPushInfo("Preis darf nicht leer sein", 5)
            Return False
        ElseIf Not IsNumeric(txt_Preis.Text) = True Then
            objUtil.showPushInfo("ungültige Preisangabe.", 5)
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Called only in new mode, after checkAlleDatenVorhanden returned True, so the price text is
    ''' not empty.
    ''' </summary>
    Private Sub DatenÜbernehmen()
        'Übernahme der Daten. Diese müssen an den Belletra Server über Webservice übertragen werden.

        artikel.Titel = Trim(txt_Titel.Text)
        artikel.Autor = Trim(txt_Autor.Text)
        artikel.Verlag = Trim(txt_Verlag.Text)

        ' The EAN is stored in the ISBN field when present; for example, EAN "4006381333931" wins
        ' over any ISBN text.
        If Trim(txt_EAN.Text) <> "" Then
            'Bevorzugt die neuere EAN benutzen
            artikel.ISBN = Trim(txt_EAN.Text)

        Else
            'Ansonsten die vorhandene ISBN übernehmen.
            artikel.ISBN = Trim(txt_ISBN.Text)
        End If

        artikel.Ausgabe = Trim(txt_Ausgabe.Text)
        artikel.Erscheinungsjahr = Trim(txt_Erscheinungsjahr.Text)
        artikel.Einband = Trim(txt_Einband.Text)

        ' Same dot-to-comma conversion as the shipping costs; for example, "9.99" becomes 9,99.
        artikel.Preis = CDec(Trim(txt_Preis.Text.Replace(".", ",")))


        ' The combo index is the VAT type value, matching how init selects it.
        artikel.MwStArt = cmb_MWST.SelectedIndex

        artikel.Zusatztext = Trim(txt_Zusatztext.Text)

    End Sub

    Private Sub cmd_ChosePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ChosePicture.Click
        ' Limits the dialog to common image files, with an "all files" fallback.
        ofd_pic.Filter = "Bild Dateien (*.bmp;*.jpg;*.jpeg;*.gif)|*.bmp;*.jpg;*.jpeg;*.gif|Alle Dateien (*.*)|*.*"

        If ofd_pic.ShowDialog = DialogResult.OK AndAlso ofd_pic.FileName <> "" Then
            Try
                Dim bitmap As Image = Image.FromFile(ofd_pic.FileName)
                pic_Image.Image = bitmap
                artikel.Bild = New BildStruct
                artikel.Bild.BildTyp = BildTyp.jpg
                Dim converter As New System.Drawing.ImageConverter
                ' ImageConverter serializes the loaded image to a byte array, which is sent with
                ' the article.
                artikel.Bild.buf = CType(converter.ConvertTo(bitmap, GetType(Byte())), Byte())  'Byte-Array speichern
            Catch ex As Exception
                ' On any load error the preview and the picture data in artikel are reset and the
                ' user is asked to try another format.
                pic_Image.Image = Nothing
                artikel.Bild.BildTyp = BildTyp.keinBild
                artikel.Bild.buf = Nothing
                objUtil.showPushInfo("Bild konnte nicht geladen werden. Bitte versuchen Sie ein anderes Bildformat.", 10)
            End Try
        End If
    End Sub

End Class
