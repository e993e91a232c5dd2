' Shows one Mareon order in a form and lets the user act on it. On load the order is re-read and
' copied into the fields, the status choices are built, and the button for creating or opening the
' linked order in the Access application is chosen. The user can send a new status back, with a
' reason when cancelling or parking, fetch extra details, create that order, open it, or view
' attachments. Every action works on the single order object kept for the form's lifetime. On
' closing, an open caller form is told to redisplay its order list.
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry

Public Class MareonAuftragDetails
    Inherits EvrovanForm

    ''' <summary>
    ''' The order shown here; it is re-read and its status is changed in place, so the caller sees
    ''' the same object.
    ''' </summary>
    Private m_Ma As MareonAuftrag
    ''' <summary>
    ''' Optional form to notify on close; stays Nothing when the one-argument constructor is used.
    ''' </summary>
    Private m_CallerForm As IAuftragDetailsCallForm


    ''' <summary>
    ''' Chains to the full constructor without a caller, so closing this form refreshes nothing.
    ''' </summary>
    Public Sub New(ByVal nMa As MareonAuftrag)
        Me.New(nMa, Nothing)
    End Sub

    Public Sub New(ByVal nMa As MareonAuftrag, ByVal nCallerForm As IAuftragDetailsCallForm)

        InitializeComponent()
        Me.m_Ma = nMa
        Me.m_CallerForm = nCallerForm

    End Sub

    Private Sub MareonAuftragDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowAuftrag()
    End Sub

    Private Sub MareonAuftragDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_CallerForm IsNot Nothing Then
            'Nur aufrufen, falls das Fenster noch geöffnet ist
            If m_CallerForm.IsVisible Then m_CallerForm.ShowAufträge(False)
        End If
    End Sub

    Private Sub LoadStatusCombo(ByVal VorbehaltStatusAktiviert As Boolean, ByVal AuftragParkenAktiviert As Boolean)
        ' Entries alternate code and display text, so the combo's SelectedValue yields a code such
        ' as "ACCEPTED" and its Text the label "Bestätigt"; the base list has five pairs.
        Dim wl As String = "NONE;--;SEEN;Gesehen;ACCEPTED;Bestätigt;DONE;Leistung erbracht;CANCELED;Vom Handwerker abgelehnt"
        ' The two extra statuses are offered only when this version check passes; otherwise both
        ' flags are ignored. With both flags set the list grows to seven pairs.
        If MareonConnect.IsVersion24Aktiv Then
            If AuftragParkenAktiviert Then wl &= ";PARKED;Geparkt"
            If VorbehaltStatusAktiviert Then wl &= ";CONDITIONALACCEPTANCE;Unter Vorbehalt angenommen"
        End If
        cmbAuftragStatusToSend.SetWerteliste(wl)
    End Sub


    ''' <summary>
    ''' Runs on load and again after an order is created, so fields and button visibility always
    ''' follow the freshly re-read order.
    ''' </summary>
    Private Sub ShowAuftrag()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            'MAREON-Auftrag nachlesen, um Alle Werte auf dem neuesten Stand zu haben
            m_Ma.Nachlesen()

            Me.Text = "Mareon Auftrag " & m_Ma.AnzeigeAuftragsNr

            ' Called after the re-read, so the status list uses the current parking and
            ' conditional-acceptance flags.
            LoadStatusCombo(m_Ma.IsVorbehaltStatusAktiviert, m_Ma.IsAuftragParkenAktiviert)

            txtSubUNR.Text = m_Ma.SubUNR
            txtAuftragNr.Text = m_Ma.AnzeigeAuftragsNr
            txtHandwerkerNr.Text = m_Ma.PN
            txtAuftragStatus.Text = m_Ma.AuftragsStatus
            ' These date and cost boxes have formatting enabled in the designer and are filled
            ' through EvrovanText.
            txtSchätzkosten.EvrovanText = CStr(m_Ma.Schaetzkosten)
            txtAuftragstyp.Text = m_Ma.AuftragsTyp
            txtAuftragsinfo.Text = m_Ma.AuftragsInfo
            txtErteiltAm.EvrovanText = CStr(m_Ma.ErteiltAm)
            chkTelefonisch.Checked = m_Ma.Telefonisch
            txtLetzteÄnderung.EvrovanText = CStr(m_Ma.LetzteAenderung)
            txtVorgangsNr.Text = m_Ma.VorgangsNr

            'AuftragDetails beim Öffnen anzeigen?
            If RegistryBool.GetSetting(RegistrySection.Mareon, "AuftragdetailsBeimOeffnenAbholen", False) Then
                ShowAuftragDetails()
            End If

            'Bereits einen Regieauftrag erstellt?
            If Not App.IsTest Then
                Dim wRegieauftragExistiert As Boolean
                ' With an empty process number Access is not called and no existing order is
                ' assumed.
                If UtilString.IsStringLeer(m_Ma.VorgangsNr) = False Then
                    wRegieauftragExistiert = UtilBool.NZ(App.AccessApplication.Run("KleinteileVorgangVorhanden", m_Ma.VorgangsNr))
                Else
                    wRegieauftragExistiert = False
                End If
                ' Exactly one of the two buttons is visible, so an order cannot be created twice.
                If wRegieauftragExistiert Then
                    'Auftrag kann nicht noch einmal erstellt werden
                    btnAuftragErstellen.Visible = False
                    btnRegieauftragAnzeigen.Visible = True
                Else
                    'Regieauftrag noch nicht vorhanden
                    btnAuftragErstellen.Visible = True
                    btnRegieauftragAnzeigen.Visible = False
                End If
            Else
                'Im Testverzeichnis gibt es keinen Zugriff auf die MS-Access Datenbank
                btnAuftragErstellen.Visible = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub ShowAuftragDetails()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Details are fetched at most once and cached on the order, so later calls reuse them.
        If m_Ma.AuftragDetails Is Nothing Then
            m_Ma.AuftragDetails = m_Ma.GetAuftragDetails
        End If
        ' After loading, the fetch button is hidden and the text box shown with both additional
        ' texts separated by a blank line.
        btnAuftragDetailsAbholen.Visible = False
        txtZusatztext.Visible = True
        txtZusatztext.Text = m_Ma.GetZusatzText & vbCrLf & vbCrLf & m_Ma.GetZusatzText1
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnStatusSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatusSenden.Click
        Dim wNewAuftragStatus As String = UtilString.NZ(cmbAuftragStatusToSend.SelectedValue)
        Dim wNewAuftragStatusAnzeigeText As String = UtilString.NZ(cmbAuftragStatusToSend.Text)

        ' "NONE" is the "--" placeholder entry, so nothing is sent until a real status is picked.
        If wNewAuftragStatus = "NONE" Then
            'Neuer Status muss ausgewählt werden
            EvrovanMsgBox.Show("Sie müssen einen Auftragstatus auswählen!", EvrovanMsgBoxStyle.PictureExclamation, "Hinweis")
        Else
            Dim wStornoCode As String = ""
            If wNewAuftragStatus = "CANCELED" Then
                ' A Nothing result means the reason dialog was abandoned, and the status is not
                ' sent.
                Dim wResultFrm As MareonStornierungsgrund.Result = MareonStornierungsgrund.GetStornierungsGrund(m_Ma.HatFesteStornierungsGründe, m_Ma.GetStornierungsGründe, False)
                If wResultFrm Is Nothing Then
                    Exit Sub
                Else
                    wStornoCode = wResultFrm.KurzText
                End If
            End If
            Dim wParkingCode As String = ""
            Dim wParkingNotiz As String = ""
            If wNewAuftragStatus = "PARKED" Then
                ' Parking uses the same dialog with its last argument True and also takes a note.
                Dim wResultFrm As MareonStornierungsgrund.Result = MareonStornierungsgrund.GetStornierungsGrund(m_Ma.HatFesteStornierungsGründe, m_Ma.GetStornierungsGründe, True)
                If wResultFrm Is Nothing Then
                    Exit Sub
                Else
                    wParkingCode = wResultFrm.KurzText
                    wParkingNotiz = wResultFrm.Notiz
                End If
            End If

            Try
                Me.Cursor = Cursors.WaitCursor
                'Neuen Status an Mareon senden
                If m_Ma.SendAuftragStatusAnMareon(wNewAuftragStatus, wStornoCode, wParkingCode, wParkingNotiz) Then
                    'Neuen Status
                    txtAuftragStatus.Text = wNewAuftragStatusAnzeigeText
                    ' Updated only after a successful send; the display text is stored, e.g.
                    ' "Bestätigt" rather than "ACCEPTED".
                    m_Ma.AuftragsStatus = wNewAuftragStatusAnzeigeText
                    'Speichern
                    m_Ma.AuftragsStatusSpeichern()

                    EvrovanMsgBox.Show("Auftragstatus erfolgreich gesendet.", EvrovanMsgBoxStyle.PictureInformation, "", "", "MareonDetails", "StatusErfolgr", "Erfolgsmeldung")
                End If
            Catch ex As Exception
                Throw ex
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub btnAuftragErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuftragErstellen.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A Nothing or empty number counts as failure and leaves the form unchanged.
        Dim AuftragNr As String = m_Ma.RegieauftragErstellen()
        If AuftragNr Is Nothing OrElse UtilString.IsStringLeer(AuftragNr) Then
            MsgBox("Es wurde kein Auftrag erstellt!", MsgBoxStyle.Exclamation, "Achtung")
        Else
            ' Re-reading re-runs the Access check, so the buttons can switch to opening the new
            ' order.
            ShowAuftrag()
            ShowAuftragDetails()
            EvrovanMsgBox.Show("Der Auftrag " & AuftragNr & " wurde erfolgreich erstellt!", EvrovanMsgBoxStyle.PictureInformation, "", "", "Auftrag erstellen", "Auftrag erfolgreich", "Information")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAuftragdetailsAbholen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuftragdetailsAbholen.Click
        ShowAuftragDetails()
    End Sub

    Private Sub btnRegieauftragAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegieauftragAnzeigen.Click
        If Not App.CheckIsTest() Then
            'Access aktivieren
            App.AccessApplication.Run("ActivateAccess")
            ' Uses the process number shown in the form, filled by ShowAuftrag.
            App.AccessApplication.Run("KleinteileBearbeiten", UtilString.NZ(txtVorgangsNr.Text))
        End If
    End Sub

    Private Sub btnAuftragAnhänge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuftragAnhänge.Click
        ' Lists only the attachments of the order-documents kind.
        MareonAnhänge.ShowAnhänge(m_Ma, MareonAuftrag.AttachmentListeResultOption.Auftragsdokumente)
    End Sub

End Class
