


''' <summary>
''' A confirmation dialog that buys one e-book for the article it is given, through one of two
''' supplier clients, and keeps the resulting download link. A caller builds the form with the
''' article and then calls initOrderUmbreit or InitOrderKNV. Each checks a settings flag, records
''' the supplier in OrderDB and opens the form modally, and Load builds the price notice from that
''' choice. The user goes through two stages: Bestellen reveals the binding notice and an accept
''' checkbox, which enables the final button that dispatches on OrderDB. On success the link is
''' shown, appended to the EbookOrders.dat history through Save, and can be opened, copied or
''' emailed.
''' </summary>
Public Class frmOrderEbook

    Private artikel As clsBaseArtikel

    Private OrderDB As BestellenBeiBarsortiment

    Private objUmbreit As clsUmbreitAPI

    Private objKNV As clsKNVAPI

    Private objutil As New clsUtils

    ''' <summary>
    ''' The article is stored before InitializeComponent and before any Load, because Datensetzen
    ''' reads it as soon as the dialog is shown.
    ''' </summary>
    Public Sub New(ByVal artikel As clsBaseArtikel, ByVal mainform As Form)
        Me.artikel = artikel
        Me.InitializeComponent()
        objutil.setlocation(Me, mainform)
    End Sub

    Private Sub OrderEbook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Datensetzen()
        Me.cmd_MiniMaxi.Visible = False
    End Sub

    ''' <summary>
    ''' Runs from Load, which fires inside ShowDialog, so OrderDB has already been set by the init
    ''' method that opened the form and selects which supplier's notice text is built here.
    ''' </summary>
    Private Sub Datensetzen()

        ' EAN is preferred over ISBN, and if both are empty the label keeps its designer text.
        ' Whatever ends up in lbl_ISBN is later sent as the order key by StartOrderUmbreit and
        ' written into the email.
        If Me.artikel.EAN <> "" Then
            Me.lbl_ISBN.Text = Me.artikel.EAN
        ElseIf Me.artikel.ISBN <> "" Then
            Me.lbl_ISBN.Text = Me.artikel.ISBN
        End If

        Me.lbl_Titel.Text = artikel.Titel
        ' Uses only the first price entry, so the article must have at least one. With VKBrutto
        ' 12.5 and WKZ "EUR", the label reads "12.50EUR", with no space between the amount and
        ' WKZ.
        Me.lbl_Preis.Text = Format(artikel.Preise(0).VKBrutto, "0.00") + artikel.Preise(0).WKZ
        Me.picCover.Image = artikel.Image
        If Me.picCover.Image Is Nothing Then
            Me.picCover.Image = My.Resources.Resources.Buch
        End If

        Select Case Me.OrderDB
            Case BestellenBeiBarsortiment.Umbreit
                Me.txt_HinweisText.Text = "Hiermit Bestellen Sie kostenpflichtig den Titel """ + Me.lbl_Titel.Text + """ (ISBN: " + Me.lbl_ISBN.Text + ") zum Preis von " + Me.lbl_Preis.Text + " beim Umbreit Barsortiment." + ControlChars.NewLine + ControlChars.NewLine + "Der Kauf kann nicht rückgängig gemacht werden und ist bindend."
            Case BestellenBeiBarsortiment.KNV
                Me.txt_HinweisText.Text = "Hiermit Bestellen Sie kostenpflichtig den Titel """ + Me.lbl_Titel.Text + """ (ISBN: " + Me.lbl_ISBN.Text + ") zum Preis von " + Me.lbl_Preis.Text + " beim KNV Barsortiment." + ControlChars.NewLine + ControlChars.NewLine + "Der Kauf kann nicht rückgängig gemacht werden und ist bindend."
        End Select

        ' Starts in the first stage: only Bestellen and Abbrechen are visible, and the form is 370
        ' pixels high.
        setVisibilityOrder(False)

    End Sub

    Public Sub initOrderUmbreit(ByRef objUmbreit As clsUmbreitAPI)
        ' Unless the settings flag is set, a notice explains where to enable it and the method
        ' returns without ever showing the dialog.
        If Grunddaten.UmbreitZugang.UmbreitEbookBestellungFreigeschaltet = False Then
            objutil.showPushInfo("ACHTUNG: Aktuell sind Sie noch nicht für die Bestellung von Ebooks bei Umbreit freigeschaltet." + ControlChars.NewLine + ControlChars.NewLine + "Wenn Sie sich sicher sind, dass Sie von Umbreit freigeschaltet wurden, aktivieren Sie in den Einstellungen unter ""Zugangsdaten -> Umbreit"" den Punkt ""Bestellung von Ebooks durch Umbreit freigeschaltet""", 20)
            Exit Sub
        End If

        ' An article whose EbookSalesPermission is "0" is refused before the form opens.
        If Me.artikel.EbookSalesPermission = "0" Then
            objutil.showPushInfo("Dieser Artikel kann noch nicht geordert werden, da Umbreit aktuell noch kein Verkaufsrecht eingeräumt hat." + ControlChars.NewLine + ControlChars.NewLine + "Bestellung wird abgebrochen", 10)
            Exit Sub
        End If
        Me.OrderDB = BestellenBeiBarsortiment.Umbreit
        Me.objUmbreit = objUmbreit
        ' The mandatory-data group stays hidden here because this path sends only the ISBN label
        ' and needs no format, country or customer name.
        Me.grp_Pflichtangaben.Visible = False
        Me.ShowDialog()
    End Sub

    Public Sub InitOrderKNV(ByVal objKNV As clsKNVAPI)
        If Grunddaten.KNVZugang.KNVEbookBestellungFreigeschaltet = False Then
            objutil.showPushInfo("ACHTUNG: Aktuell sind Sie noch nicht für die Bestellung von Ebooks bei KNV freigeschaltet." + ControlChars.NewLine + ControlChars.NewLine + "Wenn Sie sich sicher sind, dass Sie von Umbreit freigeschaltet wurden, aktivieren Sie in den Einstellungen unter ""Zugangsdaten -> KNV"" den Punkt ""Bestellung von Ebooks durch KNV freigeschaltet""", 20)
            Exit Sub
        End If

        Me.OrderDB = BestellenBeiBarsortiment.KNV
        Me.objKNV = objKNV
        ' The mandatory-data group is shown because startOrderKNV refuses to run until an e-book
        ' format and a country code are selected, and it sends the customer name as well.
        Me.grp_Pflichtangaben.Visible = True
        Me.ShowDialog()
    End Sub


    Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub cmd_Bestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestellen.Click
        setVisibilityOrder(True)
    End Sub

    ''' <summary>
    ''' Reached only from the final button, which chk_Accept enables, so an order can only start
    ''' after the notice has been accepted.
    ''' </summary>
    Private Sub startOrder()
        Select Case Me.OrderDB
            Case BestellenBeiBarsortiment.Umbreit
                Me.StartOrderUmbreit()
            Case BestellenBeiBarsortiment.KNV
                Me.startOrderKNV()
        End Select
    End Sub

    Private Sub StartOrderUmbreit()
        ObjectHandler.WaitHandler.show(Me)
        LogDB.LogEintrag(LOGMODUL.ORDER, "Umbreit Ebook Bestellung gestartet")
        objUmbreit.CloseDatabase()
        ' prepareEbook is expected to return "token|titleId", and an empty string means failure.
        ' For "abc|42", txt_Token becomes "abc" and txt_TitelID becomes "42", and both are passed
        ' to CommitEbook. A non-empty result without a pipe would make index 1 throw.
        Dim tmp As String = objUmbreit.prepareEbook(Me.lbl_ISBN.Text)
        If tmp <> "" Then
            Me.txt_Token.Text = tmp.Split("|"c)(0)
            Me.txt_TitelID.Text = tmp.Split("|"c)(1)
            Dim result As String = objUmbreit.CommitEbook(Me.txt_Token.Text, Me.txt_TitelID.Text)
            ' The string returned by CommitEbook is used directly as the download URL, and an
            ' empty string marks a failed commit. The token is still on screen in that case, which
            ' the failure message asks the user to note.
            If result <> "" Then
                Me.txt_DownloadURL.Text = result
                objutil.showPushInfo("Das Ebook wurde erfolgreich bestellt. Umbreit bedankt sich für Ihre Bestellung.", 10)
                Me.cmd_CopyClipboard.Visible = True
                Me.cmd_OpenURL.Visible = True
                Me.cmd_Email.Visible = True
                Me.Save()
            Else
                objutil.showPushInfo("Das Ebook konnte nicht bestellt werden. Bitte Notieren Sie sich Ihren Persönlichen Download-Token und wenden Sie sich damit an die Umbreit EDV Kundenbetreuung (07142-59681) den oder den DORDEREL Support.", 10)
                LogDB.LogEintrag(LOGMODUL.ORDER, "Das Ebook konnte nicht bestellt werden. Bitte Notieren Sie sich Ihren Persönlichen Download-Token und wenden Sie sich damit an die Umbreit EDV Kundenbetreuung (07142-59681) den oder den DORDEREL Support.")
            End If
        Else
            objutil.showPushInfo("Das Ebook konnte nicht bestellt werden. Umbreit konnte den Bestellvorgang nicht durchführen. Bitte wenden Sie sich an den DORDEREL Support.", 10)
            LogDB.LogEintrag(LOGMODUL.ORDER, "Das Ebook konnte nicht bestellt werden. Umbreit konnte den Bestellvorgang nicht durchführen. Bitte wenden Sie sich an den DORDEREL Support.")
        End If
        ' These controls are disabled whatever the outcome, so each dialog can place at most one
        ' completed attempt. After that the user can only close the form.
        Me.cmd_Abbrechen.Enabled = False
        Me.cmd_Bestellen.Enabled = False
        Me.cmd_BestellenAbschließen.Enabled = False
        Me.chk_Accept.Enabled = False
        ObjectHandler.WaitHandler.close()
    End Sub


    Private Sub startOrderKNV()
        ' This check returns before the wait display and before the buttons are disabled, so the
        ' user can pick the missing values and press the final button again.
        If Me.cmb_EbookFormat.SelectedItem Is Nothing OrElse Me.cmb_LänderCode.SelectedItem Is Nothing Then
            objutil.showPushInfo("Bitte wählen Sie Ebook-Format und Ländercode des Käufers aus.", 10)
            Exit Sub
        End If

        ' A timestamp string serves as this order's identifier. It is sent with the order and, on
        ' success, stored in txt_Token, so for this path the saved Token is the timestamp and
        ' TitelID stays empty.
        Dim bestellKennung As String = objutil.getDateStringForFilename(True, True, True)
        ObjectHandler.WaitHandler.show(Me)

        LogDB.LogEintrag(LOGMODUL.ORDER, "KNV Ebook Bestellung gestartet")
        objKNV.CloseDatabase()
        Dim result As KNVWebserviceV2.EBOResponseType = Me.objKNV.OrderEbook(Me.artikel, bestellKennung, Me.cmb_EbookFormat.SelectedItem.ToString, Me.txt_KundenName.Text, Me.cmb_LänderCode.SelectedItem.ToString)

        If result Is Nothing = False Then

            ' Only the first response record is examined. A non-empty Fehlernummer marks an error,
            ' and a DownloadLink of "missing" within an error means that the chosen format is
            ' unavailable.
            Dim resultitem As KNVWebserviceV2.EBOResponseRecordType = result.EBOResponseRecord(0)
            If resultitem.Fehlernummer <> "" Then
                If resultitem.DownloadLink = "missing" Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "KNV Ebook Bestellung: Das von Ihnen gewünschte Format (" + Me.cmb_EbookFormat.SelectedItem.ToString + " steht nicht zum Download bereit.")
                    objutil.showPushInfo("KNV Ebook Bestellung: Das von Ihnen gewünschte Format (" + Me.cmb_EbookFormat.SelectedItem.ToString + ") steht nicht zum Download bereit. Bitte wählen Sie ein anderes Format.", 10)
                Else
                    LogDB.LogEintrag(LOGMODUL.ORDER, "KNV Ebook Bestellung: " + resultitem.Fehlertext)
                    objutil.showPushInfo("Fehler bei der Ebook Bestellung - KNV Meldet" + ControlChars.NewLine + ControlChars.NewLine + resultitem.Fehlertext, 10)
                End If
            Else
                Me.txt_DownloadURL.Text = resultitem.DownloadLink
                Me.txt_Token.Text = bestellKennung
                Me.cmd_CopyClipboard.Visible = True
                Me.cmd_OpenURL.Visible = True
                Me.cmd_Email.Visible = True
                Me.Save()
                objutil.showPushInfo("Das Ebook wurde erfolgreich bestellt. KNV bedankt sich für Ihre Bestellung.", 10)
                LogDB.LogEintrag(LOGMODUL.ORDER, "KNV Ebook Bestellung: Erfolgreich abgeschlossen")
            End If
        Else
            ' A Nothing response is only logged, and the user sees no notice beyond the disabled
            ' buttons.
            LogDB.LogEintrag(LOGMODUL.ORDER, "KNV Ebook Bestellung: Unbekannter Fehler")
        End If
        Me.cmd_Abbrechen.Enabled = False
        Me.cmd_Bestellen.Enabled = False
        Me.cmd_BestellenAbschließen.Enabled = False
        Me.chk_Accept.Enabled = False
        ObjectHandler.WaitHandler.close()
    End Sub

    Private Sub cmd_OpenURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OpenURL.Click
        System.Diagnostics.Process.Start(Me.txt_DownloadURL.Text)
    End Sub

    Private Sub cmd_CopyClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_CopyClipboard.Click
        Clipboard.SetText(Me.txt_DownloadURL.Text)
    End Sub

    Private Sub frmOrderEbook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' txt_DownloadURL is filled only after a successful order on either path, so the link is
        ' copied to the clipboard on close exactly when an order went through.
        If Me.txt_DownloadURL.Text <> "" Then
            Clipboard.SetText(Me.txt_DownloadURL.Text)
            objutil.showPushInfo("Der Downloadlink steht Ihnen ab sofort in der Historie zur Verfügung (HOME->Fenster->Ebook Kaufhistorie zur Verfügung.", 10)
        End If
    End Sub

    ''' <summary>
    ''' Toggles between the two stages. True hides Bestellen and Abbrechen and shows the notice, the
    ''' checkbox and the final button at 540 pixels. False does the reverse at 370 pixels. The final
    ''' button's Enabled state is left to chk_Accept.
    ''' </summary>
    Private Sub setVisibilityOrder(ByVal isVisible As Boolean)
        Me.cmd_Bestellen.Visible = Not isVisible
        Me.cmd_Abbrechen.Visible = Not isVisible
        Me.txt_HinweisText.Visible = isVisible
        Me.chk_Accept.Visible = isVisible
        Me.cmd_BestellenAbschließen.Visible = isVisible
        If isVisible = True Then
            Me.Height = 540
        Else
            Me.Height = 370
        End If
    End Sub

    Private Sub cmd_BestellenAbschließen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_BestellenAbschließen.Click
        Me.startOrder()
    End Sub

    Private Sub chk_Accept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Accept.CheckedChanged
        If CType(sender, CheckBox).Checked = True Then
            Me.cmd_BestellenAbschließen.Enabled = True
        Else
            Me.cmd_BestellenAbschließen.Enabled = False
        End If
    End Sub

    Private Sub cmd_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Email.Click
        Dim objEmailClient As New clsMapiClient
        ' The recipient box is prefilled with the registered email address, and an empty entry or
        ' cancel sends nothing. The mail is only built if AddRecipientTo accepts the address.
        Dim empfaenger As String = objutil.showInputBox("Bitte geben Sie die Empfänger-Email-Adresse ein", "Email-Empfänger", "", False, ObjectHandler.GlobaleVariablen.RegDataOnline.EMail_Adresse)
        If empfaenger <> "" Then
            If objEmailClient.AddRecipientTo(empfaenger) = True Then
                Dim emailtext As String = ""
                Dim emailsubject As String = Grunddaten.Allgemein.Firma_Name + " - Ihre Ebook-Bestellung"
                emailtext = "Sehr geehrte Kunde," + ControlChars.NewLine + ControlChars.NewLine + "diese Email enthält Ihren persönlichen Downloadlink zum kürzlich bestellten Ebook." + ControlChars.NewLine + ControlChars.NewLine + "Titel: " + Me.lbl_Titel.Text + ControlChars.NewLine + "ISBN: " + Me.lbl_ISBN.Text + ControlChars.NewLine + "Preis: " + Me.lbl_Preis.Text + ControlChars.NewLine + ControlChars.NewLine + "Ihr persönlicher Downloadlink: " + ControlChars.NewLine + Me.txt_DownloadURL.Text + ControlChars.NewLine + ControlChars.NewLine

                ' The signature depends on where the article's data came from, not on OrderDB, so
                ' a KNV order of an article from DB_UMBREIT still gets the Umbreit signature.
                If Me.artikel.DatenbankHerkunft = SuchArt.DB_UMBREIT Then
                    emailtext = emailtext + Grunddaten.UmbreitZugang.getEbookEmailSignatur()
                End If

                objEmailClient.SendMailPopup(emailsubject, emailtext)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Read-modify-write of the whole history file: the existing list is loaded, one order is
    ''' appended and the full list is written back. A Nothing result from deserializing, for example
    ''' when the file does not exist yet, starts a new list so that the first order is still saved.
    ''' </summary>
    Private Sub Save()
        Dim objXML As New clsXML
        Dim Orders As New List(Of clsEbookOrder)
        Dim objorder As New clsEbookOrder
        objorder.TitelID = Me.txt_TitelID.Text
        objorder.Token = Me.txt_Token.Text
        objorder.DownloadLink = Me.txt_DownloadURL.Text
        objorder.BestelltBei = OrderDB
        objorder.Bestelldatum = Now
        objorder.artikel = Me.artikel
        ' The customer ID is filled only by KundeSuchen, so it stays empty when the name was typed
        ' without a search.
        objorder.KundenID = Me.txt_KundenID.Text
        objorder.Kundenname = Me.txt_KundenName.Text
        Orders = DirectCast(objXML.SoapDeserialize(Grunddaten.Allgemein.SpeicherpfadModule + "EbookOrders.dat", Orders.GetType()), System.Collections.Generic.List(Of clsEbookOrder))
        If Orders Is Nothing Then
            Orders = New List(Of clsEbookOrder)
        End If
        Orders.Add(objorder)
        objXML.SoapSerialize(Orders, Grunddaten.Allgemein.SpeicherpfadModule + "EbookOrders.dat", False)

    End Sub


    Private Sub cmd_KundeSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KundeSuchen.Click
        Me.KundeSuchen()
    End Sub

    ''' <summary>
    ''' The customer-management extension, if active, searches with the current name text, and name
    ''' and number are taken only when the result reports data. Otherwise, when a connection string
    ''' is configured, a connection is attempted, and any exception from that attempt is swallowed.
    ''' </summary>
    Private Sub KundeSuchen()
        If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv() = True Then
            Dim adresse As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(Me.txt_KundenName.Text, False)
            If adresse.DatenVorhanden = True Then
                Me.txt_KundenName.Text = adresse.Suchname
                Me.txt_KundenID.Text = adresse.Kundennummer
            End If
        ElseIf Grunddaten.LibrasZugang.LiBrasConnectionString <> "" Then
            If LiBraSSQL.ConnectOK = False Then
                Try
                    LiBraSSQL.initConnection(Grunddaten.LibrasZugang.LiBrasConnectionString, False)
                Catch ex As Exception
                End Try
            End If
            If LiBraSSQL.ConnectOK = True Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the name field runs the same search as the search button.
    ''' </summary>
    Private Sub txt_Kundenname_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_KundenName.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.KundeSuchen()
        End If
    End Sub
    ''' <summary>
    ''' Clears both fields together so that a customer number never stays attached to a different
    ''' name.
    ''' </summary>
    Private Sub cmd_AdressIDentfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AdressIDentfernen.Click
        Me.txt_KundenID.Text = ""
        Me.txt_KundenName.Text = ""
    End Sub

    Private Sub txt_KundenName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_KundenName.Leave
    End Sub

End Class
