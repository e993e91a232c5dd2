' Provides the settings dialog for the Docbox archive link, with tabs for archiving, the inbox
' folder and building a folder-structure file. The constructor fills the version list and inbox
' path defaults, and the Load handler sets field states, fills the three structure checklists and
' opens the tab named by the shared SelectedTabFürNächstenAufruf. The _Init flag is True until
' Load ends, so handlers that check it ignore the change events raised while the form is filled.
' The year, area and form-type checklists, the archive name and the A–Z checkbox are handed to
' StrukturProvider when the user builds a structure file.
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.Allgemein

Public Class DocboxVorgaben


    ''' <summary>
    ''' Names the tab the next opened instance shows first; the Load handler maps each value to one
    ''' tab page.
    ''' </summary>
    Public Enum SelectedTabOption
        ArchivierungTab
        EingangsfachTab
        OrdnerstrukturTab
    End Enum

    ''' <summary>
    ''' Shared across instances, so a caller sets it before opening the form; FormClosing resets it
    ''' to ArchivierungTab, so the choice lasts for one opening only.
    ''' </summary>
    Public Shared Property SelectedTabFürNächstenAufruf As SelectedTabOption = SelectedTabOption.ArchivierungTab
    ''' <summary>
    ''' Stays True through the constructor and the Load handler. CheckedChanged, ItemCheck and the
    ''' wait-for-confirmation handler return early while it is set, so filling the lists does not
    ''' trigger rebuilds or checks.
    ''' </summary>
    Private _Init As Boolean = True

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Runs after InitializeComponent because it fills the version combo box, which must
        ' already exist.
        LoadFormular()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.txtGlobalerEingangsfachPfad.VorgabeDefaultValue = DocboxConfig.GetEingangsfachGlobalerPfadDefaultValue
        Me.txtLokalerEingangsfachPfad.VorgabeDefaultValue = DocboxConfig.GetEingangsfachLokalerPfadDefaultValue
    End Sub

#End Region

    Private Sub DocboxVorgaben_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Field states are set before the lists are filled; _Init is still True, so any handler
        ' that checks it does nothing here.
        FelderStatusSetzen()
        LoadStrukturJahre()
        LoadStrukturBereiche()
        LoadStrukturFormularTypen()
        'Selected Tab setzen aus der letzen Aufrufparameter
        Select Case SelectedTabFürNächstenAufruf

            Case DocboxVorgaben.SelectedTabOption.ArchivierungTab
                TabControl1.SelectedTab = TabPageArchivierung

            Case DocboxVorgaben.SelectedTabOption.EingangsfachTab
                TabControl1.SelectedTab = TabPageEingangsfach

            Case DocboxVorgaben.SelectedTabOption.OrdnerstrukturTab
                TabControl1.SelectedTab = TabPageOrdnerstruktur

        End Select


        ' From here on, user changes to the checkboxes and lists are handled.
        _Init = False
    End Sub

    Private Sub DocboxVorgaben_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resets the shared tab choice so the next opening starts on the archiving tab unless a
        ' caller picks another.
        SelectedTabFürNächstenAufruf = SelectedTabOption.ArchivierungTab
    End Sub

    Private Sub LoadFormular()
        ' The whole version list is passed as one semicolon-separated string to the combo box's
        ' SetWerteliste.
        Me.cmbDocboxVersion.SetWerteliste("440;4.4;450;4.5;451;4.5.1;452;4.5.x;522;5.2.2;523;5.x.x;640;6.4.0 oder neuer")
    End Sub

#Region " Felder Status "

    Private Sub FelderStatusSetzen()
        ' Passes the group key "DocboxArchivierung" and the Docbox-active checkbox state to the
        ' base form's helper, then sets the inbox path controls again, because their state depends
        ' on the option group's Enabled state.
        MyBase.FelderEnabledSetzen("DocboxArchivierung", chkDocboxAktiv.Checked)
        SetEingangsfachStatus()
    End Sub

    Private Sub chkDocboxAktiv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDocboxAktiv.CheckedChanged
        If _Init = False Then
            FelderStatusSetzen()
        End If
    End Sub

#End Region

    Private Sub btnAuswahlAutoArchivePfad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuswahlAutoArchivePfad.Click
        ' The current text is passed as the starting folder, and the result replaces the text box
        ' content.
        txtAutoArchivePfad.Text = UtilDienst.SelectDirectory(txtAutoArchivePfad.Text)
    End Sub

    Private Sub btnAuswahlLogsPfad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuswahlLogsPfad.Click
        txtLogsPfad.Text = UtilDienst.SelectDirectory(txtLogsPfad.Text)
    End Sub

    Private Sub btnServerUrlTesten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnServerUrlTesten.Click
        ' Hint text added to both warnings below.
        Dim Msg As String = "Geben Sie den Servername oder die IP des Rechners ein, an dem Sie die Docbox Installation durchgeführt haben."

        Try

            If UtilString.IsStringLeer(txtDocboxPortalUrl.Text) Then
                MsgBox("Sie haben keine 'Docbox Portal Url' eingetragen." & vbNewLine & Msg, MsgBoxStyle.Exclamation, "Hinweis")
            Else
                ' Hands the entered text to the shell, which opens it with the default handler,
                ' for example a browser for an http address. Any exception from this call, such as
                ' for text that is not a valid target, is reported as an invalid portal URL.
                System.Diagnostics.Process.Start(txtDocboxPortalUrl.Text)
            End If

        Catch ex As Exception
            MsgBox("Sie haben keine gültige 'Docbox Portal Url' eingetragen. " & vbNewLine & Msg, MsgBoxStyle.Exclamation, "Hinweis")

        End Try

    End Sub


#Region " Ordnerstruktur Erstellen "

    ''' <summary>
    ''' Collects the checked years, areas and form types, asks for a target folder and lets
    ''' StrukturProvider write the structure file. An empty archive name stops the process before
    ''' any dialog opens.
    ''' </summary>
    Private Sub btnStrukturDateiErstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStrukturDateiErstellen.Click
        Dim ArchivName As String = Me.txtArchivName.Text
        Dim ListeJahre As List(Of Integer)
        Dim ListeBereiche As List(Of StrukturBase.BereicheRegister)
        Dim ListeFormulartypen As List(Of Struktur.FormulartypRegister)
        Dim Pfad As String
        Dim Strukturterverzeichnis As String

        If UtilString.IsStringLeer(ArchivName) Then
            MsgBox("Der Archiv Name ist leer. Bitte geben Sie einen Archiv Namen ein.", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        'Übergabe der Einstellungen
        ListeJahre = New List(Of Integer)
        ' Items were added as Integer years, so CInt gives back the value.
        For Each Eintrag As Object In Me.chkListStrukturJahre.CheckedItems
            ListeJahre.Add(CInt(Eintrag))
        Next

        ListeBereiche = New List(Of StrukturBase.BereicheRegister)
        For Each Eintrag As Object In Me.chkListStrukturBereiche.CheckedItems
            ' Each checked item is a BereicheRegister value; it goes through CInt and is turned
            ' back into the enum when added to the typed list.
            ListeBereiche.Add(CInt(Eintrag))
        Next

        ListeFormulartypen = New List(Of Struktur.FormulartypRegister)
        ' The form-type list only holds FormulartypRegister objects built in
        ' LoadStrukturFormularTypen, so each entry can be typed directly.
        For Each Eintrag As Struktur.FormulartypRegister In Me.chkListStrukturFormulartypen.CheckedItems
            ListeFormulartypen.Add(Eintrag)
        Next

        'Get Destination Dir
        Pfad = RegistryStr.GetSetting(RegistrySection.User, "DocboxStruktDateiZielPfad", Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        ' Starts the folder dialog at the last used target folder, or at the user's Personal
        ' folder the first time.
        Strukturterverzeichnis = UtilDienst.SelectDirectory(Nothing, Pfad)

        ' The code reads Nothing as a cancelled dialog; in that case no file is written and the
        ' saved folder stays unchanged.
        If Strukturterverzeichnis Is Nothing Then
            Exit Sub
        End If

        ' Saves the chosen folder so the next call starts there.
        RegistryStr.SaveSetting(RegistrySection.User, "DocboxStruktDateiZielPfad", Strukturterverzeichnis)

        Dim _StrukturProvider As New StrukturProvider

        _StrukturProvider.StrukturDateiErstellen(Strukturterverzeichnis, ArchivName, ListeJahre, ListeBereiche, ListeFormulartypen, chkAZOrdner.Checked)

    End Sub

#Region " Struktur für Anzeige "

    Private Sub LoadStrukturJahre()
        Dim LetztesJahr As Integer
        Dim ErstesJahr As Integer

        ' Spans the current year ±5, so for current year Y the list holds the 11 years Y-5 through
        ' Y+5, and only Y is checked. The name ErstesJahr holds the later year.
        LetztesJahr = DateTime.Today.Year - 5
        ErstesJahr = LetztesJahr + 10

        For Item As Integer = LetztesJahr To ErstesJahr

            If Item = DateTime.Today.Year Then
                Me.chkListStrukturJahre.Items.Add(Item, True)
            Else
                Me.chkListStrukturJahre.Items.Add(Item, False)
            End If
        Next

    End Sub

    Private Sub LoadStrukturBereiche()
        ' Adds every value of BereicheRegister, all checked, so by default every area counts for
        ' the structure file.
        Dim Werte As Array = [Enum].GetValues(GetType(StrukturBase.BereicheRegister))

        For Each Eintrag As StrukturBase.BereicheRegister In Werte
            Me.chkListStrukturBereiche.Items.Add(Eintrag, True)
        Next

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the form-type list. For each area whose flag is True, every value of
    ''' that area's register enum is wrapped in a FormulartypRegister tagged with the area and added
    ''' checked. The rebuild drops any checks the user had removed in this list.
    ''' </summary>
    Private Sub LoadStrukturFormularTypen(Optional ByVal LoadDebitoren As Boolean = True, Optional ByVal LoadKreditoren As Boolean = True, _
                                          Optional ByVal LoadSchriftverkehr As Boolean = True, Optional ByVal LoadZeiterfassung As Boolean = True)

        Me.chkListStrukturFormulartypen.Items.Clear()

        If LoadDebitoren Then
            Dim Werte As Array = [Enum].GetValues(GetType(StrukturBase.DebitorenRegister))

            For Each Eintrag As StrukturBase.DebitorenRegister In Werte
                Dim Formulartyp As New Struktur.FormulartypRegister(StrukturBase.BereicheRegister.Debitoren)
                Formulartyp.DebitorenRegister = Eintrag
                Me.chkListStrukturFormulartypen.Items.Add(Formulartyp, True)
            Next
        End If

        If LoadKreditoren Then
            Dim Werte As Array = [Enum].GetValues(GetType(StrukturBase.KreditorenRegister))

            For Each Eintrag As StrukturBase.KreditorenRegister In Werte
                Dim Formulartyp As New Struktur.FormulartypRegister(StrukturBase.BereicheRegister.Kreditoren)
                Formulartyp.KreditorenRegister = Eintrag
                Me.chkListStrukturFormulartypen.Items.Add(Formulartyp, True)
            Next

        End If

        If LoadSchriftverkehr Then
            Dim Werte As Array = [Enum].GetValues(GetType(StrukturBase.SchriftverkehrRegister))

            For Each Eintrag As StrukturBase.SchriftverkehrRegister In Werte
                Dim Formulartyp As New Struktur.FormulartypRegister(StrukturBase.BereicheRegister.Schriftverkehr)
                Formulartyp.SchriftverkehrRegister = Eintrag
                Me.chkListStrukturFormulartypen.Items.Add(Formulartyp, True)
            Next

        End If

        If LoadZeiterfassung Then
            Dim Werte As Array = [Enum].GetValues(GetType(StrukturBase.ZeiterfassungRegister))

            For Each Eintrag As StrukturBase.ZeiterfassungRegister In Werte
                Dim Formulartyp As New Struktur.FormulartypRegister(StrukturBase.BereicheRegister.Zeiterfassung)
                Formulartyp.ZeiterfassungRegister = Eintrag
                Me.chkListStrukturFormulartypen.Items.Add(Formulartyp, True)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Keeps the form-type list in step with the checked areas. ItemCheck fires before CheckedItems
    ''' changes, so the four flags are read from the current checks and the toggled item's flag is
    ''' then replaced with e.NewValue.
    ''' </summary>
    Private Sub chkListStrukturBereiche_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkListStrukturBereiche.ItemCheck
        Dim ITStufen As Boolean
        Dim Kreditoren As Boolean
        Dim Debitoren As Boolean
        Dim Zeiterfassung As Boolean

        If _Init Then
            Exit Sub
        End If

        ' The items are boxed BereicheRegister values, so Contains matches by enum value.
        Debitoren = chkListStrukturBereiche.CheckedItems.Contains(Allgemein.StrukturBase.BereicheRegister.Debitoren)
        Kreditoren = chkListStrukturBereiche.CheckedItems.Contains(Allgemein.StrukturBase.BereicheRegister.Kreditoren)
        Zeiterfassung = chkListStrukturBereiche.CheckedItems.Contains(Allgemein.StrukturBase.BereicheRegister.Zeiterfassung)
        ' ITStufen holds the Schriftverkehr state and is passed as the LoadSchriftverkehr argument
        ' below.
        ITStufen = chkListStrukturBereiche.CheckedItems.Contains(Allgemein.StrukturBase.BereicheRegister.Schriftverkehr)

        'Richtigen Wert ermitteln.
        Select Case CType(chkListStrukturBereiche.Items(e.Index), Allgemein.StrukturBase.BereicheRegister)

            Case Allgemein.StrukturBase.BereicheRegister.Debitoren
                ' e.NewValue is a CheckState, and conversion to Boolean makes Unchecked False and
                ' Checked True.
                Debitoren = e.NewValue

            Case Allgemein.StrukturBase.BereicheRegister.Kreditoren
                Kreditoren = e.NewValue

            Case Allgemein.StrukturBase.BereicheRegister.Schriftverkehr
                ITStufen = e.NewValue

            Case Allgemein.StrukturBase.BereicheRegister.Zeiterfassung
                Zeiterfassung = e.NewValue

        End Select

        ' Example: if Kreditoren is being unchecked while the other three stay checked, the call
        ' is (True, False, True, True), and the list is rebuilt without Kreditoren form types.
        LoadStrukturFormularTypen(Debitoren, Kreditoren, ITStufen, Zeiterfassung)
    End Sub

#End Region

#End Region

    Private Sub btnOrderIDHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOrderIDHelp.Click

        Dim OrdnerIDHelpFenster As New DocboxVorgababenOrdnerIDHelp
        ' Opened without an owner, so the help window can stay open next to this form.
        OrdnerIDHelpFenster.Show()
    End Sub

#Region " Eingangsfach - Vorgaben "


    ''' <summary>
    ''' Both radio buttons share this handler, and it has no _Init check.
    ''' </summary>
    Private Sub radEingangsfach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEingangsfachGlobal.CheckedChanged, radEingangsfachLokal.CheckedChanged
        'Zustand setzen
        SetEingangsfachStatus()
    End Sub

    ''' <summary>
    ''' Does nothing while the option group is disabled and leaves the path controls as they are.
    ''' Otherwise it disables all four path controls first, then enables only the text box and
    ''' button for the checked radio button. If neither radio button is checked, all four stay
    ''' disabled.
    ''' </summary>
    Private Sub SetEingangsfachStatus()

        If Me.GrpEingangsfachPfadOption.Enabled Then
            Me.txtGlobalerEingangsfachPfad.Enabled = False
            Me.btnEingangsfachPfadGlobalAuswahl.Enabled = False
            Me.txtLokalerEingangsfachPfad.Enabled = False
            Me.btnEingangsfachPfadLokalAuswahl.Enabled = False

            If Me.radEingangsfachGlobal.Checked Then
                Me.txtGlobalerEingangsfachPfad.Enabled = True
                Me.btnEingangsfachPfadGlobalAuswahl.Enabled = True
            ElseIf Me.radEingangsfachLokal.Checked Then
                Me.txtLokalerEingangsfachPfad.Enabled = True
                Me.btnEingangsfachPfadLokalAuswahl.Enabled = True
            End If

        End If

    End Sub

    Private Sub btnEingangsfachPfadGlobalAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEingangsfachPfadGlobalAuswahl.Click
        Me.txtGlobalerEingangsfachPfad.Text = UtilDienst.SelectDirectory(Me.txtGlobalerEingangsfachPfad.Text)
    End Sub

    Private Sub btnEingangsfachPfadLokalAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEingangsfachPfadLokalAuswahl.Click
        Me.txtLokalerEingangsfachPfad.Text = UtilDienst.SelectDirectory(Me.txtLokalerEingangsfachPfad.Text)
    End Sub

#End Region

    Private Sub chkAufDocboxBestätigungWarten_CheckedChanged(sender As Object, e As EventArgs) Handles chkAufDocboxBestätigungWarten.CheckedChanged
        ' Skipped while the form loads, so a saved True value is not checked again at startup.
        If _Init Then Exit Sub

        If Me.chkAufDocboxBestätigungWarten.Checked Then
            Try

                Me.Cursor = Cursors.WaitCursor

                ' Directory.Exists returns False for empty or invalid text instead of throwing.
                ' Clearing the checkbox raises this handler again, but with Checked False it
                ' returns at once.
                If System.IO.Directory.Exists(Me.txtLogsPfad.Text) = False Then
                    Me.chkAufDocboxBestätigungWarten.Checked = False
                    MsgBox("Docbox Logs Pfad ist nicht korrekt eingestellt!" & vbNewLine & vbNewLine & "Sobald Sie den korrekten Logs Pfad eingetragen haben, können Sie die Option 'Auf Docbox archiviert Bestätigung warten' aktivieren.", MsgBoxStyle.Exclamation, "Quatero Hinweis")
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Quatero")

            Finally
                ' Restores the cursor on every path, including after an exception shown above.
                Me.Cursor = Cursors.Default

            End Try

        End If

    End Sub

End Class
