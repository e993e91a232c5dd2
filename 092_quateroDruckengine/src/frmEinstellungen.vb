' A settings dialog for the print engine. On load it fills its controls from registry entries and
' from shared ProgVars values, and on save it writes them back the same way, then closes. The mail
' delivery choices are packed into one integer bit mask that is kept in two registry locations. On
' load, a missing value in the newer store is copied over from the older VB settings location. A
' right-click on the form opens an expert settings editor, and two checkbox handlers show or
' enable the controls that depend on them.
Option Compare Text

Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben

Public Class frmEinstellungen
    Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click
        Close()
    End Sub

    Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        ' Each checked box adds its weight: MAPI 1, Outlook 4, Thunderbird 16, Combit 32. Math.Abs
        ' makes a checked box count as 1. For example, MAPI plus Thunderbird gives 1 + 16 = 17,
        ' and load decodes that back with the same weights.
        Dim MailVersandOption As Integer = Math.Abs(Val(blnMailÜberMAPI.Checked)) + Math.Abs(Val(blnOutlook.Checked)) * 4 + Math.Abs(Val(blnThunderbird.Checked)) * 16 + Math.Abs(Val(blnCombit.Checked)) * 32
        RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailÜber", MailVersandOption)
        ' Also written to the older VB settings location under "quatero\Druckengine", which load
        ' falls back to when the newer store has no value.
        SaveSetting("quatero", "Druckengine", "MailÜber", MailVersandOption)

        RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailPerShell", IIf(blnEMailPerShell.Checked, 1, 0))
        ' This second write is required for the value to survive a reopen, because load sets the
        ' checkbox from this older location, not from the newer store.
        SaveSetting("quatero", "Druckengine", "MailPerShell", IIf(blnEMailPerShell.Checked, 1, 0))

        RegistryStr.SaveSetting(RegistrySection.Druckengine, "ThunderbirdEXE", ThunderBirdEXE.Text)
        ' Saved as 1 or 0 through the string store. Load reads it with a default of 1, so the box
        ' starts checked when nothing has been saved yet.
        RegistryStr.SaveSetting(RegistrySection.Druckengine, "LLDruckFitToPage", IIf(LLFitToPage.Checked, 1, 0))

        ProgVars.AnzeigeZoomFaktor = System.Convert.ToInt32(DefaultZoomProzent.Value)
        ProgVars.AlteKopfzeilenVerwenden = AlteKopfzeilen.Checked
        ProgVars.AlteFußzeilenVerwenden = AlteFußzeilen.Checked
        ProgVars.MailWieAusdruckBehandeln = blnEMailWieAusdruck.Checked
        ProgVars.PDFWieAusdruckBehandeln = blnPDFWieAusdruck.Checked
        ProgVars.DuplikatsVermerk = blnVermerkAufKopie.Checked
        ProgVars.Falzstriche = blnFalzstriche.Checked
        ProgVars.MengeneinheitInExtraFeld = blnEinheitInExtraFeld.Checked
        ProgVars.BenutzerdefinierteVariablen = blnUserVarsAktiv.Checked

        ProgVars.FaxnummerInZwischenablageÜbertragen = blnFaxnummerInZwischenablage.Checked
        ProgVars.FaxAbsendername = strFaxAbsendername.Text
        ProgVars.FaxAbsenderAbteilung = strFaxAbteilung.Text
        ProgVars.FaxAbsenderFirmenbezeichnung = strFaxFirmenbez.Text

        ProgVars.BenutzerabhängigeSchachtsteuerung = blnBenutzerSchachtsteuerung.Checked


        ProgVars.AufrufZUGFeRD_Einstellung = strZUGFeRD.Text

        ' Option Compare Text makes this match case-insensitive. Any other choice turns window
        ' output off and clears the debug target.
        Dim anzeige As String = DebugOutput.Text
        If anzeige = "Debug in Fenster" Then
            ProgVars.DebugOutputInFenster = True
        Else
            ProgVars.DebugZiel = Nothing
            ProgVars.DebugOutputInFenster = False
        End If
        Close()
    End Sub

    Private Sub frmEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' -1 marks a value that is missing from the newer store. In that case the older location
        ' is read, with a default of "1" (MAPI only), and the result is migrated into the newer
        ' store.
        Dim m As Integer = RegistryInt.GetSetting(RegistrySection.Druckengine, "MailÜber", -1)
        If m < 0 Then
            m = GetSetting("quatero", "Druckengine", "MailÜber", "1")
            RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailÜber", m)
        End If

        ' Same migration for MailPerShell. The checkbox on the next line still reads the older
        ' location.
        If RegistryInt.GetSetting(RegistrySection.Druckengine, "MailPerShell", "-1") = -1 Then
            RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailPerShell", GetSetting("quatero", "Druckengine", "MailPerShell", "0"))
        End If
        blnEMailPerShell.Checked = GetSetting("quatero", "Druckengine", "MailPerShell", "0") <> 0

        LLFitToPage.Checked = RegistryStr.GetSetting(RegistrySection.Druckengine, "LLDruckFitToPage", 1)


        ' Decodes the bit mask written by save, e.g. m = 17 checks MAPI and Thunderbird and leaves
        ' Outlook and Combit unchecked.
        blnMailÜberMAPI.Checked = (m And 1) = 1
        blnOutlook.Checked = (m And 4) = 4
        blnThunderbird.Checked = (m And 16) = 16
        blnCombit.Checked = (m And 32) = 32

        ' The Thunderbird path is editable only while Thunderbird is selected, a rule the
        ' CheckedChanged handler below keeps up afterwards.
        ThunderBirdEXE.Enabled = blnThunderbird.Checked
        ThunderBirdEXE.Text = RegistryStr.GetSetting(RegistrySection.Druckengine, "ThunderbirdEXE")

        blnEMailWieAusdruck.Checked = ProgVars.MailWieAusdruckBehandeln
        blnPDFWieAusdruck.Checked = ProgVars.PDFWieAusdruckBehandeln
        blnVermerkAufKopie.Checked = ProgVars.DuplikatsVermerk
        blnFalzstriche.Checked = ProgVars.Falzstriche
        blnEinheitInExtraFeld.Checked = ProgVars.MengeneinheitInExtraFeld
        blnUserVarsAktiv.Checked = ProgVars.BenutzerdefinierteVariablen

        strZUGFeRD.Text = ProgVars.AufrufZUGFeRD_Einstellung

        ' Assigning a stored zoom outside the control's allowed range throws, and 100 percent is
        ' used instead.
        Try
            DefaultZoomProzent.Value = ProgVars.AnzeigeZoomFaktor
        Catch ex As Exception
            DefaultZoomProzent.Value = 100
        End Try

        ' Reads a version number from a database function and shows it in a label. Only the first
        ' row is used.
        Dim myds As DataSet = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT TOP 1 dbo.NETAuftrag_VersionNr() AS V FROM Vorgaben")
        EingesetzteABDruckenDLL.Text = "Projektauftrag Druckaufbereitung Version : " & myds.Tables(0).Rows(0)("V")
        myds.Dispose()

        strDatenPfad.Text = ProgVars.DatenPfad
        strLokalerPfad.Text = ProgVars.LokalerPfad

        blnFaxnummerInZwischenablage.Checked = ProgVars.FaxnummerInZwischenablageÜbertragen
        strFaxAbsendername.Text = ProgVars.FaxAbsendername
        strFaxAbteilung.Text = ProgVars.FaxAbsenderAbteilung
        strFaxFirmenbez.Text = ProgVars.FaxAbsenderFirmenbezeichnung

        blnBenutzerSchachtsteuerung.Checked = ProgVars.BenutzerabhängigeSchachtsteuerung

        AlteKopfzeilen.Checked = ProgVars.AlteKopfzeilenVerwenden
        AlteFußzeilen.Checked = ProgVars.AlteFußzeilenVerwenden

        DefaultZoomProzent.Value = ProgVars.AnzeigeZoomFaktor

    End Sub

    Private Sub blnThunderbird_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnThunderbird.CheckedChanged
        ThunderBirdEXE.Enabled = blnThunderbird.Checked
    End Sub

    Private Sub frmEinstellungen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Only a right-click on the form's own surface opens the menu that offers the expert
        ' settings.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim mp As New PopUp(Me)
            mp.AddItem("Experteneinstellungen", Sub() ExpertenEinstellungen())
            mp.Show()

        End If
    End Sub

    Private Sub ExpertenEinstellungen()
        Dim fem As New frmEditHierarchieSettings
        fem.Text = "Experten - Druckeinstellungen"
        ' The editor is filled with a node tree of extended print settings before it is shown
        ' modally.
        fem.SetNodes(evrovanDruckStandardTexte.GetErweiterteDruckeinstellungen)
        fem.ShowDialog()

    End Sub

    Private Sub cmdCombitOptionen_Click(sender As Object, e As EventArgs) Handles cmdCombitOptionen.Click
        ' Passes this form's window handle to the Combit mail configuration call.
        Basis.clsCombitMail.StartConfigCombitMail(Handle())
    End Sub

    Private Sub blnCombit_CheckedChanged(sender As Object, e As EventArgs) Handles blnCombit.CheckedChanged
        ' The Combit options button is shown only while Combit is selected. Because load sets this
        ' checkbox, the handler also runs when the form opens.
        cmdCombitOptionen.Visible = blnCombit.Checked
    End Sub
End Class
