' Login dialog: lists program users, preselects the last one saved in the registry and, when
' multiple number ranges are enabled, offers a Mandant choice defaulted from the selected user.
' The login button checks the password and then sets the current user and Mandant on ZugriffRecht.
' It closes with OK either at once (data clients) or after a free workstation is confirmed and
' registration is started. Only an OK close saves the chosen user id for the next start.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Registry.RegistryInt
Public Class frmAnmeldung

    Private _VorgabeMehrereNummerkreiseAktiviert As Boolean

    Public Sub New()

        Me.InitializeComponent()

        ' Read before LoadFormular, because LoadFormular branches on this flag; the login code
        ' reuses the same captured value.
        _VorgabeMehrereNummerkreiseAktiviert = Nummernkreise.MehrereNummernkreiseAktiviert

        LoadFormular()

    End Sub

    Private Sub frmAnmeldung_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Any close without OK, such as Abbrechen or the window's close box, is forced to Cancel
        ' and skips saving the user.
        If Not (DialogResult = Windows.Forms.DialogResult.OK) Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Return
        End If

        ' The fallback 1 matches the default used when LoadFormular reads this same setting back.
        SaveSetting(RegistrySection.Local, "ProgBenutzerVorgabe", UtilInt.NZ(cmbBenutzer.SelectedValue, 1), 1)

    End Sub

#Region " Sub Routinen "

    Private Sub LoadFormular()

        ' Mandant is loaded but not displayed; SetDefaultMandantZuBenutzer reads it from the
        ' selected row.
        cmbBenutzer.DataSource = Datenbank.SqlConnect.GetData("SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung, pm_Ressourcen.Mandant " & _
                                                              " FROM pm_Ressourcen " & _
                                                              " WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle')) " & _
                                                              " ORDER BY pm_Ressourcen.Bezeichnung")

        cmbBenutzer.DisplayMember = "Bezeichnung"
        ' ValueMember must be set before the stored id is assigned to SelectedValue, so that it
        ' matches against RessourceID.
        cmbBenutzer.ValueMember = "RessourceID"

        'Zuletzt angemeldeten Benutzer anzeigen.
        cmbBenutzer.SelectedValue = GetSetting(RegistrySection.Local, "ProgBenutzerVorgabe", 1)


        ' The leading row with Mandant 0 and empty text gives an empty choice, which the login
        ' button rejects.
        If _VorgabeMehrereNummerkreiseAktiviert Then

            'Mandanten:
            cmbMandant.DataSource = DbConnect.SqlConnector.GetData(" SELECT 0 AS [Mandant], '' AS [Bezeichnung] " & _
                                                                   " UNION ALL " & _
                                                                   " SELECT [Mandant], [Bezeichnung] FROM [Nummernkreise] ")
            cmbMandant.DisplayMember = "Bezeichnung"
            cmbMandant.ValueMember = "Mandant"

            ' Called explicitly because selection changes raised while loading users hit the early
            ' return while cmbMandant had no DataSource.
            SetDefaultMandantZuBenutzer()

        Else

            'Mandant entfällt: Alle Felder mit Tag = "NummernkreisEingabe" ausblenden
            FelderEinAusBlenden("NummernkreisEingabe", False)

            ' Collapses row 1 only when the panel has more than two row styles.
            If ctlLayoutPanel.RowStyles.Count > 2 Then
                ctlLayoutPanel.RowStyles(1).Height = 0
            End If

        End If

    End Sub

    Private Sub SetDefaultMandantZuBenutzer()

        If cmbMandant.DataSource Is Nothing OrElse cmbBenutzer.SelectedItem Is Nothing Then Return

        Dim DataRowView As System.Data.DataRowView = TryCast(cmbBenutzer.SelectedItem, System.Data.DataRowView)

        If Not DataRowView Is Nothing Then

            ' A user with no Mandant maps to 0, selecting the empty entry and forcing a manual
            ' choice.
            Dim Mandant As Integer = UtilInt.NZ(DataRowView.Item("Mandant"), 0)

            cmbMandant.SelectedValue = Mandant

        End If

    End Sub

#End Region

#Region " Button Events "

    Private Sub cmbBenutzer_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBenutzer.SelectedValueChanged

        SetDefaultMandantZuBenutzer()

    End Sub

    Private Sub btnPwdÄndern_Click(sender As System.Object, e As System.EventArgs) Handles btnPwdÄndern.Click

        ' The password dialog works on whichever user is currently selected.
        Dim frmPasswort As New frmPasswortÄndern(New ProgBenutzer(UtilInt.NZ(cmbBenutzer.SelectedValue)))

        frmPasswort.ShowDialog()

    End Sub

    Private Sub btnAnmelden_Click(sender As System.Object, e As System.EventArgs) Handles btnAnmelden.Click

        lblStatus.Visible = False

        Dim _BenutzerId As Integer = UtilInt.NZ(cmbBenutzer.SelectedValue)

        If ProgBenutzer.CheckPasswort(_BenutzerId, txtPasswort.Text) Then

            ' The user id is set as soon as the password matches, even if the Mandant check below
            ' then keeps the dialog open.
            ZugriffRecht.CurrentUserId = _BenutzerId

            If _VorgabeMehrereNummerkreiseAktiviert Then

                Dim _Mandant As Integer = UtilInt.NZ(cmbMandant.SelectedValue)

                ' With the empty entry (0) selected, a hint is shown and the dialog stays open.
                If _Mandant > 0 Then
                    ZugriffRecht.CurrentMandant = _Mandant
                Else
                    MsgBox("Sie müssen einen Nummerkreis auswählen!" & vbNewLine &
                           vbNewLine &
                           "Info: Sie können für jeden Benutzer in der Benutzerverwaltung auch einen Standard Nummernkreis definieren.",
                        MsgBoxStyle.Exclamation, "Quatero Anmeldung - Hinweis")

                    Return
                End If

            End If

            If Not App.IsDataClient Then

                ' If no workstation is free, the dialog simply stays open.
                If RegistrierungOnline.ArbeitsplatzFrei(True) Then

                    App.ArbeitsplatzRegistrierung.ArbeitsplatzRegistrierungStarten()

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If

            Else

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            End If

        Else
            ' Shows the failure label, which is hidden again at the start of each attempt.
            lblStatus.Visible = True
        End If

    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click

        ' DialogResult is left unset here, so FormClosed turns it into Cancel.
        Me.Close()

    End Sub

#End Region


End Class
