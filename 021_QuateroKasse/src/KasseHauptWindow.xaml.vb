' Code-behind for the cash register's main WPF window. In non-web mode the constructor sets up
' program and registry settings, then ensures a clsUiKasseMain data context and starts a
' one-second clock timer. Almost every event handler forwards to that data context through
' late-bound calls, so the methods are found by name at run time. The Loaded handler starts a WCF
' service host and initialises the data context. The Closing handler can refuse to close, or else
' stops the host and clears the shared window reference that Create and Loaded set.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports System.Windows.Threading
Imports System.ComponentModel
Imports System.Windows.Media.Animation
Imports System.IO

Partial Public Class KasseHauptWindow
    Inherits EvrovanWindow

#Region "Attribute"

    ''' <summary>
    ''' Width of column 0 saved by the splitter double-click toggle; 0 means no width is saved and
    ''' the next double-click will shrink the column.
    ''' </summary>
    Private MerkeSplitterPos As Integer = 0
    ''' <summary>
    ''' Shared reference to the live main window: Create fills it lazily, Loaded overwrites it with
    ''' the loaded instance and Closing resets it to Nothing.
    ''' </summary>
    Public Shared CurrentKasseMainWindow As KasseHauptWindow

    Private _CommandLineArgs As String()
    Private _ProgIn As ProgInit
    Private _WindowSaveName As String = "KasseMainWindow"

#End Region

    ''' <summary>
    ''' Service host created in ServerStarten; it stays assigned even when Start fails, so Closing
    ''' still calls Stop on it.
    ''' </summary>
    Private _Server As EvrovanWCFCommunication.Server(Of IKasseService)

    Private Property MyTimer As DispatcherTimer

    ''' <summary>
    ''' Returns the shared instance and constructs a window only when none is stored, so repeated
    ''' calls before Closing yield the same window.
    ''' </summary>
    Public Shared Function Create() As KasseHauptWindow

        If CurrentKasseMainWindow Is Nothing Then
            CurrentKasseMainWindow = New KasseHauptWindow()
        End If

        Return CurrentKasseMainWindow
    End Function

    ''' <summary>
    ''' Runs once a second on the UI thread: forces a garbage collection, shows the current time,
    ''' and in neutral register mode reloads the parked receipts.
    ''' </summary>
    Private Sub MyTimer_Tick()
        System.GC.Collect()

        tbxAktDatum.Text = Now

        ' Schauen ob neu geparkte Belege vorhanden -> Anzeige
        If Me.DataContext IsNot Nothing Then
            If TryCast(Me.DataContext, clsUiKasseMain).KassenModus = clsUiKasseMain.eModus.Neutral Then
                ' Combined with the one-second interval, the parked-receipt reload runs about
                ' every ten seconds, on ticks at seconds 0, 10, 20 and so on.
                If Now.Second Mod 10 = 0 Then
                    If TryCast(Me.DataContext, clsUiKasseMain).objGeparkte IsNot Nothing Then
                        TryCast(Me.DataContext, clsUiKasseMain).objGeparkte.Get_GeparkteBelege()
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Starts the clock timer and hooks the register-number combo box; the constructor calls it
    ''' last, after the data context exists.
    ''' </summary>
    Private Sub TestUhrzeit()
        MyTimer = New DispatcherTimer
        AddHandler MyTimer.Tick, AddressOf MyTimer_Tick
        MyTimer.Interval = New TimeSpan(0, 0, 1)
        MyTimer.Start()

        ' Parameterless handler attached through VB relaxed delegate conversion, which drops the
        ' sender and event arguments.
        AddHandler cboVonKassenNr.cboKasseNr.SelectionChanged, AddressOf cboVonKassenNr_Changed
    End Sub


    Public Sub New()

#Region "Init"
        ' Program, registry and path setup is skipped entirely in web mode; only the UI
        ' initialisation below runs there.
        If Not Quatero.Basis.App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Web Then
            _CommandLineArgs = System.Environment.GetCommandLineArgs()

            _ProgIn = New ProgInit(_CommandLineArgs)


            ' Without a company name from the command line, a fixed default is used, and it is
            ' written both to ProgInit and to the shared registry helper.
            If (_ProgIn.RegistryFirma Is Nothing) Then
                _ProgIn.RegistryFirma = "dordeRel-Buch"
                Quatero.Basis.Registry.RegistryStr.RegistryFirma = "dordeRel-Buch"
            Else
                Quatero.Basis.Registry.RegistryStr.RegistryFirma = _ProgIn.RegistryFirma
            End If

            Quatero.Basis.App.Softwarehaus = 1

            ' Enables visual styles for Windows Forms dialogs that run in this WPF process.
            System.Windows.Forms.Application.EnableVisualStyles()

            _ProgIn.Init()

            ' The local program path is the directory part of the path stored under the
            ' target-directories section of the registry.
            Quatero.Basis.App.ProgPfad.LokalerPfad = Path.GetDirectoryName(RegistryStr.GetSetting(RegistrySection.Zielverzeichnisse, "ProgrammMDE"))

        End If

#End Region


        ' Der InitializeComponent()-Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' XAML may already have set a data context; a new clsUiKasseMain is created only when it
        ' did not.
        If (DataContext Is Nothing) Then
            DataContext = New clsUiKasseMain
        End If

        ' Registers this window in the global settings; any exception is swallowed so that
        ' construction continues.
        Try
            VorgabenVerwalten.globalVorgaben().objKassenFenster = Me

        Catch ex As Exception
        End Try

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        btnNeuerVorgang.Focus()

        TestUhrzeit()

    End Sub


    ''' <summary>
    ''' Forwards match-code text changes to the data context's method of the same name; this call
    ''' and the others below bind late and fail at run time if the member is missing.
    ''' </summary>
    Public Sub tbxMatchCodeAendernTextChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.TextChangedEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).tbxMatchCodeAendernTextChanged(sender, e)
        End If
    End Sub
    Public Sub tbxNachlassTextChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.TextChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Enter/Tab, plus and Escape are forwarded to the data context. Plus and Escape are marked
    ''' handled so the text box does not process them, while minus falls through and is typed as a
    ''' sign.
    ''' </summary>
    Public Sub doNachlass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doNachlass_Key(sender, e)
            End If
        ElseIf e.Key = Key.Add Or e.Key = Key.OemPlus Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doNachlass_Key(sender, e)
            End If
            e.Handled = True

        ElseIf e.Key = Key.Subtract Or e.Key = Key.OemMinus Then
            ' nur Vorzeichen, nichts tun
        ElseIf e.Key = Key.Escape Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doNachlass_Key(sender, e)
            End If
            e.Handled = True

        End If
    End Sub
    Public Sub doImFenster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doF_Tasten_Form(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Handled is set before forwarding so that Enter or Tab neither inserts text nor moves focus
    ''' away.
    ''' </summary>
    Public Sub doMatchCodeAendern_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
            e.Handled = True
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doMatchCodeAendern(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the search field gains focus and positions exist, the receipt total display is
    ''' refreshed.
    ''' </summary>
    Private Sub doSuchBegriff_GotFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        If Me.DataContext.PositionenVorhanden Then
            Me.DataContext.objPositionen.AnzeigeBelegSummeAktualisieren()
        End If


    End Sub


    Private Sub doInitialien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Enter Or e.Key = Key.Tab Then
        End If

    End Sub

    ''' <summary>
    ''' Enter/Tab and the plus/minus keys first copy the search text into SuchBegriff, with NZ
    ''' substituting an empty string, and then forward. F9/F10 are forwarded and marked handled. F10
    ''' is also checked as SystemKey because WPF reports it as a system key. Every other key is
    ''' forwarded without copying the text.
    ''' </summary>
    Public Sub doSuchBegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)


        If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Suchbegriff KeyDown " & CType(e.Key, Integer).ToString, ProgLog.Wichtigkeit.unkritisch)

        If e.Key = Key.Enter Or e.Key = Key.Tab Then

            If Not Me.DataContext Is Nothing Then
                Me.DataContext.SuchBegriff = UtilString.NZ(tbxSuchBegriff.Text, "")
            End If
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doSuchBegriff_KeyDown(sender, e)
            End If


        ElseIf e.Key = Key.Add Or e.Key = Key.Subtract Or e.Key = Key.OemPlus Or e.Key = Key.OemMinus Then

            If Not Me.DataContext Is Nothing Then
                Me.DataContext.SuchBegriff = UtilString.NZ(tbxSuchBegriff.Text, "")
            End If
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doSuchBegriff_KeyDown(sender, e)
            End If


        ElseIf e.Key = Key.F10 Or e.Key = Key.F9 Or e.SystemKey = Key.F10 Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).doSuchBegriff_KeyDown(sender, e)
            End If
            e.Handled = True
        ElseIf Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doSuchBegriff_KeyDown(sender, e)
        End If


    End Sub

    ''' <summary>
    ''' Page and arrow keys are also forwarded on key release, through the same KeyDown method of
    ''' the data context.
    ''' </summary>
    Private Sub doSuchbegriff_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        Select Case e.Key
            Case Key.PageDown, Key.PageUp, Key.Up, Key.Down
                If Not Me.DataContext Is Nothing Then
                    CType(Me.DataContext, Object).doSuchBegriff_KeyDown(sender, e)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Books the found invoice only when the double-click hit a TextBlock or Grid, compared by full
    ''' type name, so clicks on other elements such as scroll bars are ignored.
    ''' </summary>
    Public Sub doRechnungSchnell_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If e.OriginalSource.GetType().ToString() = "System.Windows.Controls.TextBlock" Or e.OriginalSource.GetType().ToString() = "System.Windows.Controls.Grid" Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).objRechnungGefunden.RechnungInKassenVorgangBuchen()
            End If
        End If
    End Sub

    Public Sub doRechnungSchnell_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doRechnungSchnell_MouseClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same hit test as the invoice double-click, here booking the found delivery note into the
    ''' current register transaction.
    ''' </summary>
    Public Sub doLieferscheinSchnell_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If e.OriginalSource.GetType().ToString() = "System.Windows.Controls.TextBlock" Or e.OriginalSource.GetType().ToString() = "System.Windows.Controls.Grid" Then
            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).objLieferscheinGefunden.LieferscheinInKassenVorgangBuchen()
            End If
        End If
    End Sub
    Public Sub doLieferscheinSchnell_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doLieferscheinSchnell_MouseClick(sender, e)
        End If
    End Sub


    Public Sub doArtikelSchnell_MouseDouble(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doArtikelSchnell_MouseDouble(sender, e)
        End If
    End Sub

    Public Sub doArtikelSchnell_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)

        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doArtikelSchnell_MouseClick(sender, e)
        End If

    End Sub


    Private Sub doGeparkteBelege_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not Me.DataContext Is Nothing Then
            CType(Me.DataContext, Object).doGeparkteBelege_MouseDoubleClick(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Cancels closing while a receipt is open. Otherwise, when receipts have no closing run,
    ''' answering Yes shows a hint and cancels. Answering No goes on to stop the service host and
    ''' clear the shared window reference.
    ''' </summary>
    Private Sub KasseHauptWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Bei neuem Vorgang
        If Me.DataContext.DarfGeschlossenWerden = False Then

            EvrovanMsgBox.Show("Sie haben aktuell einen Beleg offen - Schließen nicht möglich")

            e.Cancel = True

        Else
            ' Prüfen ob Belege ohne Abschluss vorhanden
            If Me.DataContext.objBelegeDaten.BelegeOhneAbschlussVorhanden Then
                If EvrovanMsgBox.Show("Es sind noch Belege ohne Abschluss im System", EvrovanMsgBoxStyle.ButtonYesNo, "Kassenabschluss durchführen", "Ohne Abschluss beenden", "Kassenabschluss") = EvrovanMsgBoxResult.EvrovanYes Then

                    EvrovanMsgBox.Show("Bitte klicken Sie für den Abschluss in der Menüzeile auf ENDE - Kassenabschluss", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "Abschluss durchführen")

                    e.Cancel = True

                    Exit Sub

                End If


            End If

            If _Server IsNot Nothing Then

                If _Server.Stop Then
                    Debug.Print($"EvrovanWCFCommunication.Server stopped '{_Server.CurrentUri.ToString}{_Server.ServiceName}'")
                End If

            End If

            CurrentKasseMainWindow = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Hosts IKasseService under the name KasseMainService with MainServiceProvider as
    ''' implementation; a failed start is only reported to the debug output.
    ''' </summary>
    Private Sub ServerStarten()

        _Server = New EvrovanWCFCommunication.Server(Of IKasseService)("KasseMainService", GetType(MainServiceProvider))

        If _Server.Start Then
            Debug.Print($"EvrovanWCFCommunication.Server running on '{_Server.CurrentUri.ToString}{_Server.ServiceName}'")
        Else
            Debug.Print("Server konnte nicht gestartet werden")
        End If
    End Sub

    ''' <summary>
    ''' Starts the service host before initialising the data context, then sets both column-0 width
    ''' properties of the data context to the star value "720*".
    ''' </summary>
    Private Sub KasseHauptWindow_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

        ServerStarten()

        Me.DataContext.Init()

        CurrentKasseMainWindow = Me

        If Not Me.DataContext Is Nothing Then
            Me.DataContext.MerkeBreiteSpalteNull = "720*"
            Me.DataContext.SpalteNull = "720*"
        End If


    End Sub

#Region "SplitterAlle"

    ''' <summary>
    ''' Toggles the width of column 0. For example, if its actual width is 812.4, then 812 is stored
    ''' and the column is set to 500 px. The next double-click restores 812 px and resets the stored
    ''' value to 0.
    ''' </summary>
    Private Sub GridSplitter_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)

        If MerkeSplitterPos = 0 Then
            MerkeSplitterPos = mainGrid.ColumnDefinitions.Item(0).ActualWidth
            mainGrid.ColumnDefinitions.Item(0).Width = New System.Windows.GridLength(500, System.Windows.GridUnitType.Pixel)
        Else
            mainGrid.ColumnDefinitions.Item(0).Width = New System.Windows.GridLength(MerkeSplitterPos, System.Windows.GridUnitType.Pixel)
            MerkeSplitterPos = 0
        End If

    End Sub

    ''' <summary>
    ''' Swallows Enter and Space when the setting forbids starting a transaction with Enter. Keys
    ''' whose Key value lies in 35–69 or 75–83 are optionally logged and forwarded so they start a
    ''' transaction.
    ''' </summary>
    Private Sub btnNeuerVorgang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)

        If (e.Key = Key.Enter Or e.Key = Key.Space) AndAlso Not VorgabenVerwalten.globalVorgaben.VorgangMitEnterStarten Then
            e.Handled = True
        ElseIf (e.Key >= 35 And e.Key <= 43) Or (e.Key >= 75 And e.Key <= 83) Or (e.Key >= 44 And e.Key <= 69) Then

            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kassenvorgang start KeyCode: " & e.Key, ProgLog.Wichtigkeit.unkritisch)

            If Not Me.DataContext Is Nothing Then
                CType(Me.DataContext, Object).btnNeuerVorgang_KeyDown(sender, e)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Marking the preview event handled keeps the button from ever seeing the click, so the mouse
    ''' cannot start a transaction while the Enter setting is off.
    ''' </summary>
    Private Sub btnNeuerVorgang_PreviewMouseLeftButtonDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        If Not VorgabenVerwalten.globalVorgaben.VorgangMitEnterStarten Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selecting a register number other than this terminal's configured number triggers the
    ''' closing check for that register's receipts; the own number does nothing.
    ''' </summary>
    Private Sub cboVonKassenNr_Changed()

        If Not Me.DataContext Is Nothing Then
            If CType(Me.DataContext, clsUiKasseMain).KassenNr = VorgabenVerwalten.globalVorgaben.TerminalNummer Then
                ' passt
            Else
                CType(Me.DataContext, clsUiKasseMain).AbschlussBelegeChecken("", False)

            End If
        End If

    End Sub  'cboVonKassenNr_Changed
#End Region

End Class
