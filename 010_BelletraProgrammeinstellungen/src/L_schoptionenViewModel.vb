' View model for a settings page that covers export file names, article display switches, cover
' image options and a command that clears cached cover images. Most properties follow one pattern:
' compare the new value with the backing field and call SetAndNotify only when it differs. Some
' setters also have side effects. The shortcut export switch re-announces
' DateiExportPfadeVisibility, and the two export file names are normalised through
' MakeDateinameAllgemein before they are stored. Switching cover display off clears both cover
' download switches. The audit log switch enables or disables a trigger on the Artikel table
' straight away.
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Public Class LöschoptionenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _ShortcutExportAktivieren As Boolean
    Public Property ShortcutExportAktivieren As Boolean
        Get
            Return _ShortcutExportAktivieren
        End Get
        Set(value As Boolean)
            If Equals(_ShortcutExportAktivieren, value) = False Then
                SetAndNotify(_ShortcutExportAktivieren, value, Function() ShortcutExportAktivieren)
                ' DateiExportPfadeVisibility is computed from this flag and has no backing field.
                ' Bindings therefore learn of its change only through the extra notification
                ' raised here.
                ToggleControlsVisiblity()
            End If
        End Set
    End Property

    Private Sub ToggleControlsVisiblity()
        Notify(Function() DateiExportPfadeVisibility)
    End Sub

    Public ReadOnly Property DateiExportPfadeVisibility As Visibility
        Get
            ' Hidden, unlike Collapsed, keeps the export path controls' layout space reserved
            ' while export is switched off, so the page does not shift when the flag is toggled.
            Return If(ShortcutExportAktivieren = True,
                      Visibility.Visible,
                      Visibility.Hidden
                      )
        End Get
    End Property


    Private _SortimentMaskExport_Dateiname As String
    Public Property SortimentMaskExport_Dateiname As String
        Get
            Return _SortimentMaskExport_Dateiname
        End Get
        Set(value As String)
            If Equals(_SortimentMaskExport_Dateiname, value) = False Then
                ' The equality check uses the raw input, but the stored value is the normalised
                ' form returned by MakeDateinameAllgemein. As a result, the name shown after
                ' binding can differ from what was typed.
                value = App.ProgPfad.MakeDateinameAllgemein(value)
                SetAndNotify(_SortimentMaskExport_Dateiname, value, Function() SortimentMaskExport_Dateiname)
            End If
        End Set
    End Property

    Private _SortimentMaskExport_ZielDateiname As String
    Public Property SortimentMaskExport_ZielDateiname As String
        Get
            Return _SortimentMaskExport_ZielDateiname
        End Get
        Set(value As String)
            If Equals(_SortimentMaskExport_ZielDateiname, value) = False Then
                ' Same handling as SortimentMaskExport_Dateiname: the raw input is compared, then
                ' the normalised form is stored.
                value = App.ProgPfad.MakeDateinameAllgemein(value)
                SetAndNotify(_SortimentMaskExport_ZielDateiname, value, Function() SortimentMaskExport_ZielDateiname)
            End If
        End Set
    End Property

    Private _Artikel_ReservierungenAusAbosBeimBestellenErzeugen As Boolean
    Public Property Artikel_ReservierungenAusAbosBeimBestellenErzeugen As Boolean
        Get
            Return _Artikel_ReservierungenAusAbosBeimBestellenErzeugen
        End Get
        Set(value As Boolean)
            If Equals(_Artikel_ReservierungenAusAbosBeimBestellenErzeugen, value) = False Then
                SetAndNotify(_Artikel_ReservierungenAusAbosBeimBestellenErzeugen, value, Function() Artikel_ReservierungenAusAbosBeimBestellenErzeugen)
            End If
        End Set
    End Property

    Private _Artikel_JahresVkZahlenAnzeigen As Boolean
    Public Property Artikel_JahresVkZahlenAnzeigen As Boolean
        Get
            Return _Artikel_JahresVkZahlenAnzeigen
        End Get
        Set(value As Boolean)
            If Equals(_Artikel_JahresVkZahlenAnzeigen, value) = False Then
                SetAndNotify(_Artikel_JahresVkZahlenAnzeigen, value, Function() Artikel_JahresVkZahlenAnzeigen)
            End If
        End Set
    End Property

    Private _CoverInSortimentMaskeAnzeigen As Boolean
    Public Property CoverInSortimentMaskeAnzeigen As Boolean
        Get
            Return _CoverInSortimentMaskeAnzeigen
        End Get
        Set(value As Boolean)
            ' Cover downloads only make sense while covers are shown. Turning display off
            ' therefore clears both download flags through their own setters, so each raises its
            ' own notification. This runs even when the display value is already False. Turning
            ' display on leaves the download flags as they were.
            If Not value Then
                CoverHerunterladen = False
                CoverHerunterladenStapel = False
            End If

            If Equals(_CoverInSortimentMaskeAnzeigen, value) = False Then
                SetAndNotify(_CoverInSortimentMaskeAnzeigen, value, Function() CoverInSortimentMaskeAnzeigen)
            End If
        End Set

    End Property

    Private _CoverHerunterladenStapel As Boolean
    Public Property CoverHerunterladenStapel As Boolean
        Get
            Return _CoverHerunterladenStapel
        End Get
        Set(value As Boolean)
            If Equals(_CoverHerunterladenStapel, value) = False Then
                SetAndNotify(_CoverHerunterladenStapel, value, Function() CoverHerunterladenStapel)
            End If
        End Set
    End Property

    Private _CoverHerunterladen As Boolean
    Public Property CoverHerunterladen As Boolean
        Get
            Return _CoverHerunterladen
        End Get
        Set(value As Boolean)
            If Equals(_CoverHerunterladen, value) = False Then
                SetAndNotify(_CoverHerunterladen, value, Function() CoverHerunterladen)
            End If
        End Set
    End Property

    Private _Artikel_EnableAuditLog As Boolean
    Public Property Artikel_EnableAuditLog As Boolean
        Get
            Return _Artikel_EnableAuditLog
        End Get
        Set(value As Boolean)
            If Equals(_Artikel_EnableAuditLog, value) = False Then
                SetAndNotify(_Artikel_EnableAuditLog, value, Function() Artikel_EnableAuditLog)

                ' The change reaches the database as soon as the value changes, not when settings
                ' are saved. Any assignment that differs from the stored value issues the ALTER
                ' TABLE, not just a user click. The backing field has already been updated before
                ' the statement runs.
                If value = True Then
                    SQLConnect.RunSql("ALTER TABLE [dbo].[Artikel] ENABLE TRIGGER [Artikel_ChangeTracker_Trigger]", True, True, 30)
                Else
                    SQLConnect.RunSql("ALTER TABLE [dbo].[Artikel] DISABLE TRIGGER [Artikel_ChangeTracker_Trigger]", True, True, 30)
                End If

            End If
        End Set
    End Property

    Private _CmdClearCache As UiDelegateCommand
    Public ReadOnly Property CmdClearCache As ICommand
        Get
            ' The command is created on first access and cached, so every binding receives the
            ' same instance.
            If _CmdClearCache Is Nothing Then
                _CmdClearCache = New UiDelegateCommand(Sub()
                                                           ' The command looks only in the Bilder folder under
                                                           ' DatenPfad. If that folder does not exist, it does
                                                           ' nothing and shows no message.
                                                           Dim PathExists As Boolean = FileIO.FileSystem.DirectoryExists(App.ProgPfad.DatenPfad & "Bilder\")

                                                           If PathExists = True Then
                                                               ' Only .jpg files directly inside the folder are
                                                               ' listed. GetFiles with a pattern does not search
                                                               ' subfolders, and other image types are left alone.
                                                               Dim Files() As String = System.IO.Directory.GetFiles(App.ProgPfad.DatenPfad & "Bilder\", "*.jpg")

                                                               ' With, for example, 5 files, the prompt reads "( 5
                                                               ' Stück )". With no files, a plain information box
                                                               ' is shown instead of a confirmation.
                                                               If Files.Count >= 1 Then
                                                                   Dim Res As MessageBoxResult = EvrovanWpfMsgBox.Show("Löschoptionen", "Bilder löschen",
                                                                                                                       "Sind Sie sicher, dass alle Coverbilder ( " & Files.Count & " Stück ) gelöscht werden sollen?",
                                                                                                                       "Hinweis", "Coverbilder löschen", "Coverbilder nicht löschen")

                                                                   ' Only a Yes answer deletes anything. The files
                                                                   ' deleted are exactly those from the earlier
                                                                   ' listing, so any added after the prompt appeared
                                                                   ' are kept.
                                                                   If Res = MessageBoxResult.Yes Then
                                                                       For Each file In Files
                                                                           FileIO.FileSystem.DeleteFile(file)
                                                                       Next
                                                                   End If
                                                               Else
                                                                   EvrovanWpfMsgBox.Show("Löschoptionen", "Bilder löschen", "Keine Bilder zum Löschen gefunden.", "Hinweis", "OK")
                                                               End If
                                                           End If
                                                       End Sub
                                                       )
            End If

            Return _CmdClearCache
        End Get
    End Property

End Class
