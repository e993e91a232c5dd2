' View model for a settings screen that switches program modules between an old and a new version,
' each held as an Integer selection where -1 means the new version is active (GalrivikV2Active,
' for example, is True only for -1) and 0 means it is off. A selection becomes -1 (or 0 for the
' inventory module) only after the setter's confirmation dialog, dependency check or migration
' succeeds. When the user cancels or a step fails, the setter exits before storing the value and
' queues a re-notification on the WPF dispatcher so the bound control shows the old value again.
' While Loading is True, most of these side effects are skipped, so the stored settings can be
' pushed into the properties without prompting. The commands open fixed help videos and create a
' desktop link, and UpdateKasseTables prepares the database before the new Kasse module is
' switched on.
Option Strict On
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank.SQLConnect
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Logging
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen

Public Class ModulversionViewModel
    Inherits ViewModelNotifyPropertyChanged


    ''' <summary>
    ''' Starts True so that setting the initial values does not run the activation prompts,
    ''' migrations or database updates in the setters below; they only run once Loading has been set
    ''' to False. The inventory setter's DiverseListen rule is the exception, because it is not
    ''' gated by this flag.
    ''' </summary>
    Public Property Loading As Boolean = True

#Region "Commands"
    ''' <summary>
    ''' Backing field for the lazily created command; it stays Nothing until the getter first runs
    ''' outside the designer.
    ''' </summary>
    Private _CmdCreateDesktopLink As UiDelegateCommand
    Public ReadOnly Property CmdCreateDesktopLink As ICommand
        Get
            ' In the XAML designer the getter returns Nothing, so no command is created and
            ' nothing can be started from the design surface.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdCreateDesktopLink Is Nothing Then
                ' The command parameter p is ignored. The same GenerateDesktopLink prompt runs
                ' after a successful GALRIVIK activation, so this command can create the link
                ' again without switching the module.
                _CmdCreateDesktopLink = New UiDelegateCommand(Sub(p) GenerateDesktopLink())
            End If
            Return _CmdCreateDesktopLink
        End Get
    End Property

    ''' <summary>
    ''' This command and the four after it follow the same pattern: the command is built once on
    ''' first access and then reused, and executing it passes a fixed web address to Process.Start,
    ''' which opens it with the shell's default handler.
    ''' </summary>
    Private _CmdOpenElsVideo As UiDelegateCommand
    Public ReadOnly Property CmdOpenElsVideo As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdOpenElsVideo Is Nothing Then
                _CmdOpenElsVideo = New UiDelegateCommand(Sub()
                                                             Process.Start("https://www.youtube.com/watch?v=aAa2-vJaiEU")
                                                         End Sub)
            End If
            Return _CmdOpenElsVideo
        End Get
    End Property

    ''' <summary>
    ''' Same lazy, designer-guarded pattern as the video command above, with its own fixed address.
    ''' </summary>
    Private _CmdOpenBestellungVideo As UiDelegateCommand
    Public ReadOnly Property CmdOpenBestellungVideo As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdOpenBestellungVideo Is Nothing Then
                _CmdOpenBestellungVideo = New UiDelegateCommand(Sub()
                                                                    Process.Start("https://youtu.be/YNPClg6-cvs")
                                                                End Sub)
            End If
            Return _CmdOpenBestellungVideo
        End Get
    End Property

    Private _CmdOpenRechnungVideo As UiDelegateCommand
    Public ReadOnly Property CmdOpenRechnungVideo As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdOpenRechnungVideo Is Nothing Then
                _CmdOpenRechnungVideo = New UiDelegateCommand(Sub()
                                                                  Process.Start("https://www.youtube.com/watch?v=sIuvm4nXX-4&t=1s")
                                                              End Sub)
            End If
            Return _CmdOpenRechnungVideo
        End Get
    End Property

    Private _CmdOpenReservierungVideo As UiDelegateCommand
    Public ReadOnly Property CmdOpenReservierungVideo As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdOpenReservierungVideo Is Nothing Then
                _CmdOpenReservierungVideo = New UiDelegateCommand(Sub()
                                                                      Process.Start("https://www.youtube.com/watch?v=_pIyLdTIEmI&t=3s")
                                                                  End Sub)
            End If
            Return _CmdOpenReservierungVideo
        End Get
    End Property

    ''' <summary>
    ''' Last of the video commands; like the others, it has no error handling around Process.Start.
    ''' </summary>
    Private _CmdOpenDispoVideo As UiDelegateCommand
    Public ReadOnly Property CmdOpenDispoVideo As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdOpenDispoVideo Is Nothing Then
                _CmdOpenDispoVideo = New UiDelegateCommand(Sub()
                                                               Process.Start("https://www.youtube.com/watch?v=6nFdKm0wG_g")
                                                           End Sub)
            End If
            Return _CmdOpenDispoVideo
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Only a change to -1 triggers work: outside Loading, the database is prepared first, and the
    ''' value is stored only if UpdateKasseTables returns True. Any other value, including the
    ''' switch back to 0, is stored without a check.
    ''' </summary>
    Public Property SelectedValueKasse As Integer
        Get
            Return _SelectedValueKasse
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueKasse, value) Then
                Select Case value
                    Case -1
                        'Nicht beim laden vom View
                        If Not Loading Then
                            ' UpdateKasseTables returns False when the user declines its yes/no
                            ' prompt. In that case no database statement has run, and the
                            ' selection must fall back to the previous value.
                            If Not UpdateKasseTables() Then
                                'Letzter NOCHMAL als Getter "überschrieben
                                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                              ' Queued with BeginInvoke so it runs after the
                                                                                              ' current binding write has finished. It sets the
                                                                                              ' field to its own unchanged value, which lets the
                                                                                              ' control read the old selection back through the
                                                                                              ' getter.
                                                                                              SetAndNotify(_SelectedValueKasse, _SelectedValueKasse, Function() SelectedValueKasse)
                                                                                          End Sub)
                                ' Leaving here skips the SetAndNotify below, so
                                ' _SelectedValueKasse keeps the value it had before the user's
                                ' change.
                                Exit Property
                            End If
                        End If

                End Select
                ' Reached when the value is not -1, when Loading is still True, or when the Kasse
                ' tables were updated successfully.
                SetAndNotify(_SelectedValueKasse, value, Function() SelectedValueKasse)
            End If
        End Set
    End Property
    Private _SelectedValueKasse As Integer

    ''' <summary>
    ''' Switching back to 0 outside Loading is blocked once more than one inventory exists. Any
    ''' nonzero value forces the new DiverseListen module on, because the new inventory requires it.
    ''' </summary>
    Public Property SelectedValueInventur As Integer
        Get
            Return _SelectedValueInventur
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueInventur, value) Then
                If Not Loading And value = 0 Then
                    'Abort, neue Inventur wurde schon durchgeführt
                    Dim dt = GetData("SELECT COUNT(InventurID) FROM Artikel_InventurBestand GROUP BY InventurID", False)
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 1 Then
                        EvrovanWpfMsgBox.ShowSimple($"Sie haben bereits eine Inventur in Version 2 gestartet/abgeschlossen.{vbNewLine}Zurückstellen auf das alte Inventurmodul ist nicht mehr möglich.", "Kompatibilitätsproblem", "OK")
                        System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                      SetAndNotify(_SelectedValueInventur, _SelectedValueInventur, Function() SelectedValueInventur)
                                                                                  End Sub)
                        ' Instead of leaving through Exit Property, this branch overwrites the
                        ' requested 0 with -1, so the SetAndNotify below stores -1 and the new
                        ' inventory stays selected.
                        value = -1
                    End If
                ElseIf value <> 0 Then
                    ' This branch is not gated by Loading. If a nonzero inventory value arrives
                    ' while SelectedValueDiverseListen is still 0, the message is shown and the
                    ' list module is switched on even during initial loading.
                    If SelectedValueDiverseListen = 0 Then
                        EvrovanWpfMsgBox.ShowSimple($"Die neuen Diversen Listen wurden aktiviert, da diese für die neue Inventur vorausgesetzt werden.", "Diverse Listen", "OK")
                        ' Assigned through the property, not the field, so the DiverseListen
                        ' binding is notified as well.
                        SelectedValueDiverseListen = -1
                    End If
                End If
                SetAndNotify(_SelectedValueInventur, value, Function() SelectedValueInventur)
            End If
        End Set
    End Property
    Private _SelectedValueInventur As Integer

    ''' <summary>
    ''' Plain setter with no side effects; the Equals check skips writes that would not change the
    ''' value.
    ''' </summary>
    Public Property SelectedValueRechnung As Integer
        Get
            Return _SelectedValueRechnung
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueRechnung, value) Then
                SetAndNotify(_SelectedValueRechnung, value, Function() SelectedValueRechnung)
            End If
        End Set
    End Property
    Private _SelectedValueRechnung As Integer

    Public Property SelectedValueDiverseListen As Integer
        Get
            Return _SelectedValueDiverseListen
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueDiverseListen, value) Then
                SetAndNotify(_SelectedValueDiverseListen, value, Function() SelectedValueDiverseListen)
            End If
        End Set
    End Property
    Private _SelectedValueDiverseListen As Integer

    Public Property SelectedValueReservierung As Integer
        Get
            Return _SelectedValueReservierung
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueReservierung, value) Then
                SetAndNotify(_SelectedValueReservierung, value, Function() SelectedValueReservierung)
            End If
        End Set
    End Property
    Private _SelectedValueReservierung As Integer

    Public Property SelectedValueBestellbuch As Integer
        Get
            Return _SelectedValueBestellbuch
        End Get
        Set(value As Integer)
            ' Switching to -1 outside Loading needs two confirmations: first, if ELS V2 is off, a
            ' prompt to enable it, and then the beta warning. Declining either one restores the
            ' previous selection.
            If Not Equals(Me._SelectedValueBestellbuch, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            ' The ELS prompt only appears while SelectedValueELSV2 is exactly 0;
                            ' any other value counts as already active.
                            If SelectedValueELSV2 = 0 Then
                                Dim ergebnis = EvrovanWpfMsgBox.Show("Vorgaben", "Bestellbuch V2", "Achtung: Die Das Bestellbuch 2.0 funktioniert nur wenn auch ELS V2 aktiv ist. Soll ELS V2 ebenfalls aktiviert werden?",
                                                                 "Bestellbuch 2.0", "ELS 2.0 aktivieren", "Abbrechen",
                                                                 EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2)

                                ' Only EvrovanNo cancels; any other result of the dialog goes on
                                ' to enable ELS V2.
                                If ergebnis = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                                    System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                                  SetAndNotify(_SelectedValueBestellbuch, _SelectedValueBestellbuch, Function() SelectedValueBestellbuch)
                                                                                              End Sub)
                                    Exit Property
                                Else
                                    ' Set through the property so its binding updates. This change
                                    ' is not undone if the beta prompt below is then declined, so
                                    ' ELS V2 stays on in that case.
                                    SelectedValueELSV2 = -1
                                End If
                            End If

                            Dim result = EvrovanWpfMsgBox.Show("Vorgaben", "Bestellbuch V2", "Achtung: Die Das Bestellbuch 2.0 befindet sich aktuell im Teststadium (BETA). Wirklich fortfahren",
                                                                           "Bestellbuch 2.0", "Bestellbuch 2.0 aktivieren", "Abbrechen",
                                                                           EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2)

                            ' Declining here restores the previous Bestellbuch selection in the
                            ' same way as the ELS branch above.
                            If result = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                              SetAndNotify(_SelectedValueBestellbuch, _SelectedValueBestellbuch, Function() SelectedValueBestellbuch)
                                                                                          End Sub)
                                Exit Property
                            End If
                        End If
                End Select
                SetAndNotify(_SelectedValueBestellbuch, value, Function() SelectedValueBestellbuch)
            End If
        End Set
    End Property
    Private _SelectedValueBestellbuch As Integer
    ''' <summary>
    ''' Has no checks of its own. Besides the binding, the Bestellbuch setter writes it when the
    ''' user agrees to enable ELS V2.
    ''' </summary>
    Public Property SelectedValueELSV2 As Integer
        Get
            Return _SelectedValueELSV2
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueELSV2, value) Then
                SetAndNotify(_SelectedValueELSV2, value, Function() SelectedValueELSV2)
            End If
        End Set
    End Property
    Private _SelectedValueELSV2 As Integer

    ''' <summary>
    ''' Outside Loading, switching to -1 requires confirming a beta warning; switching back to 0 is
    ''' never questioned.
    ''' </summary>
    Public Property SelectedValueStatistik As Integer
        Get
            Return _SelectedValueStatistik
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueStatistik, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            Dim result = EvrovanWpfMsgBox.Show("Vorgaben", "Statistik V2", "Achtung: Die Statistik 2.0 befindet sich aktuell im Teststadium (BETA). Wirklich fortfahren",
                               "Statistik 2.0", "Statistik 2.0 aktivieren", "Abbrechen",
                               EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2)
                            ' An EvrovanNo answer keeps the old selection through the queued
                            ' re-notification and leaves before the field is written.
                            If result = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                              SetAndNotify(_SelectedValueStatistik, _SelectedValueStatistik, Function() SelectedValueStatistik)
                                                                                          End Sub)
                                Exit Property
                            End If

                        End If
                End Select
                SetAndNotify(_SelectedValueStatistik, value, Function() SelectedValueStatistik)
            End If
        End Set
    End Property
    Private _SelectedValueStatistik As Integer

    ''' <summary>
    ''' Same confirmation pattern as Statistik: only the switch to -1 outside Loading asks first,
    ''' and an EvrovanNo answer keeps the old value.
    ''' </summary>
    Public Property SelectedValueSWE As Integer
        Get
            Return _SelectedValueSWE
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueSWE, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            Dim result = EvrovanWpfMsgBox.Show("Vorgaben", "SWE V2", "Achtung: Der Schnellwareneingang 2.0 befindet sich aktuell in einer 'So wird er sein' Ansichtsversion. Wirklich fortfahren",
                               "SWE 2.0", "SWE 2.0 aktivieren", "Abbrechen",
                               EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2)
                            If result = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                              SetAndNotify(_SelectedValueSWE, _SelectedValueSWE, Function() SelectedValueSWE)
                                                                                          End Sub)
                                Exit Property
                            End If
                        End If
                End Select
                SetAndNotify(_SelectedValueSWE, value, Function() SelectedValueSWE)
            End If
        End Set
    End Property
    Private _SelectedValueSWE As Integer

    Public Property SelectedValueBestellbuchÜbersicht As Integer
        Get
            Return _SelectedValueBestellbuchÜbersicht
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueBestellbuchÜbersicht, value) Then
                SetAndNotify(_SelectedValueBestellbuchÜbersicht, value, Function() SelectedValueBestellbuchÜbersicht)
            End If
        End Set
    End Property
    Private _SelectedValueBestellbuchÜbersicht As Integer

    ''' <summary>
    ''' Enabling the customer notifications outside Loading also stores False for the setting
    ''' Reservierung_MailvorSendenBearbeiten. Turning them off again does not restore that setting.
    ''' </summary>
    Public Property SelectedValueKundenbenachrichtigungen As Integer
        Get
            Return _SelectedValueKundenbenachrichtigungen
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueKundenbenachrichtigungen, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            If value <> 0 Then
                                VorgabeBool.SaveVorgabewert("Reservierung_MailvorSendenBearbeiten", False)
                            End If
                        End If
                End Select
                SetAndNotify(_SelectedValueKundenbenachrichtigungen, value, Function() SelectedValueKundenbenachrichtigungen)
            End If
        End Set
    End Property
    Private _SelectedValueKundenbenachrichtigungen As Integer

    Public Property SelectedValueDispositionshilfe As Integer
        Get
            Return _SelectedValueDispositionshilfe
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueDispositionshilfe, value) Then
                SetAndNotify(_SelectedValueDispositionshilfe, value, Function() SelectedValueDispositionshilfe)
            End If
        End Set
    End Property
    Private _SelectedValueDispositionshilfe As Integer

    Public Property SelectedValueBestellstapel As Integer
        Get
            Return _SelectedValueBestellstapel
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueBestellstapel, value) Then
                SetAndNotify(_SelectedValueBestellstapel, value, Function() SelectedValueBestellstapel)
            End If
        End Set
    End Property
    Private _SelectedValueBestellstapel As Integer

    Public Property SelectedValueAbholfachpflege As Integer
        Get
            Return _SelectedValueAbholfachpflege
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueAbholfachpflege, value) Then
                SetAndNotify(_SelectedValueAbholfachpflege, value, Function() SelectedValueAbholfachpflege)
            End If
        End Set
    End Property
    Private _SelectedValueAbholfachpflege As Integer

    ''' <summary>
    ''' Outside Loading, switching to -1 migrates the existing standalone installation into this
    ''' program before the value is stored. Every failure path shows a message, re-notifies the old
    ''' value and leaves without storing.
    ''' </summary>
    Public Property SelectedValueGalrivikV2 As Integer
        Get
            Return _SelectedValueGalrivikV2
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueGalrivikV2, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            'Pfad in Settings laden und 
                            Const GalrivikActiveExeName As String = "GALRIVIK.exe"
                            ' The standalone start path comes from the registry with an empty
                            ' default; if it is empty, the migration cannot start and the else
                            ' branch at the end asks the user to run the old version once first.
                            Dim standAlonePath = RegistryStr.GetSetting(RegistrySection.LibrasBasics, "GalrivikActiveStartupPath", "")
                            If Not IsStringLeer(standAlonePath) Then
                                Dim quellegalrivikStandalone = IO.Path.Combine(standAlonePath, GalrivikActiveExeName)

                                ' The folder alone is not enough: the executable must exist inside
                                ' it, otherwise the selection is refused before anything is
                                ' migrated.
                                If IO.File.Exists(quellegalrivikStandalone) Then
                                    'Vorgaben ins Libras kopieren mit LibrasNeustart

                                    Dim wartefenster As New EvrovanWarteFenster
                                    ' The wait window is opened asynchronously so it can be shown
                                    ' during the blocking migration call that follows; both the
                                    ' success path and the failure path close it again.
                                    wartefenster.StartAsync(EvrovanWarteFensterAnimationen.Warte, "GALRIVIK Daten werden migriert. Bitte warten...")
                                    ' The migration result is checked through its ok flag, and its
                                    ' Message is shown to the user when the migration fails.
                                    Dim ergebnisErstellung = LiBraSUpdateHandler.MigrateGalrivikV2FromStandaloneToLibras(standAlonePath)
                                    If Not ergebnisErstellung.ok Then
                                        EvrovanWpfMsgBox.ShowSimple($"Fehler beim Migrieren der GALRIVIK Einstellungen{vbNewLine}Grund: {ergebnisErstellung.Message}", "Migrationsfehler", "OK")
                                        System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                                      SetAndNotify(_SelectedValueGalrivikV2, _SelectedValueGalrivikV2, Function() SelectedValueGalrivikV2)
                                                                                                      ' The extra Notify raises the change for
                                                                                                      ' SelectedValueGalrivikV2 a second time for the
                                                                                                      ' control.
                                                                                                      Notify(Function() SelectedValueGalrivikV2)
                                                                                                  End Sub)
                                        ' Closed before leaving, because Exit Property skips the
                                        ' CloseAsync call on the success path.
                                        wartefenster.CloseAsync()
                                        Exit Property
                                    END If
                                    wartefenster.CloseAsync()
                                Else
                                    ' The message shows the full combined path that was checked,
                                    ' so the user can see which file was expected.
                                    EvrovanWpfMsgBox.ShowSimple($"Die {GalrivikActiveExeName} aus dem ermittelten Startpfad {quellegalrivikStandalone} existiert nicht. Bitte informieren sie den DORDEREL Support", "", "OK")
                                    System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                                  SetAndNotify(_SelectedValueGalrivikV2, _SelectedValueGalrivikV2, Function() SelectedValueGalrivikV2)
                                                                                                  Notify(Function() SelectedValueGalrivikV2)
                                                                                              End Sub)
                                    Exit Property
                                End If

                            Else
                                ' Reached when the registry held no start path; the selection
                                ' stays at its previous value.
                                EvrovanWpfMsgBox.ShowSimple("ACHTUNG: Umstellung nicht erfolgreich. Bitte die alte GALRIVIK Version aktualisieren, GALRIVIK einmal starten, wieder schließen und die Umstellung wiederholen", "", "OK")
                                System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                                              SetAndNotify(_SelectedValueGalrivikV2, _SelectedValueGalrivikV2, Function() SelectedValueGalrivikV2)
                                                                                              Notify(Function() SelectedValueGalrivikV2)
                                                                                          End Sub)
                                Exit Property
                            End If
                            ' Runs only after a successful migration. The user can still refuse
                            ' the link in the prompt, and the activation goes ahead either way.
                            GenerateDesktopLink()
                            EvrovanWpfMsgBox.ShowSimple("GALRIVIK 2.0 wurde aktiviert. Sollte GALRIVIK ohne hinterlegte Datenbanken starten, wenden Sie sich bitte an den DORDEREL Support.", "", "OK")
                        End If
                End Select
                ' Stored only after the whole migration sequence has succeeded, or directly for
                ' any value other than -1 or while Loading is True.
                SetAndNotify(_SelectedValueGalrivikV2, value, Function() SelectedValueGalrivikV2)
            End If
            ' This sits outside the Equals check, so GalrivikV2Active is re-announced on every set,
            ' even with an unchanged value. The Exit Property paths skip it, but they also leave
            ' the field and therefore GalrivikV2Active unchanged.
            Notify(Function() GalrivikV2Active)
        End Set
    End Property
    Private _SelectedValueGalrivikV2 As Integer
    ''' <summary>
    ''' Asks first, and only btn1 creates the link. CmdCreateDesktopLink also calls this, so the
    ''' link can be recreated without switching GALRIVIK again.
    ''' </summary>
    Private Sub GenerateDesktopLink()
        ' ShowSimple is called with two button captions; only the first one, which maps to
        ' EvrovanYes, creates the link.
        Dim result = EvrovanWpfMsgBox.ShowSimple("Soll eins Desktopverknüpfung erstellt werden?", "GALRIVIK V2 Desktopverknüfung",
                                           "Verknüpfung auf Desktop erstellen", "Keine Verknüpfung erzeugen")
        If result = MsgBoxModel.EvrovanMsgBoxResult.EvrovanYes Then
            ' The True argument is passed unchanged to
            ' LiBraSUpdateHandler.GenerateGALRIVIKDesktopLink.
            LiBraSUpdateHandler.GenerateGALRIVIKDesktopLink(True)
        End If
    End Sub
    ''' <summary>
    ''' Derived from SelectedValueGalrivikV2; the setter raises its notification.
    ''' </summary>
    Public ReadOnly Property GalrivikV2Active As Boolean
        Get
            ' True only for -1. The value 0 and any other number count as inactive.
            If _SelectedValueGalrivikV2 = -1 Then Return True
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Plain setter without activation logic, like the other pass-through module switches.
    ''' </summary>
    Public Property SelectedValueBuechertisch As Integer
        Get
            Return _SelectedValueBuechertisch
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueBuechertisch, value) Then
                SetAndNotify(_SelectedValueBuechertisch, value, Function() SelectedValueBuechertisch)
            End If
        End Set
    End Property
    Private _SelectedValueBuechertisch As Integer

    ''' <summary>
    ''' Outside Loading, switching to -1 turns on the price reference download in the registry and
    ''' warns when no FTP user is set. The warning does not stop the activation.
    ''' </summary>
    Public Property SelectedValuePreisreferenzfeed As Integer
        Get
            Return _SelectedValuePreisreferenzfeed
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValuePreisreferenzfeed, value) Then
                Select Case value
                    Case -1
                        If Not Loading Then
                            Dim downloadaktiv = RegistryBool.GetSetting(RegistrySection.LibrasBasics, "VLBPreisReferenz_DownloadAktiv", False)
                            ' Saved only when the flag is not already set, so an existing True is
                            ' left untouched.
                            If Not downloadaktiv Then RegistryBool.SaveSetting(RegistrySection.LibrasBasics, "VLBPreisReferenz_DownloadAktiv", True)

                            Dim FTPUser = VorgabeStr.GetVorgabewert("VLBPreisreferenz_FTPBenutzer", "")
                            ' An empty user or the fixed filler value both count as missing
                            ' credentials. The message is informational only, and the value is
                            ' stored below in any case.
                            If IsStringLeer(FTPUser) Or FTPUser = "XXXXX" Then
                                EvrovanWpfMsgBox.ShowSimple($"Achtung: Es wurden noch keine Zugangsdaten eingetragen unter{vbNewLine}""Modem.Best -> BAG/IBU Einstellungen-> GelebeSeiten / Preisreferenz"".{vbNewLine}{vbNewLine}Bitte Zugangsdaten eintragen, andernfalls kann der Preisreferenzfeed nicht funktionieren.", "Preisreferenzfeed 2.0", "OK")
                            End If
                        End If
                End Select
                SetAndNotify(_SelectedValuePreisreferenzfeed, value, Function() SelectedValuePreisreferenzfeed)
            End If
        End Set
    End Property
    Private _SelectedValuePreisreferenzfeed As Integer

    Public Property SelectedValueDispositionseingrenzung As Integer
        Get
            Return _SelectedValueDispositionseingrenzung
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueDispositionseingrenzung, value) Then
                SetAndNotify(_SelectedValueDispositionseingrenzung, value, Function() SelectedValueDispositionseingrenzung)
            End If
        End Set
    End Property
    Private _SelectedValueDispositionseingrenzung As Integer

    ''' <summary>
    ''' Same pass-through pattern as the other plain module switches.
    ''' </summary>
    Public Property SelectedValueVerweildauerLagerartikel As Integer
        Get
            Return _SelectedValueVerweildauerLagerartikel
        End Get
        Set(value As Integer)
            If Not Equals(Me._SelectedValueVerweildauerLagerartikel, value) Then
                SetAndNotify(_SelectedValueVerweildauerLagerartikel, value, Function() SelectedValueVerweildauerLagerartikel)
            End If
            _SelectedValueVerweildauerLagerartikel = value
        End Set
    End Property
    Private _SelectedValueVerweildauerLagerartikel As Integer

    ''' <summary>
    ''' Returns False without touching the database when the user declines. Otherwise it logs the
    ''' activation, fills NULL and legacy values in the Kasse tables with fixed defaults, updates
    ''' one Vorgabe row and one registry setting, and returns True.
    ''' </summary>
    Private Function UpdateKasseTables() As Boolean
        ' The first button, "Neue Kasse aktivieren", maps to EvrovanYes; any other answer takes
        ' the Else branch.
        If EvrovanMsgBox.Show("Soll die neue Kasse jetzt aktiviert werden? Daten werden anschließend automatisch neu geordnet.",
                                    EvrovanMsgBoxStyle.ButtonYesNo,
                                    "Neue Kasse aktivieren", "Nicht aktivieren", "ProgEinstellungen", "TextLöschen",
                                    "Kasse aktivieren Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            ' The log entry is written before any data is changed, so the attempt is recorded even
            ' if a later statement fails.
            Anlegen("Kasse V2 wird aktiviert", LibrasModul.POS, Wichtigkeit.Normal, LogEintragDebugLevel.Normal)

            Dim Wartefenster As New EvrovanWarteFenster
            ' The synchronous wait window stays open while the update statements run one after
            ' another. Each statement only touches rows that match its WHERE clause, so running
            ' them again leads to the same end state: NULLs become fixed defaults, and
            ' AbschlussGebucht 0 becomes -1.
            Wartefenster.Start(EvrovanWarteFensterAnimationen.Warte, "Datenbank wird neu organisiert")

            'set Abschlussdaten.Belegdatum leer to 01.01.1900
            RunSql("UPDATE Kasse_AbschlussDaten SET BelegDatum='01.01.1900' WHERE BelegDatum is null", True, True, 30)
            'AbschlussGebucht
            RunSql("UPDATE KassenBelege SET AbschlussGebucht=-1 WHERE AbschlussGebucht = 0", True, True, 30)
            'Geparkt												
            RunSql("UPDATE KassenBelege SET Geparkt=0 WHERE Geparkt IS NULL", True, True, 30)
            'Storniert											
            RunSql("UPDATE KassenBelege SET Storniert=0 WHERE Storniert IS NULL", True, True, 30)
            'Storno                                                   
            RunSql("UPDATE KassenBelege SET Storno=0 WHERE Storno IS NULL ", True, True, 30)
            'Beleg_VorgangsArt	                                    
            RunSql("UPDATE KassenBelege SET Beleg_VorgangsArt=1 WHERE Beleg_VorgangsArt IS NULL", True, True, 30)

            '*** Gutscheine					  														  							   					
            'LetzterAbgleich												
            RunSql("UPDATE Kasse_Gutschriften SET LetzterAbgleich='01.01.2000' WHERE LetzterAbgleich IS NULL", True, True, 30)
            'Eingelöst_Am												
            RunSql("UPDATE Kasse_Gutschriften SET Eingelöst_Am='01.01.2000' WHERE Eingelöst_Am IS NULL", True, True, 30)

            '*** Kassenvorgänge																					   				
            'LetzterAbgleich												
            RunSql("Update KassenVorgänge Set LetzterAbgleich='01.01.2000' WHERE LetzterAbgleich IS NULL", True, True, 30)
            'ArtikelIdent													
            RunSql("Update KassenVorgänge Set ArtikelIdent=0 Where ArtikelIdent IS NULL", True, True, 30)
            'Rabatt											
            RunSql("Update KassenVorgänge Set Rabatt=0 Where Rabatt IS NULL", True, True, 30)
            'Lager											
            RunSql("Update KassenVorgänge Set Lager=0 Where Lager IS NULL", True, True, 30)
            'Vk2											
            RunSql("Update KassenVorgänge Set Vk2=0 Where VK2 IS NULL", True, True, 30)
            'Skonto											
            RunSql("Update KassenVorgänge Set Skonto=0 Where Skonto IS NULL", True, True, 30)
            'NettoVk											
            RunSql("Update KassenVorgänge Set NettoVK=0 Where NettoVK IS NULL", True, True, 30)
            'BestandNachVK											
            RunSql("Update KassenVorgänge Set BestandNachVK=0 Where BestandNachVK IS NULL", True, True, 30)
            'GutscheinVonFilialNr									
            RunSql("Update KassenVorgänge Set GutscheinVonFilialNr=0 Where GutscheinVonFilialNr IS NULL", True, True, 30)
            'GutscheinVonKasse										
            RunSql("Update KassenVorgänge Set GutscheinVonKasse=0 Where GutscheinVonKasse IS NULL", True, True, 30)
            'ReservierungsArt										
            RunSql("Update KassenVorgänge Set ReservierungsArt=0 Where ReservierungsArt IS NULL", True, True, 30)
            'Bezeichnung										
            RunSql("Update KassenVorgänge Set Bezeichnung='' Where Bezeichnung IS NULL", True, True, 30)
            'NichtImLager
            RunSql("Update KassenVorgänge SET NichtImLager=0 WHERE NichtImLager IS NULL", True, True, 30)
            'VorgangsArtikel
            RunSql("Update KassenVorgänge SET VorgangsArtikel=0 WHERE VorgangsArtikel IS NULL", True, True, 30)

            'Datum													
            RunSql("Update KassenZahlungen Set Datum='01.01.2000' WHERE Datum IS NULL", True, True, 30)

            '*** Kasse
            'Kasse_anfangsbestand													
            RunSql("Update Kassen SET AnfangsBestand=0 WHERE AnfangsBestand IS NULL", True, True, 30)
            'Kasse_Endbestand													
            RunSql("Update Kassen SET EndBestand=0 WHERE EndBestand IS NULL", True, True, 30)
            'Kasse_aktbestand													
            RunSql("Update Kassen SET AktuellerBestand=0 WHERE AktuellerBestand IS NULL", True, True, 30)

            '*** Standardvorgaben
            'Kasse mit initialien													
            RunSql("Update Vorgaben SET Wert='-1' WHERE FeldName LIKE 'KasseMitInitialien'", True, True, 30)

            'Settings 
            RegistryStr.SaveSetting(RegistrySection.LibrasBasics, "Kasse_ArtikelSchnellAnzeigen", "-1")

            ' Closed only here, after the last statement and the registry write have completed.
            Wartefenster.Close()
            ' True tells the Kasse setter to store -1; False makes it restore the previous
            ' selection.
            Return True
        Else
            Return False

        End If
    End Function


End Class
