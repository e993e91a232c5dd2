''' <summary>
''' Support form that checks the company name, callback number, description and desired date, then
''' joins them into one text and sends it through clsSupportTicket.BugZilla_Send. The reply decides
''' which message the user sees and whether the form closes. Messages go through showMessage, which
''' shows them modally over this form. The constructor compares the installed version with the
''' online version and colours both labels. Other buttons start update checks, download and open the
''' manual, launch remote maintenance and show the version history.
''' </summary>
Public Class SupportTicket

    ''' <summary>
    ''' Used by showMessage for placement and by createTicket to pick the queue count shown for
    ''' short queues.
    ''' </summary>
    Private objutil As clsUtils

#Region "Buttons Methods"
    Private Sub btnSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSenden.Click
        ' AndAlso means no ticket is sent unless every check passes, and the form closes only when
        ' createTicket returns True.
        If checkEntryOK() AndAlso createTicket() Then Me.Close()
    End Sub
#End Region

#Region "Entry Checks"
    Private Function checkEntryOK() As Boolean
        ' A field counts as empty when it is blank or still shows its own EvrovanBeschreibung
        ' text. Checks run in order and stop at the first failure, so only one message appears.
        If txtFirma.Text = "" Or txtFirma.Text = txtFirma.EvrovanBeschreibung Then
            showMessage("Ihr Firmenname wurde noch nicht hinterlegt. Bitte Tragen Sie erst Ihre Firmendaten ein und versuchen Sie es dann erneut.")
            ' Opens the settings form on the matching field, because company data is kept there
            ' and not on this form.
            showPreferences("name") : Return False
        End If

        If txtRufnummer.Text = "" Or txtRufnummer.Text = txtRufnummer.EvrovanBeschreibung Then
            showMessage("Ihre Rückrufnummer wurde noch nicht hinterlegt. Bitte füllen Sie alle Pflichtfelder aus und versuchen Sie es erneut.")
            showPreferences("telefon") : Return False
        End If

        ' In a single-line If, every statement joined by colons belongs to Then, so Return False
        ' runs only when the check fails.
        If txtBeschreibung.Text = "" Or txtBeschreibung.Text = txtBeschreibung.EvrovanBeschreibung Then _
            showMessage("Sie haben keine Beschreibung eingegeben. Bitte füllen Sie alle Pflichtfelder aus und versuchen Sie es erneut.") _
            : Return False

        ' Today itself is allowed: a value of today at any time is not earlier than DateTime.Today
        ' at midnight.
        If Wunschtermin.Value < DateTime.Today Then _
        showMessage("Der Wunschtermin kann nicht vor dem heutigen Datum liegen. Bitte wählen Sie ein gültiges Datum aus.") : Return False
        Return True
    End Function

    Private Sub showPreferences(ByVal FocusOn As String)
        Dim Einstellungen = New frmSettings()
        Einstellungen.Show()

        ' Both sides go through UCase, so "name" matches the "Name" case. Any other value opens
        ' the settings form without moving the focus.
        Select Case UCase(FocusOn)
            Case UCase("telefon")
                Einstellungen.txt_Firma_Telefon.Focus()
            Case UCase("Name")
                Einstellungen.txt_Firma_Name.Focus()
            Case Else
        End Select
    End Sub
#End Region

#Region "Ticket"

    Function createTicket() As Boolean

        Dim iObjekt As Integer = 1
        Dim iObjekt2 As Integer = 4
        Dim gc = "" 'Global Comment - Speicher für alle variablen
        Dim Result As BELLETRA_TICKETSYSTEM.SendResult

        ' All entries go into one text, with the customer ID first and the desired date last.
        gc = "ID: " & ObjectHandler.GlobaleVariablen.Online_KundenID & " - Firma: " & txtFirma.Text & " - Rückruf: " & txtRufnummer.Text & " - Problem: " & txtBeschreibung.Text & " - Termin: " & Wunschtermin.Value
        ' Each apostrophe in the combined text becomes a space before it is sent.
        gc = gc.Replace("'", " ")
        '-------------------------------------------------------------------
        Dim obj4BitWebService = New clsSupportTicket

        Try
            'also ticket ziehen
            ObjectHandler.WaitHandler.show(Me)
            ' The numeric arguments are passed exactly as given. The wait display stays up until
            ' the call returns.
            Result = obj4BitWebService.BugZilla_Send(iObjekt, 9999, iObjekt2, gc)
            ObjectHandler.WaitHandler.close()

            If Result IsNot Nothing Then
                ' A bug_id of 0 means no ticket was created. The kind of ReturnMessage then
                ' chooses the message, and the method returns False.
                If Result.bug_id = 0 Then ' Fehler
                    If Result.ReturnMessage IsNot Nothing Then
                        ' This match ignores case through LCase, while the next comparison is
                        ' case-sensitive.
                        If LCase(Result.ReturnMessage.ToString).Contains("ausserhalb") Then
                            MsgBox("Der Support ist von Mo-Fr von 08:00 bis 19:00 verfügbar. Bitte versuchen sie es zu einem späteren Zeitpunkt erneut oder kontaktieren Sie in dringenden Fällen den Notsupport (Tel.: 0123/4567890)", MsgBoxStyle.Information, "Ausserhalb der Geschäftszeiten")
                        ElseIf Result.ReturnMessage.ToString.Contains("Wenden Sie sich bitte an unseren Notsupport") Then
                            MsgBox("Der Support ist von Mo-Fr von 08:00 bis 19:00 verfügbar. Das Supportsystem meldet: """ & Result.ReturnMessage.ToString & """ (Tel.: 0123/4567890)", MsgBoxStyle.Information, "Support nicht verfügbar")
                        Else
                            showMessage(Result.ReturnMessage.ToString & " (Tel.: 0123/4567890)")
                        End If
                    Else
                        showMessage("Es tut uns leid, beim Auslösen des Supporttickets ist ein uns unbekannter Fehler aufgetreten. Bitte kontaktieren Sie den DORDEREL Support - Tel.: 0123/4567890")
                    End If
                    Return False
                Else
                    ' A reported count below 5, zero and negatives included, is not shown
                    ' directly; objutil.GetRandomInt gets AnzVorher and 4 instead. A count of 7
                    ' reaches Case Else and is shown as 7.
                    Select Case Result.AnzVorher
                        Case Is < 0, 0 To 4
                            showMessage("Es sind noch " & objutil.GetRandomInt(Result.AnzVorher, 4) & " Anwender vor Ihnen in der Warteschlange. Wir rufen Sie so schnell wie möglich zurück")
                        Case Else
                            showMessage("Es sind noch " & Result.AnzVorher.ToString & " Anwender vor Ihnen in der Warteschlange. Wir rufen Sie so schnell wie möglich zurück")
                    End Select
                    Return True
                End If
            Else ' FAIL
                ' A Nothing result and an exception both lead to the same failure message and a
                ' False return.
                showMessage("Es tut uns leid, es konnte kein SupportTicket gezogen werden. Für dringende Anfragen wenden Sie sich bitte an den DORDEREL Support - Tel.: 0123/4567890")
                Return False
            End If
        Catch ex As Exception 'FAIL
            showMessage("Es tut uns leid, es konnte kein SupportTicket gezogen werden. Für dringende Anfragen wenden Sie bitte an den dorderel Support - Tel.: 0123/4567890")
            Return False
        End Try
    End Function
#End Region

    Private Sub showMessage(ByVal Str As String, Optional ByVal style As Quatero.Basis.Forms.EvrovanMsgBoxStyle = Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
        ' The Yes/No captions and the heading are fixed, so only the text and style change between
        ' calls.
        Dim objMsg As New Quatero.Basis.Forms.EvrovanMsgBox(Str, style, "Yes", "No", "!!! Hinweis !!!", "FormName", "Tag")
        objutil.setlocation(objMsg, Me)
        objMsg.ShowDialog()
    End Sub

    Private Sub SupportTicket_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fields are filled from the stored company data only when that data is not blank, so the
        ' text already in the boxes stays otherwise.
        If ObjectHandler.Grunddaten.Allgemein.Firma_Telefonnummer <> "" Then txtRufnummer.Text = ObjectHandler.Grunddaten.Allgemein.Firma_Telefonnummer
        If ObjectHandler.Grunddaten.Allgemein.Firma_Name <> "" Then txtFirma.Text = ObjectHandler.Grunddaten.Allgemein.Firma_Name
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------------------

    Private Sub Update_Click(sender As System.Object, e As System.EventArgs) Handles cmd_UpdateCheck.Click, cmd_UpdateForce.Click
        Dim up As New clsUpdate
        Me.Enabled = False
        ' Only the check button sets AbortOnSameVersion; the force button keeps the clsUpdate
        ' default. The form is disabled while getUpdates runs.
        If CType(sender, Button).Name = cmd_UpdateCheck.Name Then up.AbortOnSameVersion = True
        up.getUpdates()
        Me.Enabled = True
    End Sub

    Private Sub cmd_Handbuch_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Handbuch.Click
        Dim objDownload As New Download
        Dim objUtils As New clsUtils
        objUtils.setlocation(objDownload, Me)
        objDownload.Show()
        Me.Enabled = False
        ' The manual is saved in the program folder. When the download fails, no error is shown if
        ' objDownload.abbrechen is set.
        If Not objDownload.DownloadItem(New Uri("http://downloads.example/download/XP/GALRIVIK/Handbuch.pdf"), "Handbuch.pdf", System.Windows.Forms.Application.StartupPath & "\") Then
            If Not objDownload.abbrechen Then _
            objUtils.showMessageOK("Fehler beim Download des Handbuchs. Aktion wird abgebrochen", "Fehler")
        Else
            Try
                ' Opens the PDF with its associated program. If that fails, the user is offered
                ' the Adobe Reader download page.
                Process.Start(System.Windows.Forms.Application.StartupPath & "\" & "Handbuch.pdf")
            Catch ex As Exception
                If objUtils.showMessageYesNo("Es wurde kein gültiges Programm zum Öffnen der PDF Datei gefunden. Soll der AdobeReader heruntergeladen werden?", "PDF Viewer nicht vorhanden", "AdobeReader laden", "Nicht laden", MessageBoxStyle.Standard) = DialogResult.Yes Then
                    Process.Start("http://get.adobe.com/de/reader/")
                End If
            End Try
        End If
        ' Runs after success and failure alike, so the download window always closes and this form
        ' is enabled again.
        objDownload.Close()
        objUtils = Nothing
        objDownload = Nothing
        Me.Enabled = True
    End Sub


    Private Sub cmd_Fernwartung_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Fernwartung.Click
        Dim sysTicket As New clsSupportTicket
        sysTicket.FernwartungStarten(ObjectHandler.MainForm)
    End Sub
    Private Sub cmd_VersionHistory_Click(sender As System.Object, e As System.EventArgs) Handles cmd_VersionHistory.Click
        Dim ph As New Programmhistory(False)
        Dim objUtils As New clsUtils
        objUtils.setlocation(ph, Me)
        ph.Show()
        ' Handles pending window messages so the history window is drawn before loadHistory fills
        ' it.
        Application.DoEvents()
        ph.loadHistory()
    End Sub
    Public Sub New(ByVal objUtil As clsUtils)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        objutil = objUtil
        lbl_ProgramVersion.Text = Application.ProductVersion
        Dim up As New clsUpdate
        lbl_InternetVersion.Text = up.getVersionInfo(up.objVersionInfo)
        ' An empty online version becomes "0", so the comparison below has a number and marks the
        ' labels green.
        If lbl_InternetVersion.Text = "" Then lbl_InternetVersion.Text = "0"
        up = Nothing
        Try
            If CInt(Replace(lbl_ProgramVersion.Text, ".", "")) < CInt(Replace(lbl_InternetVersion.Text, ".", "")) Then
                lbl_InternetVersion.BackColor = Color.Yellow
                lbl_ProgramVersion.BackColor = Color.Yellow
            Else
                lbl_InternetVersion.BackColor = Color.LightGreen
                lbl_ProgramVersion.BackColor = Color.LightGreen
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
