' Lists add-on modules fetched over HTTP, shows the details of the selected one, and walks the
' user through a three-tab ordering wizard: data, order confirmation, completion. Load builds one
' toolbar button per module and shows the first module's details. The buttons fill the detail
' labels and the txt_APPID and txt_MODNAME boxes, which the later purchase and demo requests read.
' Two flags gate the wizard tabs and are checked in the Selecting handler. resetData returns
' buttons, flags and the tab to their starting state and runs on load and on every cancel.
Imports LibrasFTPDLL
Public Class AppStore
    Inherits LightForm

    Dim objUtil As New clsUtils
    ''' <summary>
    ''' Maps each module's display name to its ID. Dictionary.Add throws when the same name arrives
    ''' twice.
    ''' </summary>
    Dim dicModules As New Dictionary(Of String, String)

    ''' <summary>
    ''' Set by the data step and cleared by resetData; tabControl_Buy_Selecting refuses the
    ''' confirmation tab while this is False.
    ''' </summary>
    Dim blnCanAccessAB As Boolean = False
    ''' <summary>
    ''' Set by the confirmation step; tabControl_Buy_Selecting refuses the completion tab while this
    ''' is False.
    ''' </summary>
    Dim blnCanAccessAbschluss As Boolean = False

    Private Sub AppStore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before resetData. getModules collapses the form and may already have loaded the
        ' first module's details.
        getModules()
        'DEV MODE BUTTON
        cmd_VorlageBearbeiten.Visible = Debugger.IsAttached
        resetData()
    End Sub

    Private Sub getModules()
        Dim arrModules() As String
        Dim strModules As String = ""
        Dim strID As String = ""
        Dim strModuleName As String = ""

        'init
        setVisibilityPurchase(False)

        'get modules
        strModules = objUtil.downloadContentHTTP("http://www.nordsoft.example/galrivik/modules/getModules.php", System.Text.Encoding.UTF7, 3000)

        'parse response
        arrModules = strModules.Split("|")

        ' The response is expected as "ID;Name" pairs joined by "|". For example,
        ' "12;Alpha|13;Beta" gives Alpha→12 and Beta→13.
        For i = 0 To arrModules.Count - 1
            strID = arrModules(i).Split(";")(0)
            strModuleName = arrModules(i).Split(";")(1)
            ' Pairs with an empty ID or name are skipped.
            If strID <> "" And strModuleName <> "" Then
                dicModules.Add(strModuleName, strID)
            End If
        Next

        ' With no usable module, no buttons are built and no details are loaded.
        If dicModules.Count > 0 Then
            initModules()
        End If
    End Sub

    Private Sub initModules()
        Dim btn As ToolStripButton
        ' Buttons follow the dictionary's enumeration order, and each button's Tag carries the
        ' module ID that getModuleInfo needs.
        For i = 0 To dicModules.Count - 1
            btn = New ToolStripButton(dicModules.ElementAt(i).Key)
            btn.Tag = dicModules.ElementAt(i).Value

            AddHandler btn.Click, AddressOf btn_click
            bn_Modules.Items.Add(btn)
            ' Loads the first module right away so the form never opens with empty detail labels.
            If i = 0 Then 'first one - click it
                getModuleInfo(btn.Tag)
            End If

        Next
    End Sub

    Private Sub btn_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The Tag is compared as a string; a button with an empty ID does nothing.
        If CType(sender, ToolStripButton).Tag <> "" Then
            getModuleInfo(CType(sender, ToolStripButton).Tag)
        End If
    End Sub

    ''' <summary>
    ''' Requests one module's details by ID and customer ID, then fills every detail label. The
    ''' response is read field by field with ParseOnix, using each field's opening and closing tag
    ''' strings.
    ''' </summary>
    Private Sub getModuleInfo(ByVal appid As String)
        Dim objStrings As New clsString
        ' Set before the request so the ID is visible even if parsing fails; it is overwritten
        ' from the response further down.
        txt_APPID.Text = appid

        Dim strValue As String
        strValue = objUtil.downloadContentHTTP("http://www.nordsoft.example/galrivik/modules/getModuleInfo.php?moduleName=" & appid & "&pass=YOUR_PASSWORD&CustomerID=" & ObjectHandler.GlobaleVariablen.Online_KundenID, System.Text.Encoding.UTF7, 3000)

        ' A literal "FAIL" reply shows a notice and closes the form.
        If strValue = "FAIL" Then
            objUtil.showPushInfo("Beim Aufrufen des AppStores ist ein Fehler aufgetreten, bitte informieren Sie den Nordsoft Support.", 10)
            Me.Close()
        End If
        Try
            Dim strModID, strModuleName, strBezeichnung, strBeschreibung, strPreis, strRabatt, strImageURL, strMinVersion, strKurzbeschreibung, strABBeschreibung As String
            'get module infos
            strModID = objStrings.ParseOnix(strValue, "<ModID>", "</ModID>", False)
            strModuleName = objStrings.ParseOnix(strValue, "<Modulename>", "</Modulename>", False)
            strBezeichnung = objStrings.ParseOnix(strValue, "<Bezeichnung>", "</Bezeichnung>", False)
            strBeschreibung = objStrings.ParseOnix(strValue, "<Beschreibung>", "</Beschreibung>", False)
            strKurzbeschreibung = objStrings.ParseOnix(strValue, "<Kurzbeschreibung>", "</Kurzbeschreibung>", False)
            strPreis = objStrings.ParseOnix(strValue, "<Preis>", "</Preis>", False)
            strRabatt = objStrings.ParseOnix(strValue, "<Rabatt>", "</Rabatt>", False)
            strImageURL = objStrings.ParseOnix(strValue, "<ImageURL>", "</ImageURL>", False)
            strMinVersion = objStrings.ParseOnix(strValue, "<MinVersion>", "</MinVersion>", False)
            strABBeschreibung = objStrings.ParseOnix(strValue, "<ABBeschreibung>", "</ABBeschreibung>", False)
            ' "<br>" markers become line feeds so the label shows the confirmation text on
            ' separate lines.
            strABBeschreibung = strABBeschreibung.Replace("<br>", Chr(10))

            'init
            txt_APPID.Text = strModID
            txt_MODNAME.Text = strModuleName
            lbl_AppName.Text = strBezeichnung
            lbl_Beschreibung.Text = strBeschreibung
            lbl_Kurzbeschreibung.Text = strKurzbeschreibung
            pic_App.Image = objStrings.DownloadPicture(strImageURL, False)
            lbl_AB_Beschreibung.Text = strABBeschreibung

            ' Numeric prices get a euro suffix, so "49" shows as "49 €"; non-numeric text is shown
            ' unchanged.
            If IsNumeric(strPreis) = True Then
                lbl_Preis.Text = strPreis & " €"
            Else
                lbl_Preis.Text = strPreis
            End If

            lbl_MinVersion.Text = strMinVersion

            ' With no minimum version, the label stays empty and check_VersionOK keeps its
            ' previous state.
            If lbl_MinVersion.Text <> "" Then
                lbl_MinVersion.Text = lbl_MinVersion.Text & " (Ihre Version: " & Application.ProductVersion & ")"
                If CType(strMinVersion.Replace(".", ""), Integer) > CType(Application.ProductVersion.Replace(".", ""), Integer) Then
                    lbl_MinVersion.BackColor = Color.OrangeRed
                    check_VersionOK.Checked = False
                Else
                    lbl_MinVersion.BackColor = Color.LightGreen
                    check_VersionOK.Checked = True
                End If
            End If

            ' An empty or zero discount hides both discount labels.
            If strRabatt = "" Or strRabatt = "0" Then
                lbl_Aktionsrabatt.Text = "0 %"
                lbl_Aktionsrabatt.Visible = False
                lbl_Aktionsrabatt_Beschreibung.Visible = False
            Else
                lbl_Aktionsrabatt.Text = strRabatt & " %"
                lbl_Aktionsrabatt.Visible = True
                lbl_Aktionsrabatt_Beschreibung.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the Kundenverwaltung module counts as already bought, and only when its status is the
    ''' full version. Every other module returns False.
    ''' </summary>
    Private Function checkBereitsGekauft(ByVal MODNAME As String) As Boolean
        If MODNAME = SuchArt.const_module_Kundenverwaltung And ObjectHandler.GlobaleVariablen.Extensions.Kundenverwaltung_Status = AppStatus.Vollversion Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub cmd_AppKaufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AppKaufen.Click
        'Prüfen, ob bereits gekauft...
        If checkBereitsGekauft(txt_MODNAME.Text) = True Then
            objUtil.showMessageOK("Sie haben dieses Modul bereits gekauft. Bestellvorgang kann nicht fortgesetzt werden.", "Fehler bei der Kaufabwicklung")
            Return
        End If

        ' The purchase panel opens only if the version check passed and ID, customer ID and app
        ' name are all filled. Otherwise the click does nothing visible.
        If check_VersionOK.Checked = True Then
            If txt_APPID.Text <> "" And ObjectHandler.GlobaleVariablen.Online_KundenID <> "" And lbl_AppName.Text <> "" Then
                setVisibilityPurchase(True)
            End If
        Else
            objUtil.showMessageOK("Sie können diese Erweiterung aktuell nicht kaufen, weil Ihre GALRIVIK Version zu alt ist. Bitte aktualisieren Sie GALRIVIK oder kontaktieren Sie den Nordsoft Support.", "Version zu alt")
            setVisibilityPurchase(False)
            resetData()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the three cancel buttons of the wizard. It resets the state before
    ''' collapsing the form.
    ''' </summary>
    Private Sub cmd_KaufAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KaufAbbrechen.Click, cmd_Abbrechen_daten.Click, cmd_Abbrechen_AB.Click
        resetData()
        setVisibilityPurchase(False)
    End Sub

    ''' <summary>
    ''' Shows or hides the purchase area by resizing the form. Expanding makes it reach just past
    ''' the tab control's bottom. Collapsing cuts it at the separator line, clipping everything
    ''' below.
    ''' </summary>
    Private Sub setVisibilityPurchase(ByVal purchase As Boolean)
        If purchase = True Then
            'maximize
            Me.Height = tabControl_Buy.Top + tabControl_Buy.Height + 5
            cmd_AppKaufen.Visible = False
            ' Prefills the company fields from the base data each time the panel opens, replacing
            ' any earlier edits.
            setFirmendaten()
        Else
            'minimie
            Me.Height = linesSeperator.Top
        End If
    End Sub

    Private Sub setFirmendaten()
        txt_Firmenname.Text = Grunddaten.Allgemein.Firma_Name
        txt_Strasse.Text = Grunddaten.Allgemein.Firma_Strasse
        txt_Ort.Text = Grunddaten.Allgemein.Firma_Ort
        txt_PLZ.Text = Grunddaten.Allgemein.Firma_PLZ
        txt_Land.Text = Grunddaten.Allgemein.Firma_Land
    End Sub

    ''' <summary>
    ''' Delegates to clsPrintingService with the requested output kind; a result of Abort means
    ''' nothing was produced.
    ''' </summary>
    Private Function printAB(ByVal typ As ABPrintResult) As ABPrintResult
        Dim objPrint As New clsPrintingService
        Dim enuResult As ABPrintResult
        enuResult = objPrint.printAB(Me, typ)
        objPrint = Nothing
        Return enuResult
    End Function

    Private Sub cmd_VorlageBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_VorlageBearbeiten.Click
        Dim objPrint As New clsPrintingService
        objPrint.editAB(Me)
        objPrint = Nothing

    End Sub

    ''' <summary>
    ''' Shows the terms page modally over the main form and returns whether the user accepted it.
    ''' </summary>
    Private Function AGBAccept() As Boolean
        Dim objWeb As New frmWeb("http://www.nordsoft.example/download/AGB.html", True)
        objUtil.setlocation(objWeb, MainForm)
        objWeb.ShowDialog(0)

        Return objWeb.AGBOK
    End Function

    ''' <summary>
    ''' The data step succeeds only if checkDatenOK passes. It then locks the data fields so the
    ''' order confirmation matches what was entered.
    ''' </summary>
    Private Sub cmd_weiter_Daten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_weiter_Daten.Click
        If checkDatenOK() = True Then
            setTextBoxZugriff(False)
            ' Must be set before SelectTab, because tabControl_Buy_Selecting would otherwise
            ' cancel the switch.
            blnCanAccessAB = True
            tabControl_Buy.SelectTab(tab_AB)
            cmd_Abbrechen_daten.Visible = False
            cmd_weiter_Daten.Visible = False
            cmd_AB_CreatePDf.Enabled = True
            cmd_AB_Print.Enabled = True
        Else
            objUtil.showPushInfo("Sie haben nicht alle Daten ausgefüllt. Bitte vervollständigen Sie Ihre Angaben und versuchen Sie es erneut.", 5)
        End If
    End Sub

    Private Function checkDatenOK() As Boolean
        ' All seven fields are required. Text made only of spaces counts as empty.
        If Trim(txt_Firmenname.Text) = "" Or Trim(txt_Vorname.Text) = "" Or Trim(txt_Nachname.Text) = "" Or Trim(txt_Strasse.Text) = "" Or Trim(txt_PLZ.Text) = "" Or Trim(txt_Ort.Text) = "" Or Trim(txt_Land.Text) = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Acts only on direct child controls of tab_Daten whose type name is exactly "TextBox". Text
    ''' boxes nested inside containers are not touched.
    ''' </summary>
    Private Sub setTextBoxZugriff(ByVal aktiv As Boolean)
        Dim i As Integer
        For i = 0 To tab_Daten.Controls.Count - 1
            Try
                If TypeName(tab_Daten.Controls.Item(i)) = "TextBox" Then
                    CType(tab_Daten.Controls.Item(i), TextBox).Enabled = aktiv
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Restores the wizard's starting state: fields editable, data tab selected, step buttons
    ''' visible, only the cancel buttons active, and both gate flags cleared.
    ''' </summary>
    Private Sub resetData()
        setTextBoxZugriff(True)
        'resetValues
        tabControl_Buy.SelectTab(tab_Daten)
        cmd_AppKaufen.Visible = True
        pic_AB_CreatePDF.Visible = False
        pic_AB_Print.Visible = False
        pic_Inform4BIT.Visible = False
        pic_AGB.Visible = False

        'Button ready
        cmd_AB_CreatePDf.Enabled = False
        cmd_AB_Print.Enabled = False

        cmd_Abbrechen_daten.Visible = True
        cmd_weiter_Daten.Visible = True
        cmd_Abbrechen_AB.Visible = True
        cmd_weiter_AB.Visible = True

        'Button ready
        cmd_weiter_AB.Enabled = False
        cmd_KaufAbschliessen.Enabled = False

        cmd_KaufAbschliessen.Visible = True
        cmd_KaufAbbrechen.Visible = True

        'Button ready
        cmd_KaufAbbrechen.Enabled = True
        cmd_inform4BIT.Enabled = False

        cmd_inform4BIT.Visible = True

        cmd_AGB.Enabled = False

        blnCanAccessAB = False
        blnCanAccessAbschluss = False
    End Sub

    ''' <summary>
    ''' Enabled only after the confirmation was printed or sent as PDF. The flag is set before
    ''' SelectTab so the completion tab is allowed.
    ''' </summary>
    Private Sub cmd_weiter_AB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_weiter_AB.Click
        blnCanAccessAbschluss = True
        tabControl_Buy.SelectTab(tab_Buy)
        cmd_Abbrechen_AB.Visible = False
        cmd_weiter_AB.Visible = False
        cmd_AB_CreatePDf.Enabled = False
        cmd_AB_Print.Enabled = False
        ' Accepting the terms is the next required step; cmd_inform4BIT stays disabled until then.
        cmd_AGB.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the order request with demoRegistration=0 for the module ID in txt_APPID. It also
    ''' sends the password parameter and the customer ID.
    ''' </summary>
    Private Sub cmd_inform4BIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_inform4BIT.Click
        Dim strValue As String
        strValue = objUtil.downloadContentHTTP("http://www.nordsoft.example/galrivik/modules/purchase.php?demoRegistration=0&ModID=" & txt_APPID.Text & "&pass=YOUR_PASSWORD&CustomerID=" & ObjectHandler.GlobaleVariablen.Online_KundenID, System.Text.Encoding.UTF7, 3000)
        Select Case strValue
            ' Only an exact "OK" enables finishing and removes the cancel option. Any other reply,
            ' including an empty one, shows the error and leaves the buttons as they are.
            Case "OK"
                objUtil.showMessageOK("Nordsoft wurde über den Kauf der GALRIVIK Erweiterung informiert und wird sich in Kürze mit Ihnen in Verbindung setzen. Vielen Dank für Ihr Vertrauen.", "Kauf abgeschlossen.")
                cmd_KaufAbschliessen.Enabled = True
                cmd_KaufAbbrechen.Visible = False
                pic_Inform4BIT.Visible = True
                cmd_inform4BIT.Enabled = False

            Case Else
                objUtil.showMessageOK("Beim übermitteln des Kaufauftrages ist ein Fehler aufgetreten. Bitte kontakieren Sie den Nordsoft Support unter 01234-567890 oder ziehen Sie ein Support-Ticket.", "Fehler beim Bestellen")
        End Select
    End Sub

    ''' <summary>
    ''' Every result except Abort counts as printed and unlocks the next step.
    ''' </summary>
    Private Sub cmd_AB_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AB_Print.Click
        Dim enuResult As ABPrintResult

        enuResult = printAB(ABPrintResult.Printed)

        Select Case enuResult
            Case ABPrintResult.Abort
                objUtil.showMessageOK("Die Auftragsbestätigung wurde nicht gedruckt. Bitte kontaktieren Sie im Fehlerfall den Nordsoft Support unter 01234-567890.", "Drucken nicht erfolgt")
            Case Else
                cmd_AB_Print.Enabled = False
                cmd_weiter_AB.Enabled = True
                pic_AB_Print.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Creates the confirmation as a PDF, checks the expected file exists, then opens a mail window
    ''' with the PDF attached.
    ''' </summary>
    Private Sub cmd_AB_CreatePDf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AB_CreatePDf.Click
        Dim enuResult As ABPrintResult

        WaitHandler.show(Me)

        enuResult = printAB(ABPrintResult.PDF)
        If enuResult <> ABPrintResult.Abort Then
            ' The existence check is what tells a produced file apart from one that was never
            ' written.
            If IO.File.Exists(Application.StartupPath & "\APPDIR\Auftragsbestätigung.pdf") = True Then
                cmd_AB_CreatePDf.Enabled = False
                pic_AB_CreatePDF.Visible = True
                Try
                    Dim strMessage, strSubject As String
                    Dim objMail As New clsMapiClient
                    strMessage = "Sehr geehrtes Nordsoft Team," & vbCrLf & vbCrLf & "hiermit Bestelle ich die Kostenpflichtige GALRIVIK Erweiterung '" & lbl_AppName.Text & "'." & vbCrLf & "Die Auftragsbestätigung wurde als Anhang beigefügt." & vbCrLf & vbCrLf & "Mit freundlichen Grüßen" & vbCrLf & txt_Vorname.Text & " " & txt_Nachname.Text & vbCrLf & txt_Firmenname.Text
                    strSubject = "Bestellung GALRIVIK Modul - " & lbl_AppName.Text
                    objMail.AddRecipientTo("support@nordsoft.example")
                    objMail.AddAttachment(Application.StartupPath & "\APPDIR\Auftragsbestätigung.pdf")
                    objMail.SendMailPopup(strSubject, strMessage)
                    ' The next step unlocks only if opening the mail window did not throw; a
                    ' failure is swallowed silently.
                    cmd_weiter_AB.Enabled = True

                Catch ex As Exception

                End Try
            Else
                objUtil.showMessageOK("Die erzeugt Auftragsbestätigung konnte nicht gefunden werden. Bitte kontaktieren Sie den Nordsoft Support unter 01234-567890.", "Fehler beim Drucken")
            End If
        End If

        ' Closes the wait indicator on every path through the method that does not throw.
        WaitHandler.close()

    End Sub

    Private Sub cmd_AGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AGB.Click
        ' The terms button is disabled after acceptance so the step cannot be repeated.
        If AGBAccept() = True Then
            pic_AGB.Visible = True
            cmd_inform4BIT.Enabled = True
            cmd_AGB.Enabled = False
        End If
    End Sub

    Private Sub cmd_KaufAbschliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KaufAbschliessen.Click
        objUtil.showMessageOK("Nordsoft bedankt sich für Ihre Bestellung und wird sich in Kürze mit Ihnen in Verbindung setzen.", "Bestellung erfolgreich")
        ' Reachable only after the order request returned "OK".
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enforces the step order when the user clicks tab headers directly. The confirmation tab
    ''' needs blnCanAccessAB; the completion tab needs blnCanAccessAbschluss.
    ''' </summary>
    Private Sub tabControl_Buy_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabControl_Buy.Selecting
        If e.TabPage.Equals(tab_AB) And blnCanAccessAB = False Then
            objUtil.showPushInfo("Sie können diese Seite erst betreten, wenn alle Daten ausgefüllt sind.", 10)
            e.Cancel = True
            Return
        End If

        If e.TabPage.Equals(tab_Buy) And blnCanAccessAbschluss = False Then
            objUtil.showPushInfo("Sie können diese Siete erst betreten, wenn die Auftragsbestätigung gedruckt oder als PDF erzeugt worden ist.", 10)
            e.Cancel = True
            Return
        End If

    End Sub

    Private Sub cmd_getDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_getDemo.Click
        ' Asks for confirmation first. The request uses demoRegistration=1 and the same module and
        ' customer parameters as the order.
        If objUtil.showMessageYesNo("Die Demoversion beinhaltet keinerlei Abos oder kosten und kann nur ein einziges Mal freigeschaltet werden. Demo jetzt anfordern?", "Demo anfordern", "Demoversion jetzt anfordern", "Demoversion nicht anfordern", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
            Dim strValue As String
            strValue = objUtil.downloadContentHTTP("http://www.nordsoft.example/galrivik/modules/purchase.php?demoRegistration=1&ModID=" & txt_APPID.Text & "&pass=YOUR_PASSWORD&CustomerID=" & ObjectHandler.GlobaleVariablen.Online_KundenID, System.Text.Encoding.UTF7, 3000)
            Select Case strValue
                Case "OK"
                    ' On "OK" the Kundenverwaltung status is set to demo, whichever module is
                    ' selected.
                    ObjectHandler.GlobaleVariablen.Extensions.Kundenverwaltung_Status = AppStatus.demo
                    objUtil.showMessageOK("Herzlichen Glückwunsch, die Demoversion wurde für Sie freigeschaltet.", "Freischaltung erfolgt")
                Case Else
                    ' Any other reply is shown as the message text itself.
                    objUtil.showMessageOK(strValue, "Fehler beim Freischalten")
            End Select
        End If
    End Sub
End Class
