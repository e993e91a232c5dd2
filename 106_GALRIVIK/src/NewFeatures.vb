''' <summary>
''' Shows the new-feature notice and lets the user switch features on. Once check_DontShow is
''' ticked, the feature file in the startup folder is deleted, either when the form closes or from
''' either button, and deletion errors are ignored. OnPaint hides cmd_MiniMaxi and draws three
''' full-width black rules: one 2 px below that button, and one 10 px above each of Label2 and
''' check_DontShow. The offers/requests button works only in Admin mode. It disables the form, sets
''' the online, Gesuche and AngeboteAllgemein flags, saves Grunddaten to XML, and opens settings
''' modally on the Anmeldung/HWS tabs. Only after that does it tick the box, delete the file and
''' call MainForm.initBib(False). The GratiaArtis button does the same for its own flag, with no
''' permission check or dialog. Each button ticks the box before killNewFeatures, because the
''' deletion runs only when the box is checked.
''' </summary>
Public Class NewFeatures
    Private Sub NewFeatures_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        killNewFeatures()
    End Sub

    Private Sub killNewFeatures()
        If check_DontShow.Checked Then
            Try
                Kill(Application.StartupPath + "\" + SuchArt.const_FeatureFileName)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        cmd_MiniMaxi.Visible = False

        Dim LNPen As New Pen(Color.Black)
        With e.Graphics
            .DrawLine(LNPen, New Point(0, cmd_MiniMaxi.Top + cmd_MiniMaxi.Height + 2), _
                                        New Point(Me.Width, cmd_MiniMaxi.Top + cmd_MiniMaxi.Height + 2))

            .DrawLine(LNPen, New Point(0, Label2.Top - 10), _
                                        New Point(Me.Width, Label2.Top - 10))

            .DrawLine(LNPen, New Point(0, check_DontShow.Top - 10), _
                                        New Point(Me.Width, check_DontShow.Top - 10))
        End With
        MyBase.OnPaint(e)
    End Sub

    Private Sub cmd_ActivateAngeboteGesuche_Click(sender As Object, e As EventArgs) Handles cmd_ActivateAngeboteGesuche.Click
        Dim objutils As New clsUtils

        If GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Admin Then
            Me.Enabled = False
            Grunddaten.BelletraZugang.propOnlineBenutzen = True
            Grunddaten.BelletraZugang.propUseDB_Gesuche = UseDBArt.Aktiv
            Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = UseDBArt.Aktiv

            Dim objxml As New clsXML
            objxml.SavePropertiesToXML(Grunddaten, clsGrunddaten.SaveXMLPath, GlobalPath.GlobalPath)
            objutils.showPushInfo("Bitte tragen Sie Ihre Firmendaten ein und betätigen Sie den registrieren Button.", 10)
            Dim frm_Einstellungen As frmSettings = getNewFormSettings
            FormSettings.settings_TabControl.SelectTab(FormSettings.tab_Anmeldung)
            FormSettings.Tab_Zugangsdaten.SelectTab(FormSettings.tab_HWS)

            frm_Einstellungen.ShowDialog()
            check_DontShow.Checked = True
            killNewFeatures()
            MainForm.initBib(False)
        Else
            objutils.showMessageOK("Sie haben keine Berechtigungen die Einstellungen zu öffnen.", "Keine Berechtigung")
        End If

        Me.Enabled = True

    End Sub

    Private Sub cmd_Activate_GratiaArtis_Click(sender As Object, e As EventArgs) Handles cmd_Activate_GratiaArtis.Click
        Dim objxml As New clsXML
        Dim objutils As New clsUtils

        Grunddaten.BelletraZugang.propOnlineBenutzen = True
        Grunddaten.BelletraZugang.propUseDB_GratiaArtis = UseDBArt.Aktiv
        objxml.SavePropertiesToXML(Grunddaten, clsGrunddaten.SaveXMLPath, GlobalPath.GlobalPath)
        check_DontShow.Checked = True
        killNewFeatures()
        MainForm.initBib(False)
        objutils.showPushInfo("Die Gratia Artis Datenbank wurde aktiviert.", 10)
    End Sub
End Class
