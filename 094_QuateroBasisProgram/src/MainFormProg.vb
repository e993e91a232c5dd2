' Main window of the application, which sets the program up, checks the licence and builds its
' menus. The constructor initialises the program from the command-line arguments, compares program
' and database versions, sets the module buttons and creates the ModulAufrufe that every module
' call goes through. Load then checks registration and access rights, exits the application if
' either fails, and finally calls LoadFormOptionen. LoadFormOptionen reads the layout flags from
' the registry and rebuilds the navigation, module and main menus. It is also passed as the
' callback of every settings dialog, so saved changes take effect at once.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Service
Imports Quatero.Terminplaner
Imports Quatero.Adressen

''' <summary>
''' The main window runs in one of two layouts: as an MDI parent whose main menu is a child window,
''' or as a plain window that shows the main menu inside SubFormHolderMain while modules open in
''' their own windows.
''' </summary>
Public Class MainFormProg
    Inherits EvrovanForm

#Region " Variablen "

    ''' <summary>
    ''' Created last in the constructor and handed to every Hauptmenü, so code that runs before that
    ''' point must not rely on it.
    ''' </summary>
    Private m_ModulAufrufe As ModulAufrufe
    ''' <summary>
    ''' Keeps the command-line arguments; Init runs in the constructor, while InitZugriffRecht and
    ''' InitSupportService run later in Load.
    ''' </summary>
    Private m_ProgInit As ProgInit

    ''' <summary>
    ''' Can be Nothing when the parameterless constructor is used; it is only hidden once the form
    ''' has been shown.
    ''' </summary>
    Private m_StartScreen As EvrovanStartScreen
    ''' <summary>
    ''' Read from the registry in LoadFormOptionen; True detaches modules from the MDI parent and
    ''' embeds the main menu in SubFormHolderMain.
    ''' </summary>
    Public Property OpenModulInNewWindow() As Boolean
    Public Property LoadKleinesModulMenü() As Boolean
    ''' <summary>
    ''' Created only while the registry ticker setting is on, and set back to Nothing when it is
    ''' switched off.
    ''' </summary>
    Public Property ProgrammTicker() As Timer

#End Region

#Region " Methoden "

    ''' <summary>
    ''' Delegates to the other constructor with no start screen.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing)
    End Sub

    Public Sub New(ByVal nStartScreen As EvrovanStartScreen)

        InitializeComponent()
        ' Base title only; RegistrierungLizenzTitelSetzen appends the licence holder during Load.
        Text = "Quatero - Version vom " & App.Globals.VersionDatum

        m_StartScreen = nStartScreen

        ' Programm initialisieren
        m_ProgInit = New ProgInit(Environment.GetCommandLineArgs)
        ' Initialisation comes before the version check and the module button setup that follow
        ' it.
        m_ProgInit.Init()

        ' If the program is older than the database and the user confirms, Application.Exit is
        ' requested, but the rest of the constructor still runs.
        VersionChecken() : Call InitModulButtons()
        ' Passing Me lets module calls reach this form; it is created only after the buttons are
        ' set up.
        m_ModulAufrufe = New ModulAufrufe(Me)
    End Sub

    ''' <summary>
    ''' Registration is checked before access rights; if either fails, the method returns before any
    ''' menu is loaded.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        If RegistrierungChecken() = False Then
            Application.Exit()
            Exit Sub
        End If

        ' Sends a status report at most once every five days.
        Call RegistrierungRückmeldung()
        Call RegistrierungLizenzTitelSetzen()

        If m_ProgInit.InitZugriffRecht() = False Then
            Application.Exit()
            Exit Sub
        End If
        m_ProgInit.InitSupportService()

        Call InformationenLaden()
        ' LoadFormOptionen calls LoadProgrammTicker again, but no second timer is created because
        ' the method only creates one while ProgrammTicker is Nothing.
        Call LoadProgrammTicker()

        Call LoadFormOptionen()
    End Sub

    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If m_StartScreen IsNot Nothing Then m_StartScreen.Visible = False
    End Sub

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing the main window ends the whole application, including module windows opened
        ' outside the MDI parent.
        Application.Exit()
    End Sub

    Private Sub mItem_Formularassistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Formularassistent.Click

        ' The form designer gets the local and data paths before it is shown.
        Dim Form As New quatero.Druckengine.frmFormgestaltung
        Dim ProgVars As New quatero.Druckengine.clsProgVars

        ProgVars.LokalerPfad = App.ProgPfad.LokalerPfad
        ProgVars.DatenPfad = App.ProgPfad.DatenPfad

        Form.SetProgVars(ProgVars)

        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Einsatzplaner Then
            ' Only in Einsatzplaner mode is the designer limited to this fixed set of form
            ' numbers; in other modes no filter is set.
            Dim FormularFilter As Integer() = New Integer() {6320, 6330, 6340, 6310, 6510, 6511, 6512, 6810}
            Form.SetFormNummer(FormularFilter, 0, 0)
        End If

        Form.ShowDialog()
    End Sub

    Private Sub mItem_BenutzerBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_BenutzerBearbeiten.Click
        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Einsatzplaner Then
            ' LoadFormOptionen is passed as the callback so that the menus are rebuilt after the
            ' settings are saved; Einsatzplaner mode uses a different settings tree configuration.
            VorgabeApp.OpenVorgabewerte("Allgemein", "Benutzer", False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner)
        Else
            VorgabeApp.OpenVorgabewerte("Allgemein", "Benutzer", False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        End If
    End Sub

    Private Sub mItem_Zugriffsrechte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Zugriffsrechte.Click
        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Einsatzplaner Then
            VorgabeApp.OpenVorgabewerte("Allgemein", "Zugriffsrechte", False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner)
        Else
            VorgabeApp.OpenVorgabewerte("Allgemein", "Zugriffsrechte", False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        End If
    End Sub

    Private Sub mItem_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Einstellungen.Click
        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Einsatzplaner Then
            ' The Business branch and the Else branch make the same call, so only Einsatzplaner
            ' mode differs here.
            VorgabeApp.OpenVorgabewerte("Allgemein", False, False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner)
        ElseIf App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Business Then
            VorgabeApp.OpenVorgabewerte("Allgemein", False, False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        Else
            VorgabeApp.OpenVorgabewerte("Allgemein", False, False, AddressOf LoadFormOptionen, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        End If
    End Sub

    Private Sub mItem_AbfrageWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_AbfrageWizard.Click
        ' Without the AbfrageWizard right, the method returns without opening the query form.
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.AbfrageWizard, True) = False Then Exit Sub
        Dim Form As New Data.SQLQueryAusführen
        m_ModulAufrufe.FormularÖffnen(Form)
    End Sub

    Private Sub mItem_Fernwartung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Fernwartung.Click
        ' ProgrammDateiÖffnen shows a message instead of starting when the executable is missing.
        ProgrammDateiÖffnen(Application.StartupPath & "\NETVIEWERK.EXE")
    End Sub

    Private Sub mItem_Registrierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Registrierung.Click
        Dim RegFrom As New Service.frmRegistrierung
        RegFrom.Show()
    End Sub

    Private Sub mItem_TabellenBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_TabellenBearbeiten.Click
        ' Starts the table editor with the registry company and an init flag as command-line
        ' arguments.
        ProgrammDateiÖffnen(Application.StartupPath & "\Quatero.DataClient.exe", "/firma=" & RegistryStr.RegistryFirma & " /init=true")
    End Sub

    Private Sub mItem_Datenbankstandort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItem_Datenbankstandort.Click
        Dim Dbstandort As New Data.DatenbankStandort
        m_ModulAufrufe.FormularÖffnen(Dbstandort)
    End Sub

    Private Sub mItem_Programmlog_Click(sender As System.Object, e As System.EventArgs) Handles mItem_Programmlog.Click
        Dim Form As New frmProgLogVorschau
        m_ModulAufrufe.FormularÖffnen(Form)
    End Sub

#Region " Menüsteuerung "

    Private Sub btnHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHilfe.Click
        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Einsatzplaner Then
            ' The help file is chosen by program mode.
            ProgrammDateiÖffnen(Application.StartupPath & "\einsatzplaner.chm")
        Else
            ProgrammDateiÖffnen(Application.StartupPath & "\QUATERO.CHM")
        End If
    End Sub

    Private Sub btnHauptmenü_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHauptmenü.Click
        LoadHauptMenü()
    End Sub

    Private Sub btnAbmelden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbmelden.Click
        Abmelden()
    End Sub

#End Region

    ''' <summary>
    ''' Stops workstation registration and asks the user to log in again. If login fails, Yes
    ''' retries through a recursive call and No exits the application. Each level reloads the form
    ''' options as it returns, because rights can differ for the new user.
    ''' </summary>
    Private Sub Abmelden()
        App.ArbeitsplatzRegistrierung.ArbeitsplatzRegistrierungStoppen()
        If ZugriffRecht.BenutzerAnmelden = False Then
            If EvrovanMsgBox.Show("Sie müssen sich anmelden!", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Anmelden", "Beenden", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                Call Abmelden()
            Else
                Application.Exit()
            End If

        End If
        Call LoadFormOptionen()
    End Sub

    ''' <summary>
    ''' Sets which main menu buttons are visible for the current program mode.
    ''' </summary>
    Public Sub InitModulButtons()
        Dim Manager As New HauptmenüVerwaltung
        Manager.SetHauptmenüBottonsVisible(App.ProgrammModus.ProgrammModulModus)
    End Sub

    ''' <summary>
    ''' Starts the file only if it exists; Params defaults to no arguments.
    ''' </summary>
    Private Sub ProgrammDateiÖffnen(ByVal AufrufPfad As String, Optional ByVal Params As String = "")
        If IO.File.Exists(AufrufPfad) Then
            Process.Start(AufrufPfad, Params)
        Else
            MsgBox("Die Datei " & AufrufPfad & " konnte nicht gefunden werden!" & vbCrLf & _
                   "Bitte Setup neu installieren.", MsgBoxStyle.Exclamation, "Achtung")
        End If
    End Sub

    ''' <summary>
    ''' The flags are read first because LoadModulMenü and LoadHauptMenü depend on them.
    ''' App.MdiParent decides whether module windows attach to this form (Me) or float free
    ''' (Nothing).
    ''' </summary>
    Private Sub LoadFormOptionen()

        '--- Neues Fenster
        OpenModulInNewWindow = RegistryBool.GetSetting(RegistrySection.FormMainProgramm, "OpenModulInNewWindow", False)
        LoadKleinesModulMenü = RegistryBool.GetSetting(RegistrySection.FormMainProgramm, "KleinesModulMenü", False)
        If OpenModulInNewWindow Then
            App.MdiParent = Nothing
        Else
            App.MdiParent = Me
        End If

        LoadNavigationsMenü()
        LoadModulMenü()
        LoadHauptMenü()
        LoadProgrammTicker()

        LoadMDIBackground()
    End Sub

    Private Sub LoadNavigationsMenü()
        ' The separator follows the options button so that no separator is left on its own.
        btnOptionenMenue.Visible = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Menü_Vorgabewerte)
        SeperatorOptionen.Visible = btnOptionenMenue.Visible
    End Sub

    ''' <summary>
    ''' Reuses an existing main menu instance and only refreshes its options, so repeated calls
    ''' never create duplicates. In MDI mode a minimised menu is restored and brought to the front.
    ''' </summary>
    Private Sub LoadHauptMenü()
        If OpenModulInNewWindow Then
            btnHauptmenü.Visible = False
            SubFormHolderMain.Visible = True

            If TypeOf SubFormHolderMain.SubForm Is Hauptmenü Then
                Dim Form As Hauptmenü = CType(SubFormHolderMain.SubForm, Hauptmenü)
                Form.LoadFormOptions()
            Else
                SubFormHolderMain.SubForm = New Hauptmenü(m_ModulAufrufe)
            End If
        Else
            btnHauptmenü.Visible = True
            SubFormHolderMain.Visible = False

            ' The MDI child is found by its form Name "Hauptmenü", so this relies on the form
            ' keeping that name.
            Dim Form As Hauptmenü = TryCast(GetMdiChildForm("Hauptmenü"), Hauptmenü)
            If Form IsNot Nothing Then
                Form.LoadFormOptions()
                If Form.WindowState = FormWindowState.Minimized Then Form.WindowState = FormWindowState.Normal
                Form.Activate()
            Else
                Form = New Hauptmenü(m_ModulAufrufe)
                Form.MdiParent = Me
                Form.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Places SubFormHolderMain below the small module strip and then fills the strip's buttons in
    ''' order from the main menu data.
    ''' </summary>
    Private Sub LoadModulMenü()
        Dim Button As ToolStripButton, i As Integer, ButtonDaten As HauptmenüButton

        If OpenModulInNewWindow Then
            If LoadKleinesModulMenü = False Then
                '--- Kleines Menü ausblenden
                If MenüKlein_Module.Visible = True Then
                    MenüKlein_Module.Visible = False

                    ' When the strip is hidden, the holder moves up to where the strip was and
                    ' fills the space down to the status bar.
                    SubFormHolderMain.Top = MenüKlein_Module.Top
                    SubFormHolderMain.Height = StatusBar.Top - MenüGroß.Height
                End If
                ' With separate windows and no small menu, the strip is hidden and its buttons are
                ' not filled.
                Exit Sub
            Else

                SubFormHolderMain.Top = MenüKlein_Module.Top + MenüKlein_Module.Height
                SubFormHolderMain.Height = StatusBar.Top - MenüGroß.Height - MenüKlein_Module.Height

                If MenüKlein_Module.Visible = False Then
                    MenüKlein_Module.Visible = True
                End If
            End If
        Else
            '--- Kleines Menü einblenden
            If MenüKlein_Module.Visible = False Then
                ' The holder is shifted only when the strip changes from hidden to visible.
                ' Shifting on every call would move it down again each time. For example, a strip
                ' 25 pixels high moves the holder down by 25 once and shrinks its height by 25.
                SubFormHolderMain.Top += MenüKlein_Module.Height
                SubFormHolderMain.Height -= MenüKlein_Module.Height

                MenüKlein_Module.Visible = True
            End If

        End If

        Dim Manager As New HauptmenüVerwaltung
        Dim Daten As List(Of HauptmenüButton) = Manager.GetHauptmenüButtons

        ' The n-th ToolStripButton receives the n-th HauptmenüButton entry, and any button beyond
        ' the data is hidden. For example, with 20 entries the 21st and later buttons are hidden.
        For Each item As ToolStripItem In MenüKlein_Module.Items

            Button = TryCast(item, ToolStripButton)

            If Not Button Is Nothing Then
                If i < Daten.Count Then
                    ButtonDaten = Daten(i)
                    Button.Text = ButtonDaten.ButtonText
                    Button.ToolTipText = ButtonDaten.ButtonText
                    Button.Image = App.Bilder.GetButtonImage(ButtonDaten.ButtonImageKey)

                    ' A button shows only when the entry is visible and also enabled in the
                    ' settings.
                    Button.Visible = ButtonDaten.Visible AndAlso ButtonDaten.VisibleEinstellungen
                    ' The entry is stored in Tag so that ToolStripButton_Click can open the right
                    ' module.
                    Button.Tag = ButtonDaten

                    i = i + 1
                Else
                    Button.Visible = False
                End If
            Else
                ' Items that are not buttons are always hidden in the module strip.
                If Not item Is Nothing Then item.Visible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first MDI child with the given Name, or Nothing if none matches.
    ''' </summary>
    Private Function GetMdiChildForm(ByVal FormName As String) As Form
        For Each Form As Form In Me.MdiChildren
            If Not Form Is Nothing Then
                If Form.Name = FormName Then Return Form
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' One handler serves all 32 strip buttons; the module comes from each button's Tag, not from
    ''' which button was clicked.
    ''' </summary>
    Private Sub ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ToolStripButton1.Click, ToolStripButton2.Click, ToolStripButton3.Click, _
        ToolStripButton4.Click, ToolStripButton5.Click, ToolStripButton6.Click, _
        ToolStripButton7.Click, ToolStripButton8.Click, ToolStripButton9.Click, _
        ToolStripButton10.Click, ToolStripButton11.Click, ToolStripButton12.Click, _
        ToolStripButton13.Click, ToolStripButton14.Click, ToolStripButton15.Click, _
        ToolStripButton16.Click, ToolStripButton17.Click, ToolStripButton18.Click, _
        ToolStripButton19.Click, ToolStripButton20.Click, ToolStripButton21.Click, _
        ToolStripButton22.Click, ToolStripButton23.Click, ToolStripButton24.Click, _
        ToolStripButton25.Click, ToolStripButton26.Click, ToolStripButton27.Click, _
        ToolStripButton28.Click, ToolStripButton29.Click, ToolStripButton30.Click, _
        ToolStripButton31.Click, ToolStripButton32.Click

        Dim Button As ToolStripButton = TryCast(sender, ToolStripButton)

        ' Clicks that arrive before m_ModulAufrufe exists are ignored.
        If Button Is Nothing OrElse m_ModulAufrufe Is Nothing Then Exit Sub

        m_ModulAufrufe.OpenModul(CType(Button.Tag, HauptmenüButton))

    End Sub

    Private Sub ProgrammTicker_Tick(ByVal myObject As Object, ByVal myEventArgs As EventArgs)
        ' The timer starts at 1000 ms, so the first tick comes after about one second. Every tick
        ' then sets 10000 ms, so later checks run about every ten seconds.
        Me.ProgrammTicker.Interval = 10000

        '--- Erinnerungen prüfen
        tpConnect.CheckErinnerung()
        ' Both the appointment and the address modules check their reminders on each tick.
        AdrConnect.CheckErinnerung()

        '--- Webserviece starten
        ServiceWorkerProvider.RunServiceWorker("/RunStammdatenExport")

    End Sub

    ''' <summary>
    ''' Follows the registry setting pm_TickerStarten. Switching it on creates and starts one timer
    ''' and shows the label; switching it off stops the timer, hides the label and releases it.
    ''' </summary>
    Private Sub LoadProgrammTicker()
        If RegistryBool.GetSetting(RegistrySection.FormMainProgramm, "pm_TickerStarten", False) Then

            '--- Timer erzeugen
            If Me.ProgrammTicker Is Nothing Then
                Me.ProgrammTicker = New Timer
                AddHandler Me.ProgrammTicker.Tick, AddressOf Me.ProgrammTicker_Tick

                Me.ProgrammTicker.Interval = 1000
                Me.ProgrammTicker.Start()

                lblProgrammTicker.Visible = True
            End If
        Else
            If Me.ProgrammTicker IsNot Nothing Then
                Me.ProgrammTicker.Stop()
                lblProgrammTicker.Visible = False
                Me.ProgrammTicker = Nothing

            End If

        End If
    End Sub

    ''' <summary>
    ''' Compares the program version with the "Version" default value in the database. If the
    ''' program is newer, it offers a database update. If it is older, it asks the user to update
    ''' this workstation and exits on OK; Cancel lets the program continue.
    ''' </summary>
    Private Sub VersionChecken()
        Dim DBVersion As Double = VorgabeDouble.GetVorgabewert("Version")
        Dim ProgrammVersion As Double = App.Globals.ProgrammVersion

        If ProgrammVersion > DBVersion Then
            If EvrovanMsgBox.Show("Programm ist Version " & ProgrammVersion & ". Datenbank ist Version " & DBVersion & "." & vbCrLf & "Datenbank jetzt automatisch aktualisieren?", EvrovanMsgBoxStyle.ButtonYesNo, "Aktualisieren", "Ignorieren", "Datenbank ist älter als der Programmstand") = EvrovanMsgBoxResult.EvrovanYes Then
                Data.DBConnect.UpdateDatenbank()
            End If

        ElseIf ProgrammVersion < DBVersion Then
            If MsgBox("Programm ist Version " & ProgrammVersion & ". Datenbank ist Version " & DBVersion & "." & vbCrLf & _
                      vbCrLf & _
                      "Alle Arbeitsplätze im Netz müssen die selbe Programmversion benutzen. " & vbCrLf & _
                      "Bitte spielen Sie die neue Programmversion auch auf diesem Arbeitsplatz ein. " & vbCrLf & _
                      vbCrLf & _
                      "Quatero wird beendet.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical, "Programmstand ist älter als die Datenbank") = MsgBoxResult.Ok Then

                Application.Exit()
            End If
        End If
    End Sub

    Private Sub LoadMDIBackground()
        For Each ctl As Control In Me.Controls
            Dim MDIClient As MdiClient = TryCast(ctl, MdiClient)
            If MDIClient Is Nothing Then Continue For

            ' The registry value is read as a Win32 colour integer and applied to each MdiClient
            ' among the form's controls.
            MDIClient.BackColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.FormMainProgramm, "ProgrammFarbe", 11250603))
        Next

    End Sub

    ''' <summary>
    ''' Registration is valid when customer information exists with more than zero workstations and
    ''' both the customer number and the key are non-empty. Otherwise the registration dialog is
    ''' shown. Cancel returns False while the re-evaluated condition still fails, and Kunde there is
    ''' the object read before the dialog. Any other result checks again recursively, so the dialog
    ''' repeats until the data is valid or the user cancels.
    ''' </summary>
    Private Function RegistrierungChecken() As Boolean
        Dim Registrierung As New RegistrierungOnline
        Dim Kunde As RegistrierungOnline.RegKunde = Registrierung.GetKundenInformation

        If Kunde Is Nothing OrElse Kunde.Arbeitsplätze <= 0 OrElse UtilString.IsStringLeer(Registrierung.GetVorgabeKdNr) OrElse UtilString.IsStringLeer(Registrierung.GetRegKey) Then
            Dim Form As New Service.frmRegistrierung

            '--- Formular anzeigen. Bei OK wurde die Registrierte Lizenz gespeichert
            If Form.ShowDialog = Windows.Forms.DialogResult.Cancel _
              AndAlso (Kunde Is Nothing OrElse Kunde.Arbeitsplätze <= 0 OrElse UtilString.IsStringLeer(Registrierung.GetVorgabeKdNr) OrElse UtilString.IsStringLeer(Registrierung.GetRegKey)) Then
                Return False
            Else
                Return RegistrierungChecken()
            End If
        Else
            Return True
        End If

    End Function

    Private Sub RegistrierungRückmeldung()
        ' A missing date falls back to 12/31/1899, so the first run always reports. For example, a
        ' date saved five days ago gives 5, which meets the >= 5 condition, so the status is sent
        ' and today is saved.
        Dim LetztesMeldeDatum As Date = UtilDate.NZ(RegistryStr.GetSetting(RegistrySection.FormMainProgramm, "System_LastMeldeDatum"), #12/31/1899#)

        If Fix(DateDiff(DateInterval.Day, LetztesMeldeDatum, Date.Today)) >= 5 Then
            Dim RegService As New RegServiceProvider
            RegService.StatusMelden()
            RegistryStr.SaveSetting(RegistrySection.FormMainProgramm, "System_LastMeldeDatum", Date.Today.ToShortDateString)
        End If
    End Sub

    Private Sub RegistrierungLizenzTitelSetzen()
        Dim Registrierung As New RegistrierungOnline
        Dim Kunde As RegistrierungOnline.RegKunde = Registrierung.GetKundenInformation

        ' Customer information is read again and assumed present because the registration check
        ' succeeded; NZ guards only the name and number.
        Text = Text & " - Lizenziert für " & UtilString.NZ(Kunde.KdName) & ", " & UtilString.NZ(Kunde.KdNr)
    End Sub

    Private Sub InformationenLaden()
        ' Loads the web service information during Load, after the access rights are set.
        Dim Manager As New WebserviceManagerProvider
        Manager.LoadWebServiceInformation()
    End Sub

#End Region

End Class
