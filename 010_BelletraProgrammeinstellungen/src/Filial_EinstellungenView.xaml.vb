' Backs the branch-module settings page: the view fills its DataContext with a model, picks export
' and import folders, and on the store button enables or disables the database web interface based
' on the chosen stock-display mode. The model's constructor loads global variables, builds the
' option lists, reads stored preference values and fills the branch list from Artikel_Filialen. It
' does this while Loading is still True, so the flag setters only store fields and skip messages
' and saving. Once the view's Loaded handler clears Loading, changing GutscheinOnline or AdrSenden
' saves preference values and runs external functions.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Forms.Design
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports Belletra.Documents
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.Windows

Public Class Filial_EinstellungenView
    Inherits VorgabeViewControl


    Private objFilialnummer As SqlConnectResult

    Private Sub btnExportverzeichnis_Click(sender As Object, e As RoutedEventArgs) Handles btnExportverzeichnis.Click
        ' The current path is passed as both arguments, and whatever SelectDirectory returns
        ' replaces the text box content.
        txtExportverzeichnis.Text = Belletra.Basis.UtilDienst.SelectDirectory(txtExportverzeichnis.Text, txtExportverzeichnis.Text)
    End Sub

    Sub btnImportverzeichnis_Click(sender As Object, e As RoutedEventArgs) Handles btnImportverzeichnis.Click
        txtImportverzeichnis.Text = Belletra.Basis.UtilDienst.SelectDirectory(txtImportverzeichnis.Text, txtImportverzeichnis.Text)
    End Sub


    ''' <summary>
    ''' The model is created here, so its constructor's preference reads and database query run when
    ''' the view is built.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DataContext = New ModelFilial_Einstellungen
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' DataContext is typed Object, so Loading is reached by late binding. Only after this do
        ' the model's setters save changes and show messages.
        Me.DataContext.Loading = False

    End Sub

    ''' <summary>
    ''' Mode 4 asks before enabling the web interface. Any other mode disables it without asking.
    ''' Refusing the prompt runs neither call.
    ''' </summary>
    Private Sub btnStored_Click(sender As Object, e As RoutedEventArgs) Handles btnStored.Click
        Dim access = New EvrovanWpfAccessAufruf()

        Dim feedback As Integer

        ' LagerbestandsanzeigeValue holds a list ID as a string and is compared with a number
        ' here, so "4" (the web interface entry) matches.
        If CType(DataContext, ModelFilial_Einstellungen).LagerbestandsanzeigeValue = 4 Then
            feedback = EvrovanWpfMsgBox.Show("Filial_Einstellungen", "DBUpdate", "Sollen die notwendigen Datenbankaktualisierungen für das Filialmodul jetzt durchführt werden?", "Frage", "Datenbank aktualisieren", "Datenbank nicht aktualisieren")
            ' Only a Yes answer runs the enabling call.
            If feedback = MsgBoxResult.Yes Then
                access.RunFunctionWithArgs("FilialModul_WebInterfaceAktivieren", True)
            End If
        Else

            access.RunFunctionWithArgs("FilialModul_WebInterfaceAktivieren", False)
        End If

        ObjectHandler.Hauptfenster.Activate()

    End Sub

End Class

Public Class ModelFilial_Einstellungen
    Inherits ViewModelNotifyPropertyChanged


    ''' <summary>
    ''' One row of Artikel_Filialen, with its branch number and name.
    ''' </summary>
    Public Class Filiale

        Public Property FilialNr As Long
        Public Property Bezeichnung As String


        Public Sub New(FilialNr As Long, Bezeichnung As String)
            Me.FilialNr = FilialNr
            Me.Bezeichnung = Bezeichnung

        End Sub
    End Class


    Private _FilialenList As New List(Of Filiale)

    ''' <summary>
    ''' The setter raises no change notification, and the constructor adds rows straight to the
    ''' backing list.
    ''' </summary>
    Property FilialenList As List(Of Filiale)
        Get
            Return _FilialenList
        End Get
        Set(ByVal value As List(Of Filiale))
            _FilialenList = value
        End Set
    End Property

    Private _FilialenValue As Long
    Property FilialenValue As Long
        Get
            Return _FilialenValue
        End Get
        Set(ByVal value As Long)
            SetAndNotify(_FilialenValue, value, Function() FilialenValue)

        End Set
    End Property

    Private _Lagerbestandsanzeige As List(Of TestObjekt)
    Property Lagerbestandsanzeige As List(Of TestObjekt)
        Get
            Return _Lagerbestandsanzeige
        End Get
        Set(ByVal value As List(Of TestObjekt))
            ' Assigning the same list instance returns before any notification.
            If _Lagerbestandsanzeige Is value Then
                Return
            End If
            SetAndNotify(_Lagerbestandsanzeige, value, Function() Lagerbestandsanzeige)
        End Set
    End Property
    Private _Lagerabgleich As List(Of TestObjekt)
    Property Lagerabgleich As List(Of TestObjekt)
        Get
            Return _Lagerabgleich
        End Get
        Set(ByVal value As List(Of TestObjekt))
            If _Lagerabgleich Is value Then
                Return
            End If
            SetAndNotify(_Lagerabgleich, value, Function() Lagerabgleich)
        End Set
    End Property
    Private _LagerbestandsanzeigeValue As String
    Property LagerbestandsanzeigeValue As String
        Get
            Return _LagerbestandsanzeigeValue
        End Get
        Set(ByVal value As String)
            SetAndNotify(_LagerbestandsanzeigeValue, value, Function() LagerbestandsanzeigeValue)
            ' ExportImportVisible depends on this value, so its change is announced after every
            ' assignment.
            ToggleExportImportVisibility()
        End Set
    End Property
    Private Sub ToggleExportImportVisibility()
        Notify(Function() ExportImportVisible)

    End Sub

    Public ReadOnly Property ExportImportVisible As Visibility
        Get
            ' Only ID 3 (manual reconciliation) shows the export and import controls. For example,
            ' "3" gives Visible and "4" gives Hidden, which still keeps their layout space.
            Return If(LagerbestandsanzeigeValue = 3, Visibility.Visible, Visibility.Hidden)
        End Get

    End Property

    Private _GutscheinOnline As Boolean
    Property GutscheinOnline As Boolean
        Get
            Return _GutscheinOnline
        End Get
        Set(value As Boolean)
            ' An unchanged value returns early, so nothing is saved and no message appears.
            If Object.Equals(_GutscheinOnline, value) Then
                Return
            Else
                SetAndNotify(_GutscheinOnline, value, Function() GutscheinOnline)
                ' While loading, only the field is set, so reading the stored value back does not
                ' save it again.
                If Not Loading Then
                    If value Then
                        ' Without branch-module registration and without an attached debugger, a
                        ' message is shown and the value to be saved becomes False. With a
                        ' debugger attached, only a notice is shown and True is kept.
                        If Not Variables.GlobalVar.LiBraSRegistierung.FilialModul And Not System.Diagnostics.Debugger.IsAttached Then
                            EvrovanWpfMsgBox.Show("Artikel_Filial_Einstellungen", "Gutscheine Online", "Sie könnten diesen Vorgabewert nicht setzen, da Sie nicht für das Filialmodul freigeschaltet sind. ", "Gutschein Online", "OK")
                            value = False
                        ElseIf Not Variables.GlobalVar.LiBraSRegistierung.FilialModul And System.Diagnostics.Debugger.IsAttached Then
                            EvrovanWpfMsgBox.Show("Artikel_Filial_Einstellungen", "Gutscheine Online", "Filialmodul nicht registriert, Debug Modus ist an.", "Gutschein Online", "OK")
                        End If
                    End If
                    ' The preference stores the opposite flag. For example, turning online on
                    ' saves Gutschein_Offline as False.
                    VorgabeBool.SaveVorgabewert("Gutschein_Offline", Not value)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Runs three guards in order: module registration (skipped under a debugger), online vouchers
    ''' currently active, and user confirmation. It then replaces the local voucher table with the
    ''' online data. If loading fails, the table stays empty and GutscheinOnline stays True.
    ''' </summary>
    Private Sub DisableGutscheinOnline()
        If Not Variables.GlobalVar.LiBraSRegistierung.FilialModul And Not System.Diagnostics.Debugger.IsAttached Then
            EvrovanWpfMsgBox.ShowSimple("Kein Filialmodul aktiv. Aktion wird abgebrochen.", "", "OK")
            Return
        End If

        If Not GutscheinOnline Then
            EvrovanWpfMsgBox.ShowSimple("Gutschein Online System ist nicht aktiv. Aktion wird abgebrochen", "", "OK")
            Return
        End If


        ' Only a vbNo result aborts. The second button is the cancel choice.
        If EvrovanWpfMsgBox.ShowSimple("Soll das Online Gutschein System wirklich deaktiviert werden?" & vbNewLine & "Alle lokal hinterlegten Gutscheine werden dabei aus der Tabelle gelöscht und durch das Online-System ersetzt!", "Gutschein Online Deaktivieren", "Deaktivieren und löschen", "Abbrechen") = vbNo Then
            Return
        End If

        ' Every local voucher row is removed before reloading, so rows are not duplicated.
        SQLConnect.RunSql("DELETE FROM Kasse_Gutschriften", True, True)
        If Belletra.Basis.GutscheinOnline.loadGutschriften(Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.all, 0L, "", "", New Date(1900, 1, 1, 0, 0, 0), Now, 0, False) Then
            ' After a successful load, these two columns are reset on every row.
            SQLConnect.RunSql("UPDATE Kasse_Gutschriften SET  FilialKundenNr = 0, ProgID = ''", True, True)
            ' Goes through the setter, and Loading is False by now, so Gutschein_Offline is saved
            ' as True.
            GutscheinOnline = False
        End If


    End Sub

    Private _AdrSenden As Boolean
    Property AdrSenden As Boolean
        Get
            Return _AdrSenden
        End Get
        Set(value As Boolean)
            If Object.Equals(_AdrSenden, value) Then
                Return
            Else
                ' Unlike GutscheinOnline, the code below runs on every change, so the main window
                ' is activated even during loading.
                SetAndNotify(_AdrSenden, value, Function() AdrSenden)
            End If
            Dim accessProc = New EvrovanWpfAccessAufruf
            If Not Loading Then
                If value Then
                    ' Storing this program's ProgID marks it as the sender. The constructor reads
                    ' the flag back as True only when the stored value equals its own ProgID.
                    VorgabeStr.SaveVorgabewert("FilialMod_AdrSenden", Variables.GlobalVar.ProgID)
                    ' The address triggers are created or removed by external functions, matching
                    ' the saved value.
                    accessProc.RunFunctionWithArgs("FilialModul_AdrTriggerAnlegen")
                Else
                    VorgabeStr.SaveVorgabewert("FilialMod_AdrSenden", "")
                    accessProc.RunFunctionWithArgs("FilialModul_AdrTriggerLöschen")

                End If
            End If
            accessProc = Nothing
            ObjectHandler.Hauptfenster.Activate()
        End Set
    End Property
    Private _FilialBeständeEinpflegen As Boolean
    Property FilialBeständeEinpflegen As Boolean
        Get
            Return _FilialBeständeEinpflegen
        End Get
        Set(value As Boolean)
            If Object.Equals(_FilialBeständeEinpflegen, value) Then
                Return
            Else
                SetAndNotify(_FilialBeständeEinpflegen, value, Function() FilialBeständeEinpflegen)
            End If
            ' This setter has no Loading check. In the constructor a True value saves the same
            ' ProgID again, and a False value matches the default field and returns early.
            If value Then
                VorgabeStr.SaveVorgabewert("FilialMod_ArtBestEinpflegen", Variables.GlobalVar.ProgID)
            Else
                ' The value is cleared only when this ProgID owns it, so unchecking here does not
                ' remove another program's claim.
                If VorgabeStr.GetVorgabewert("FilialMod_ArtBestEinpflegen") = Variables.GlobalVar.ProgID Then
                    VorgabeStr.SaveVorgabewert("FilialMod_ArtBestEinpflegen", "")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Starts True so the constructor's assignments do not save or prompt, and is set without
    ''' notification.
    ''' </summary>
    Private _Loading As Boolean = True
    Property Loading As Boolean
        Get
            Return _Loading
        End Get
        Set(value As Boolean)
            _Loading = value
        End Set
    End Property

    Public ReadOnly Property CmdGutscheinAbgleichen As ICommand

        Get
            ' Created on first access and cached. Running it calls an external function, then
            ' brings the main window forward.
            If _CmdGutscheinAbgleichen Is Nothing Then
                _CmdGutscheinAbgleichen = New UiDelegateCommand(Sub(o)
                                                                    Dim access = New EvrovanWpfAccessAufruf()
                                                                    access.RunFunctionWithArgs("GutscheineOfflineToOnline_ReOrg")
                                                                    ObjectHandler.Hauptfenster.Activate()
                                                                End Sub)
            End If
            Return _CmdGutscheinAbgleichen
        End Get
    End Property
    Private _CmdGutscheinAbgleichen As UiDelegateCommand

    Public ReadOnly Property CmdGutscheinOnlineDisable As ICommand

        Get
            If _CmdGutscheinOnlineDisable Is Nothing Then
                ' Disabling goes through the guarded DisableGutscheinOnline.
                _CmdGutscheinOnlineDisable = New UiDelegateCommand(Sub(o) DisableGutscheinOnline())
            End If
            Return _CmdGutscheinOnlineDisable
        End Get
    End Property
    Private _CmdGutscheinOnlineDisable As UiDelegateCommand
    Public ReadOnly Property CmdBestandKomplettAbgleich As ICommand

        Get
            If _CmdBestandKomplettAbgleich Is Nothing Then
                ' Same lazy pattern: runs the full stock initialisation externally, then
                ' reactivates the main window.
                _CmdBestandKomplettAbgleich = New UiDelegateCommand(Sub(o)
                                                                        Dim access = New EvrovanWpfAccessAufruf()
                                                                        access.RunFunctionWithArgs("EigeneBeständeInitialisieren")
                                                                        ObjectHandler.Hauptfenster.Activate()
                                                                    End Sub)
            End If
            Return _CmdBestandKomplettAbgleich
        End Get
    End Property
    Private _CmdBestandKomplettAbgleich As UiDelegateCommand

    Sub New()

        ' Must run first, because ProgID and the registration flags are read below.
        Variables.GlobalVar.LoadVariables()
        Dim LagerbestandsanzeigeList As New List(Of TestObjekt)
        ' The IDs are strings. LagerbestandsanzeigeValue is compared with 3 and 4 elsewhere.
        LagerbestandsanzeigeList.Add(New TestObjekt() With {.ID = "1", .Bezeichnung = "direkte Datenbankverbindung verwenden"})
        LagerbestandsanzeigeList.Add(New TestObjekt() With {.ID = "2", .Bezeichnung = "abgleich über Exportdatei"})
        LagerbestandsanzeigeList.Add(New TestObjekt() With {.ID = "3", .Bezeichnung = "manueller Abgleich"})
        LagerbestandsanzeigeList.Add(New TestObjekt() With {.ID = "4", .Bezeichnung = "web interface"})
        Lagerbestandsanzeige = LagerbestandsanzeigeList

        Dim LagerabgleichList As New List(Of TestObjekt)
        ' Only the display text is set, written with decimal commas.
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "0,25"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "0,5"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "1"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "1,5"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "2"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "3"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "4"})
        LagerabgleichList.Add(New TestObjekt() With {.Bezeichnung = "8"})
        Lagerabgleich = LagerabgleichList

        ' Both flags are True only when the stored owner equals this ProgID.
        AdrSenden = VorgabeStr.GetVorgabewert("FilialMod_AdrSenden", "") = Variables.GlobalVar.ProgID
        FilialBeständeEinpflegen = VorgabeStr.GetVorgabewert("FilialMod_ArtBestEinpflegen", "") = Variables.GlobalVar.ProgID
        ' If nothing is stored, Gutschein_Offline defaults to True, so GutscheinOnline starts
        ' False.
        GutscheinOnline = Not VorgabeBool.GetVorgabewert("Gutschein_Offline", True)

        'FilialmumnrnFeld laden
        Dim dt = SQLConnect.GetDataEdit(String.Format("SELECT FilialNr, Bezeichnung FROM Artikel_Filialen")).DataTable
        ' Each row's FilialNr and Bezeichnung are converted implicitly to Long and String for the
        ' Filiale constructor.
        For x As Integer = 0 To dt.Rows.Count - 1
            _FilialenList.Add(New Filiale(dt.Rows(x)("FilialNr"), dt.Rows(x)("Bezeichnung")))
        Next

    End Sub

End Class
