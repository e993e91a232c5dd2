' Builds a quick-print settings form with two parallel control groups, AbA and Wa, plus two
' checklist sections. The constructor reads stored defaults and fills each group's combos through
' FillCB, which switches a group between four print modes. Focusing a group's mode radio buttons
' calls FillCB again with that mode. Load and the CheckedChanged handlers toggle each checklist
' between a Word file path and a template selector. On close, the current selections are written
' back as defaults, but only when VorgabeFormSaveValues is True.
Option Explicit On
Option Infer Off
Option Strict On

Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.App
Imports Quatero.Controls


Imports quatero.Druckengine

Public Class KDSchnelldruck

    Private Const KleinteileArbeitsAuftrag As Int32 = 140
    Private Const KleinteileWartungsAuftrag As Int32 = 140

    ''' <summary>
    ''' Hold the stored print mode (1 to 4) for each group, as used by FillCB. A stored 0 skips the
    ''' initial FillCB call, so that group's combos stay unfilled.
    ''' </summary>
    Dim DefListABA As Int32
    Dim DefListWAA As Int32
    ''' <summary>
    ''' VW and VW1 hold the stored WordVorlage value that is preselected in each group's
    ''' multi-column combo.
    ''' </summary>
    Dim VW, VW1 As String

    Sub New()

        InitializeComponent()

        ' # Voreinstellungen ermitteln # '
        VW = VorgabeStr.GetVorgabewert("Adressen_KundendienstDefaultListenName")
        VW1 = VorgabeStr.GetVorgabewert("Adressen_KundendienstDefaultListenName_Wartungsauftrag")
        ' CInt rounds the stored Double to the nearest integer, with halves going to even. For
        ' example, 2.5 becomes mode 2 and 3.5 becomes mode 4.
        DefListABA = CInt(VorgabeDouble.GetVorgabewert("Adressen_KundendienstDefaultListenArt"))
        DefListWAA = CInt(VorgabeDouble.GetVorgabewert("Adressen_KundendienstDefaultListenArt_Wartungsauftrag"))

        ' # Combboxen abhängig von Liste/Seriendruck/Formularvorlage/etc laden # '
        If DefListABA <> 0 Then FillCB(DefListABA, cmbmcAbA, cmbAbA, Label, ctlDrkeVorlageAbA)
        ' The same FillCB serves both groups. Only the controls passed in differ, and FillCB tells
        ' the groups apart by checking whether the combo passed is cmbAbA.
        If DefListWAA <> 0 Then FillCB(DefListWAA, cmbmcWa, cmbWa, Label1, ctlDrkeVorlageWa)

        ' falls default listen name vorhanden ist, diesen auswählen
        If DefListABA = 1 Or DefListABA = 3 Then cmbmcAbA.SelectedValue = VW
        ' Only modes 1 and 3 show the multi-column combo, whose values come from the WordVorlage
        ' column. In mode 2 the plain combo gets the same default name through its VorgabeKey
        ' instead.
        If DefListWAA = 1 Or DefListWAA = 3 Then cmbmcWa.SelectedValue = VW1

        ' Adds printer names in the order InstalledPrinters returns them and preselects none.
        LoadArchivPrinterCombo()

        ctlDrkeVorlageCheckliste.evrovanDatenpfad = ProgPfad.DatenPfad
        ctlDrkeVorlageCheckliste.evrovanLokalerPfad = ProgPfad.LokalerPfad
        ' Each checklist selector gets a fixed form number and its own stored template number,
        ' which falls back to 1 when nothing is stored.
        ctlDrkeVorlageCheckliste.evrovanFormNummer = 6450
        ctlDrkeVorlageCheckliste.evrovanVorlageNr = VorgabeInt.GetVorgabewert("KundendienstChecklisteDruckVorlageNr", 1)

        ctlDrkeVorlageIndividCheckliste.evrovanDatenpfad = ProgPfad.DatenPfad
        ctlDrkeVorlageIndividCheckliste.evrovanLokalerPfad = ProgPfad.LokalerPfad
        ctlDrkeVorlageIndividCheckliste.evrovanFormNummer = 6460
        ctlDrkeVorlageIndividCheckliste.evrovanVorlageNr = VorgabeInt.GetVorgabewert("KundendienstIndividChecklisteDruckVorlageNr", 1)
    End Sub

#Region " Formular Events "

    ''' <summary>
    ''' Runs after the constructor, so the designer's radio button states decide which checklist
    ''' input is visible at first.
    ''' </summary>
    Private Sub KDSchnelldruck_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadChecklisteAnsicht()
        LoadIndividChecklisteAnsicht()

    End Sub

    Private Sub LoadArchivPrinterCombo()

        For Each PrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters

            cmbKDArchivDrucker.Items.Add(PrinterName)

        Next

    End Sub

    ''' <summary>
    ''' Shows either the Word path box with its browse button or the template selector, never both.
    ''' FormClosed checks this visibility to decide whether to save the template number.
    ''' </summary>
    Private Sub LoadChecklisteAnsicht()

        If radChecklisteWord.Checked = True Then

            ctlDrkeVorlageCheckliste.Visible = False
            txtCheck.Visible = True
            cmdCheck.Visible = True

        Else

            ctlDrkeVorlageCheckliste.Visible = True
            txtCheck.Visible = False
            cmdCheck.Visible = False

        End If

    End Sub

    Private Sub LoadIndividChecklisteAnsicht()

        If radIndividChecklisteWord.Checked = True Then

            ctlDrkeVorlageIndividCheckliste.Visible = False
            txtindividCheck.Visible = True
            cmdindivi.Visible = True

        Else

            ctlDrkeVorlageIndividCheckliste.Visible = True
            txtindividCheck.Visible = False
            cmdindivi.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Each Enter handler fires when its radio button gets focus and maps that button to mode 1 to
    ''' 4 for its group.
    ''' </summary>
    Private Sub RBABA1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbAbASeriendruck.Enter
        FillCB(1, cmbmcAbA, cmbAbA, Label, ctlDrkeVorlageAbA)
    End Sub
    Private Sub RBABA2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbAbAListe.Enter
        FillCB(2, cmbmcAbA, cmbAbA, Label, ctlDrkeVorlageAbA)
    End Sub
    Private Sub RBABA3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbAbAWord.Enter
        FillCB(3, cmbmcAbA, cmbAbA, Label, ctlDrkeVorlageAbA)
    End Sub
    Private Sub RBABA4_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbAbADruckengine.Enter
        FillCB(4, cmbmcAbA, cmbAbA, Label, ctlDrkeVorlageAbA)
    End Sub
    Private Sub WAARB1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbWaSeriendruck.Enter
        FillCB(1, cmbmcWa, cmbWa, Label1, ctlDrkeVorlageWa)
    End Sub
    Private Sub WAARB2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbWaListe.Enter
        FillCB(2, cmbmcWa, cmbWa, Label1, ctlDrkeVorlageWa)
    End Sub
    Private Sub WAARB3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbWaWord.Enter
        FillCB(3, cmbmcWa, cmbWa, Label1, ctlDrkeVorlageWa)
    End Sub
    Private Sub WAARB4_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rbWaDruckengine.Enter
        FillCB(4, cmbmcWa, cmbWa, Label1, ctlDrkeVorlageWa)
    End Sub

    ''' <summary>
    ''' Configures one group for mode Nr. The label shows the mode name, and exactly one of the
    ''' plain combo, the multi-column combo or the template selector is meant for input. Any Nr
    ''' outside 1 to 4 only hides the template selector.
    ''' </summary>
    Private Sub FillCB(ByVal Nr As Int32, ByVal MCcbo As EvrovanMCComboBox, ByVal cbo As VorgabeComboBox, ByVal lbl As System.Windows.Forms.Label, ByVal ctlVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl)

        Dim DruckVorlageVorgabeName As String
        Dim WahlStdVorgabeName As String

        ' Identity comparison. Any combo other than cmbAbA is treated as the Wa group and gets the
        ' WAA default keys.
        If cbo Is cmbAbA Then

            DruckVorlageVorgabeName = "REGIE_Druckvorlage_ABA"
            WahlStdVorgabeName = "Adressen_KundendienstDefaultListenName"

        Else

            DruckVorlageVorgabeName = "REGIE_Druckvorlage_WAA"
            WahlStdVorgabeName = "Adressen_KundendienstDefaultListenName_Wartungsauftrag"

        End If

        ' Hidden first so that switching from mode 4 to another mode removes the selector; only
        ' case 4 shows it again.
        ctlVorlage.Visible = False

        Select Case Nr

            Case 1 ' Seriendruck

                lbl.Text = "Seriendruck"
                cbo.Visible = False
                MCcbo.Visible = True
                ' Clearing VorgabeKey detaches the plain combo from the stored list name while the
                ' multi-column combo is in use.
                cbo.VorgabeKey = ""

                ' Loads two columns with display widths 200 and 400. FormClosed later reads the
                ' WordVorlage column from this table.
                MCcbo.MehrspaltigeComboBoxSetzen("SELECT Bezeichnung, WordVorlage FROM AdressenSerienbriefe", 2, New String() {"Bezeichnung", "WordVorlage"}, "200;400", False)

            Case 2 ' Listendruck

                lbl.Text = "Liste"
                cbo.Visible = True
                MCcbo.Visible = False
                cbo.VorgabeKey = WahlStdVorgabeName
                ' The string lists value and display pairs, giving the entries 1 and 2, which are
                ' bound through the Value and Display members.
                cbo.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxWerte("1;Arbeitsaufträge;2;Arbeitsaufträge mit Meßergebnisse")
                cbo.ValueMember = "Value"
                cbo.DisplayMember = "Display"

            Case 3 ' Dokument

                lbl.Text = "Dokument"
                cbo.Visible = False
                MCcbo.Visible = True
                cbo.VorgabeKey = ""

                MCcbo.MehrspaltigeComboBoxSetzen("SELECT Bezeichnung, WordVorlage FROM Wordapp_Dokumente", 2, New String() {"Bezeichnung", "WordVorlage"}, "200;400", False)

            Case 4 ' FormularVorlage

                lbl.Text = "Formularvorlage"
                MCcbo.Visible = False
                ctlVorlage.Visible = True


                ' # Datenpfad
                ctlVorlage.evrovanDatenpfad = ProgPfad.DatenPfad

                ' # LokalerPfad
                ctlVorlage.evrovanLokalerPfad = ProgPfad.LokalerPfad

                ' Sets paths before the template number so the selector has its folders. The
                ' number falls back to 1 when no group default is stored.
                ctlVorlage.evrovanVorlageNr = VorgabeInt.GetVorgabewert(DruckVorlageVorgabeName, 1)

        End Select

    End Sub

    ''' <summary>
    ''' Lists the *.doc files in the folder stored in the registry as "1;a.doc;2;b.doc;", numbering
    ''' from 1 and ending with a semicolon. An empty folder yields "".
    ''' </summary>
    Private Function GetWordDokumente() As String

        Dim Pfad As String
        Dim Dok As String
        Dim txt As String

        Pfad = RegistryStr.GetSetting(RegistrySection.Anwendungseinstellungen, "AdressenWordPfad")
        Pfad = Pfad & "\*.doc"

        Dok = ""
        Dok = Dir(Pfad, FileAttribute.Normal)
        Dim i As Int32
        Dim c As String

        c = ""
        i = 1

        Do While Dok <> ""

            c = c & CStr(i) & ";" & Dok & ";"
            i += 1
            ' Dir with no arguments continues the previous search and returns "" once no more
            ' files match, which ends the loop.
            Dok = Dir()

        Loop

        GetWordDokumente = c

    End Function

    ''' <summary>
    ''' Writes each default only for the mode that is currently active, so inactive modes keep their
    ''' earlier stored values.
    ''' </summary>
    Private Sub KDSchnelldruck_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        If VorgabeFormSaveValues = True Then

            If rbAbASeriendruck.Checked = True OrElse rbAbAWord.Checked = True Then
                ' SelectedIndex indexes the rows of SourceDataTable directly, so the combo order
                ' must match the row order of the query. A negative index means nothing is
                ' selected and nothing is saved.
                If Not (cmbmcAbA.SelectedIndex < 0) Then
                    VorgabeStr.SaveVorgabewert("Adressen_KundendienstDefaultListenName", UtilString.NZ(cmbmcAbA.SourceDataTable.Rows(cmbmcAbA.SelectedIndex)("WordVorlage")))
                End If
            End If
            ' Requires both the checked radio button and a visible selector, so a mode radio
            ' button checked without FillCB having run for mode 4 saves nothing.
            If rbAbADruckengine.Checked = True AndAlso ctlDrkeVorlageAbA.Visible = True Then VorgabeInt.SaveVorgabewert("REGIE_Druckvorlage_ABA", ctlDrkeVorlageAbA.evrovanVorlageNr)

            If rbWaSeriendruck.Checked = True OrElse rbWaWord.Checked = True Then
                If Not (cmbmcWa.SelectedIndex < 0) Then
                    VorgabeStr.SaveVorgabewert("Adressen_KundendienstDefaultListenName_Wartungsauftrag", UtilString.NZ(cmbmcWa.SourceDataTable.Rows(cmbmcWa.SelectedIndex)("WordVorlage")))
                End If
            End If
            If rbWaDruckengine.Checked = True AndAlso ctlDrkeVorlageWa.Visible = True Then VorgabeInt.SaveVorgabewert("REGIE_Druckvorlage_WAA", ctlDrkeVorlageWa.evrovanVorlageNr)

            ' The selectors are visible only when their Drke radio buttons are chosen, so Word
            ' mode leaves the stored checklist template numbers unchanged.
            If ctlDrkeVorlageCheckliste.Visible Then VorgabeInt.SaveVorgabewert("KundendienstChecklisteDruckVorlageNr", ctlDrkeVorlageCheckliste.evrovanVorlageNr, 1)
            If ctlDrkeVorlageIndividCheckliste.Visible Then VorgabeInt.SaveVorgabewert("KundendienstIndividChecklisteDruckVorlageNr", ctlDrkeVorlageIndividCheckliste.evrovanVorlageNr, 1)

        End If

    End Sub

#End Region

#Region " Checkliste Events "

    Private Sub cmdCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCheck.Click
        Dim aOFD As OpenFileDialog = New OpenFileDialog
        aOFD.InitialDirectory = ProgPfad.DatenPfad
        aOFD.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"
        aOFD.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so the method exits and the previously chosen
        ' path stays.
        If UtilString.IsStringLeer(aOFD.FileName) = True Then Exit Sub
        txtCheck.Text = aOFD.FileName
    End Sub

    Private Sub cmdindivi_Click(sender As Object, e As EventArgs) Handles cmdindivi.Click
        Dim aOFD As OpenFileDialog = New OpenFileDialog
        aOFD.InitialDirectory = ProgPfad.DatenPfad
        aOFD.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"
        aOFD.ShowDialog()
        If UtilString.IsStringLeer(aOFD.FileName) = True Then Exit Sub
        txtindividCheck.Text = aOFD.FileName
    End Sub

    ''' <summary>
    ''' Both radio buttons of the pair share this handler, so a switch raises it twice; the
    ''' visibility logic reads only radChecklisteWord and gives the same result either time.
    ''' </summary>
    Private Sub Checkliste_CheckedChanged(sender As Object, e As EventArgs) Handles radChecklisteWord.CheckedChanged, radChecklisteDrke.CheckedChanged

        LoadChecklisteAnsicht()

    End Sub

    Private Sub IndividCheckliste_CheckedChanged(sender As Object, e As EventArgs) Handles radIndividChecklisteWord.CheckedChanged, radIndividChecklisteDrke.CheckedChanged

        LoadIndividChecklisteAnsicht()

    End Sub

#End Region

End Class
