' Shows time bookings in a grid that is loaded on a background worker and filtered through a
' right-click popup. The popup offers date ranges, first or last record counts, and project and
' employee restrictions. From the grid the user can delete bookings together with their linked
' cost rows, export the visible grid to a workbook, open the related project, or show a booking on
' a map. Each filter handler clears every filter flag with setAllFilterFalse, sets its own flag
' and date or count fields, updates the status label and calls LoadBuchungen. LoadBuchungen starts
' BWLoadBuchungen, whose LoadBuchungenAsync turns those fields and the registry restrictions into
' stored procedure parameters and hands the table to SetBuchungen on the UI thread. When the
' worker completes, EndLoadBuchungen formats and sorts the grid, and the chosen filter can be
' saved to and restored from the registry as a pipe-separated string.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports System.Data
Imports System.Collections.ObjectModel

''' <summary>
''' A panel owned by a ZeitErfBuchungen form. It reads and writes the shared registry section
''' BuchungEingabe, so a project or employee restriction set here also holds for later loads and for
''' other readers of those keys.
''' </summary>
Public Class ZeitErfBuchungenDaten
    Inherits EvrovanForm

#Region "Klassendeklarationen"

    ''' <summary>
    ''' Result of the latest grid query, from LoadBuchungenAsync or LoadBuchungen2.
    ''' LoadBuchungenAsync writes it on the worker thread before its DataTable goes to SetBuchungen.
    ''' Shadows hides a base-class member of the same name.
    ''' </summary>
    Public Shadows sqlReDaten As Datenbank.SqlConnectResult
    Private rowIndex As Integer


    ''' <summary>
    ''' The owning booking form. A left click sends it the selected row, a delete ends with its
    ''' EingabeLeeren, and the popup asks it which booking mode and input type are active.
    ''' </summary>
    Private frmParent As ZeitErfBuchungen

    ''' <summary>
    ''' Both menus are built new on each right click in PopupBuchung, so their check marks and
    ''' enabled states match the flags at that moment.
    ''' </summary>
    Private popup As Quatero.Basis.Forms.PopUp
    Private popupFilter As Quatero.Basis.Forms.PopUpMenuItem

    Private objAsyncQryLoeschen As evrovanAsyncCommand

    ''' <summary>
    ''' Column names whose header cells GridBuchungen_CellPainting draws itself. The five flag
    ''' columns are listed from the start. Datum, ProjektNr and Mitarbeiter are added and removed as
    ''' filters and restrictions come and go, and a Contains check comes before every Add, so no
    ''' name is listed twice.
    ''' </summary>
    Private PaintedHeaders As New ArrayList(New String() {"A", "ZA", "bez", "K", "U"})

    Private blnLoadBuchungenNeu As Boolean = False
    Private blnAlleDatesätzeAnz As Boolean = False
    ''' <summary>
    ''' Set by SortBySatzID. When True, EndLoadBuchungen applies the date-descending, time-ascending
    ''' sort after every load, on top of the saved column sort. No code here resets it.
    ''' </summary>
    Private NachDatumUndZeitSortieren As Boolean = False
    ''' <summary>
    ''' Gates MitarbeiterEingrenzenSetzen and the filter icon on the restricted headers.
    ''' FilterEingrSpeichern saves it as a marker only; the employee number itself lives in the
    ''' registry value Zeiterf_MAEingrenzung.
    ''' </summary>
    Public blnMitarbeiterEingr As Boolean = False
    Private blnProjektEingr As Boolean = False
    ''' <summary>
    ''' True at start and after FilterLoeschen, and cleared by setAllFilterFalse. The popup then
    ''' reads "Filter gelöscht" instead of "Filter löschen".
    ''' </summary>
    Private blnFilterGelöscht As Boolean = True
    ''' <summary>
    ''' Every handler runs setAllFilterFalse before setting its own flag, so at most one of the
    ''' flags from here through blnQ4, blnVonBis included, is True at a time. LoadBuchungenAsync,
    ''' PopupBuchung and FilterEingrSpeichern all depend on that.
    ''' </summary>
    Private blnHeute As Boolean = False
    Private blnGestern As Boolean = False
    Private blnAktKW As Boolean = False
    Private blnLeKW As Boolean = False
    Private blnVLKW As Boolean = False
    Private blnAktMo As Boolean = False
    Private blnLeMo As Boolean = False
    Private blnVLMo As Boolean = False
    Private blnAktJa As Boolean = False
    Private blnLeJa As Boolean = False
    Private blnVLJa As Boolean = False
    Private blnTop20 As Boolean = False
    Private blnTop50 As Boolean = False
    Private blnTop100 As Boolean = False
    Private blnLe20 As Boolean = False
    Private blnLe50 As Boolean = False
    Private blnLe100 As Boolean = False
    Private blnVonBis As Boolean = False
    Private blnQ1 As Boolean = False
    Private blnQ2 As Boolean = False
    Private blnQ3 As Boolean = False
    Private blnQ4 As Boolean = False
    ''' <summary>
    ''' Mirrors whether "Datum" is in PaintedHeaders. SetDatumFilterPic and DelDatumFilterPic update
    ''' both together, and CellPainting reads the flag to decide on the filter icon.
    ''' </summary>
    Private blnDatumFilter As Boolean = False
    ''' <summary>
    ''' Taken from the LoadBuchungen argument only when a new wait dialog is created, and reset by
    ''' EndLoadBuchungen.
    ''' </summary>
    Private blnFormatGrid As Boolean = False
    ''' <summary>
    ''' Last value given to LohnkostenAktiviert. GridBuchungen_ColumnStateChanged uses it to keep
    ''' the Lohnkosten column hidden while it is False.
    ''' </summary>
    Private blnLohnkostenAktiv As Boolean = True

    Private FilterTop As Integer
    Private FilterBottom As Integer
    ''' <summary>
    ''' Day for the Heute and Gestern filters. It holds the time of day as well, but only its
    ''' dd.MM.yyyy text is sent.
    ''' </summary>
    Private FilterDatum As DateTime
    ''' <summary>
    ''' Range for the week, month, year and quarter filters. Both ends are sent whenever one of
    ''' those flags is set.
    ''' </summary>
    Private FilterDateBeginn As DateTime
    Private FilterDateEnde As DateTime
    ''' <summary>
    ''' As a DateTime field it starts at DateTime.MinValue, and that value is what the Von-Bis
    ''' dialog gets on its first use.
    ''' </summary>
    Private FilterVon As DateTime 'Nur für die Neu-Ladung.
    Private FilterBis As DateTime 'Die wird aus dem Dialog genommen, falls
    '                              bereits ein Von-Bis-Filter gesetzt wurde.

    Private objWaitDialog As Quatero.Zeiterfassung.Velbefen.ImExportWarteFeld
    ''' <summary>
    ''' Wait dialog for the workbook export, kept apart from the load dialog. Nothing means no
    ''' export dialog is open.
    ''' </summary>
    Private objWaitExcelDialog As Quatero.Zeiterfassung.Velbefen.ImExportWarteFeld
#End Region

#Region "Init"

    ''' <summary>
    ''' The parent must be stored before anything else, because the popup, the delete path and mouse
    ''' clicks all call into it.
    ''' </summary>
    Public Sub New(ByVal _frmBuchungen As ZeitErfBuchungen)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        frmParent = _frmBuchungen

        ' Zeitenlöschen für Admin-recht
        If ZugriffRecht.AdminRecht() = True Then
            ' Shown when the user holds admin rights. Otherwise the button keeps whatever
            ' visibility the designer gave it.
            btnZeitenStapelweiseLoeschen.Visible = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The load itself starts no query. Only when FilterEingrSetzen restores a saved date or count
    ''' filter does the matching handler call LoadBuchungen. The label is set first so that a
    ''' restored filter can overwrite it.
    ''' </summary>
    Private Sub ZeitErfBuchungenDaten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call SetGBTitel("-kein Filter")
        Call FilterEingrSetzen()

    End Sub


    ''' <summary>
    ''' Runs on the BWLoadBuchungen thread. It checks CancellationPending between the registry
    ''' reads, the command build and the fetch, so CloseBW can stop it early. Parameters belonging
    ''' to inactive filters are left off the command.
    ''' </summary>
    Private Sub LoadBuchungenAsync(ByRef e As System.ComponentModel.DoWorkEventArgs)
        Try
            If BWLoadBuchungen.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' An employee number of 0 stands for no restriction, matching the 0 that
            ' MitarbeiterEingrenzungLoeschen stores. Art and ProjektNr default to empty strings
            ' when no project restriction is saved.
            Dim MAEingrenzen As Integer = RegistryInt.GetSetting(RegistrySection.BuchungEingabe, "Zeiterf_MAEingrenzung", 0)
            Dim ArtEingr As String = Registry.RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ArtEing", "")
            Dim ProjektEing As String = Registry.RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ProjektEing", "")
            If BWLoadBuchungen.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            Dim cmdSelect As New SqlClient.SqlCommand
            cmdSelect.CommandType = CommandType.StoredProcedure
            cmdSelect.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmdSelect.CommandText = "ZeitErf_LoadData"
            ' Example: with AnzJahrBuchungen at 2 and today in year Y, AddYears(-2) lands in year
            ' Y-2, and its first day becomes @LetztesDatum, so the query covers Y-2 through Y.
            If (blnAlleDatesätzeAnz = False) Then
                If RegistryBool.GetSetting(Registry.RegistrySection.BuchungEingabe, "AnzBuchungenJahrAktiv", True) = True Then
                    Dim dtmJahr1 As DateTime = EvrovanCalendar.getFirstDateOfYearByDate(DateAndTime.Now.AddYears(UtilInt.NZ(RegistryInt.GetSetting(Registry.RegistrySection.BuchungEingabe, "AnzJahrBuchungen", 2)) * -1))
                    cmdSelect.Parameters.AddWithValue("@LetztesDatum", dtmJahr1)
                End If
            End If
            cmdSelect.Parameters.AddWithValue("@MAEingrenzen", MAEingrenzen)

            ' Only one of the three count flags can be set, so FilterTop holds its 20, 50 or 100.
            If (blnTop100 = True Or blnTop50 = True Or blnTop20 = True) Then
                cmdSelect.Parameters.AddWithValue("@Top", FilterTop)
            End If
            If (blnLe100 = True Or blnLe50 = True Or blnLe20 = True) Then
                cmdSelect.Parameters.AddWithValue("@Bottom", FilterBottom)
            End If

            ' Week, month, year and quarter filters all share FilterDateBeginn and FilterDateEnde.
            ' The Von-Bis branch below fills the same two parameter names from FilterVon and
            ' FilterBis, and the two branches never both apply because the flags exclude each
            ' other.
            If blnAktJa = True Or blnAktKW = True Or blnAktMo = True Or _
                blnLeJa = True Or _
                blnLeKW = True Or _
                blnLeMo = True Or _
                blnVLJa = True Or _
                blnVLKW = True Or _
                blnVLMo = True Or _
                blnQ1 = True Or _
                blnQ2 = True Or _
                blnQ3 = True Or _
                blnQ4 = True Then
                cmdSelect.Parameters.AddWithValue("FilterBeginn", FilterDateBeginn)
                cmdSelect.Parameters.AddWithValue("FilterEnde", FilterDateEnde)
            End If
            If (blnVonBis = True) Then
                cmdSelect.Parameters.AddWithValue("FilterBeginn", FilterVon)
                cmdSelect.Parameters.AddWithValue("FilterEnde", FilterBis)
            End If

            ' These two parameters are sent on every load, as empty strings when no project
            ' restriction is saved.
            cmdSelect.Parameters.AddWithValue("@Art", ArtEingr)
            cmdSelect.Parameters.AddWithValue("@ProjektNr", ProjektEing)
            ' The day goes out as text in dd.MM.yyyy form, not as a DateTime.
            If blnHeute = True Or blnGestern = True Then
                cmdSelect.Parameters.AddWithValue("@Datum", FilterDatum.ToString("dd.MM.yyyy"))
            End If
            If BWLoadBuchungen.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' The fetch runs here on the worker thread. The result is stored in the field before
            ' the last cancellation check.
            sqlReDaten = ZeitErfConnect.SqlConnector.GetDataEdit(cmdSelect)
            'Invoke delegate "SetBuchungen" on the UI thread to set datasource
            Dim updateBueber As New SetDatagridviewData(AddressOf SetBuchungen)
            If BWLoadBuchungen.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' Invoke waits until SetBuchungen has run on the UI thread, because the binding source
            ' and grid may only be touched there. The same wait is why CloseBW must keep pumping
            ' messages while the worker is busy.
            Me.Invoke(updateBueber, sqlReDaten.DataTable)
        Catch ex As Exception
            ' The error is caught here, so the worker finishes with e.Error Nothing and Cancelled
            ' False, and RunWorkerCompleted still calls EndLoadBuchungen.
            MsgBox(ex.Message & ": " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stellt den Inhalt der Buchungen im Grid dar. Läuft in der Mainloop.
    ''' </summary>
    ''' <param name="dt">Datatable</param>
    ''' <remarks></remarks>
    Public Delegate Sub SetDatagridviewData(ByVal dt As DataTable)
    ''' <summary>
    ''' Target of the SetDatagridviewData delegate, called only through Invoke from the worker. It
    ''' clears the sort and unbinds the old table before binding the new one, so the old sort string
    ''' does not act on the new rows; EndLoadBuchungen applies sorting again afterwards. It then
    ''' clears any filter text held in evrovanDataGridFilterFeld header cells, so column filters
    ''' typed against the previous data do not carry over.
    ''' </summary>
    Private Sub SetBuchungen(ByVal dt As DataTable)
        Try
            BSDaten.Sort = ""
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = dt
            GridBuchungen.DataSource = BSDaten
            For Each col As DataGridViewColumn In GridBuchungen.Columns
                Dim filterFeld = TryCast(col.HeaderCell, evrovanDataGridFilterFeld)
                If filterFeld IsNot Nothing AndAlso filterFeld.Filter <> "" Then filterFeld.FilterSetzen("")
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ": " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid layout first, and EndLoadBuchungen restores it once the worker completes. If
    ''' a load is running, its wait dialog is reused and IsBusy stops a second RunWorkerAsync, so
    ''' repeated calls fold into the running load. DoEvents lets the dialog paint before the worker
    ''' starts.
    ''' </summary>
    Public Sub LoadBuchungen(Optional ByVal blnFormatingGrid As Boolean = False)
        GridBuchungen.SaveOptions()
        blnLoadBuchungenNeu = True
        If IsNothing(objWaitDialog) Then
            blnFormatGrid = blnFormatingGrid
            'Wenn wir hier sind, fängt ein neuer Ladevorgang.
            objWaitDialog = New Quatero.Zeiterfassung.Velbefen.ImExportWarteFeld

            'Aufgreifen der ImportWarteFeld-Eigenschaften:
            objWaitDialog.AnzeigeText = "Lade Buchungsdaten ... "
            objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status
            Call objWaitDialog.Show()
            Application.DoEvents()
        Else
            'Aufgreifen der ImportWarteFeld-Eigenschaften:
            objWaitDialog.AnzeigeText = "Lade Buchungsdaten ... "
            objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status
            Application.DoEvents()
        End If
        'Bis zu diesem Zeitpunkt sollte das Progressdialog geöffnet worden sein.
        If BWLoadBuchungen.IsBusy <> True Then
            ' Start the asynchronous operation.
            BWLoadBuchungen.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Wird nach dem Laden der Buchungen ausgeführt.
    ''' </summary>
    Private Sub EndLoadBuchungen()
        'Spalten formatieren
        Call FormatDGV()
        ' Order matters: the columns are formatted, the Lohnkosten column is shown or hidden by
        ' the default value ZFLohnkostenSichtbar (True when unset), and the saved column sort is
        ' applied. After that comes the optional date and time sort, and last the layout saved in
        ' LoadBuchungen is restored.
        blnFormatGrid = False
        Dim blnLohnkost As Boolean = UtilBool.NZ(Vorgaben.Vorgabe.GetVorgabewert("ZFLohnkostenSichtbar"), True)
        Call LohnkostenAktiviert(blnLohnkost)
        Call Sortieren()
        ' Set on the binding source after Sortieren, so it replaces the column sort that Sortieren
        ' just applied.
        If NachDatumUndZeitSortieren Then
            BSDaten.Sort = "Datum DESC, Zeit von ASC"
        End If
        GridBuchungen.LoadOptions()
    End Sub

    ''' <summary>
    ''' Looks up every column by name. If the result set lacks a column, the exception is swallowed
    ''' and the steps after it are skipped; for example, a missing Tag column leaves Tag and
    ''' Arbeitswerte unformatted. NullValue " " makes empty cells show a blank.
    ''' </summary>
    Private Sub FormatDGV()
        Try
            GridBuchungen.Columns("SatzID").Visible = False

            GridBuchungen.Columns("Art").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            GridBuchungen.Columns("Mitarbeiter").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            GridBuchungen.Columns("Datum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            GridBuchungen.Columns("Bemerkung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            GridBuchungen.Columns("ProjektNr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            GridBuchungen.Columns("Stunden").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Pausen").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Multi").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Lohnkosten").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Art").DefaultCellStyle.Format = "N0"

            GridBuchungen.Columns("Datum").DefaultCellStyle.Format = "ddd dd.MM.yyyy"
            GridBuchungen.Columns("Zeit von").DefaultCellStyle.Format = "HH:mm"
            GridBuchungen.Columns("Zeit bis").DefaultCellStyle.Format = "HH:mm"

            GridBuchungen.Columns("Zeit bis").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("Zeit von").DefaultCellStyle.NullValue = " "

            GridBuchungen.Columns("Art").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("ProjektNr").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("Lohnart").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("Kostenstelle").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("Bemerkung").DefaultCellStyle.NullValue = " "

            GridBuchungen.Columns("Mitarbeiter").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("Multi").DefaultCellStyle.NullValue = " "
            GridBuchungen.Columns("AusloeseID").DefaultCellStyle.NullValue = " "
            ' The data column name has no umlaut, so the header gets one here. The export format
            ' list uses this header spelling.
            GridBuchungen.Columns("AusloeseID").HeaderText = "AuslöseID"
            GridBuchungen.Columns("AusloeseID").Visible = False
            GridBuchungen.Columns("Tag").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Arbeitswerte").DefaultCellStyle.Format = "N2"
            GridBuchungen.Columns("Arbeitswerte").DefaultCellStyle.NullValue = " "
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads "&lt;grid key&gt;_order" from the FormsDatagridSort section as "Column|number", where
    ''' the number is a SortOrder value. Example: "Datum|1" sorts Datum ascending, and any other
    ''' number sorts descending. An empty setting splits into one element, so reading the second one
    ''' throws and the catch leaves the grid unsorted.
    ''' </summary>
    Private Sub Sortieren()
        Try
            Dim lastSortCol As String
            Dim lastSortOrder As SortOrder
            If Not UtilString.IsStringLeer(GridBuchungen.EvrovanDGVRegistryKey) Then
                Dim lastSortDetail As String = Registry.RegistryStr.GetSetting(Registry.RegistrySection.FormsDatagridSort, GridBuchungen.EvrovanDGVRegistryKey & "_order", "")
                Dim ColsDet() As String = lastSortDetail.Split(CChar("|"))
                lastSortCol = ColsDet(0)
                lastSortOrder = CType(ColsDet(1), SortOrder)
            Else
                lastSortCol = ""
                lastSortOrder = SortOrder.None
            End If
            If lastSortCol <> "" Then
                If lastSortOrder = SortOrder.Ascending Then
                    GridBuchungen.Sort(GridBuchungen.Columns(lastSortCol), System.ComponentModel.ListSortDirection.Ascending)
                Else
                    GridBuchungen.Sort(GridBuchungen.Columns(lastSortCol), System.ComponentModel.ListSortDirection.Descending)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A synchronous load on the UI thread with a fixed SELECT and no filter, cutoff or wait
    ''' dialog. It does not go through the stored procedure. The aliases give the column names that
    ''' FormatDGV and the export refer to. Stunden is rounded to two decimals in SQL, and the left
    ''' join keeps bookings without a matching address, whose Mitarbeiter is then null.
    ''' </summary>
    Public Sub LoadBuchungen2()
        Dim sqlSelect As String = "SELECT [ZF_Personal_Zeiten].[SatzID], " & _
                                    "[ZF_Personal_Zeiten].[Art], " & _
                                    "[ZF_Personal_Zeiten].[ProjektNr], " & _
                                    "[ZF_Personal_Zeiten].[AdrNummer], " & _
                                    "[Adressen].[Name1] AS [Mitarbeiter]," & _
                                    "[ZF_Personal_Zeiten].[BuchungsDatum] AS [Datum], " & _
                                    "[Von] AS [Zeit von], " & _
                                    "[Bis] AS [Zeit bis], " & _
                                    "[Pause] AS [Pausen], " & _
                                    "round([Menge],2) AS [Stunden], " & _
                                    "[Multi], " & _
                                    "[ZF_Personal_Zeiten].[LohnkostenEinzel] AS [Lohnkosten], " & _
                                    "[ZF_Personal_Zeiten].[Kostenstelle], " & _
                                    "[ZF_Personal_Zeiten].[lohnart] AS [Lohnart], " & _
                                    "[ZF_Personal_Zeiten].[ZA] AS [ZA]," & _
                                    "[ZF_Personal_Zeiten].[Krank] AS [K], " & _
                                    "[ZF_Personal_Zeiten].[Urlaub] AS [U], " & _
                                    "[ÜStdBezahlt] AS [bez]," & _
                                    "[ZF_Personal_Zeiten].[Bemerkung]," & _
                                    "[ZF_Personal_Zeiten].[Überstunden], " & _
                                    "[ZF_Personal_Zeiten].[ÜKat], " & _
                                    "[ZF_Personal_Zeiten].[Tag] " & _
                                    "FROM [ZF_Personal_Zeiten] " & _
                                    "LEFT JOIN [Adressen] " & _
                                    "ON ([ZF_Personal_Zeiten].[AdrGruppe] = [Adressen].[Gruppe]) " & _
                                    "AND ([ZF_Personal_Zeiten].[AdrNummer] = [Adressen].[Nummer]) "

        Dim cmdSelect As New SqlClient.SqlCommand
        cmdSelect.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        cmdSelect.CommandText = sqlSelect

        sqlReDaten = ZeitErfConnect.SqlConnector.GetDataEdit(cmdSelect)

        ' The time formats are set before the grid is bound to BSDaten again.
        BSDaten.DataSource = sqlReDaten.DataTable
        GridBuchungen.Columns("Zeit von").DefaultCellStyle.Format = "HH:mm"
        GridBuchungen.Columns("Zeit bis").DefaultCellStyle.Format = "HH:mm"
        GridBuchungen.DataSource = BSDaten
        GridBuchungen.Refresh()
    End Sub

    '++++++++++Löschvorgänge++++++++++++
    Private Sub BuchungLoeschen()

        ' Nothing is deleted without a selected row, but EingabeLeeren on the parent still runs at
        ' the end.
        If GridBuchungen.SelectedRows.Count > 0 Then
            ' The month-closing check uses the employee and date of the first selected row only.
            ' One matching ZeitErf_Monatsabschluß entry blocks the whole delete, and since Exit
            ' Sub returns before any reload, EingabeLeeren does not run. The default value
            ' ZFBearbNMonatsabsch turns the check on when unset.
            If UtilBool.Convert(Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("ZFBearbNMonatsabsch", True)) = True Then
                Dim intAnzahlMAbschl As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", "AdrNr = " & GridBuchungen.SelectedRows(0).Cells("AdrNummer").Value & " AND Monat = '" & EvrovanCalendar.GetDatumsStringMonat(CDate(GridBuchungen.SelectedRows(0).Cells("Datum").Value)) & "'"), 0)
                If intAnzahlMAbschl > 0 Then
                    'Löschen mit Vorsicht
                    EvrovanMsgBox.Show("Der Buchungssatz kann nicht gelöscht werden, da bereits ein Monatsabschluss für diesen Mitarbeiter und diesen Monat durchgeführt wurde", EvrovanMsgBoxStyle.PictureExclamation, "", "", "ZeiterfBuchungenEingabe", "MonatsabschlVorha", "Monat abgeschlossen")
                    Exit Sub
                End If
            End If


            ' The confirmation appears while the default value chkLöschWarnung is "-1", which is
            ' also the fallback. Its wording depends on whether one row or several are selected.
            If Vorgabe.GetVorgabewert("chkLöschWarnung", "-1").Equals("-1") Then
                Dim strMeldung As String = ""
                Dim strTitel As String = ""
                If GridBuchungen.SelectedRows.Count > 1 Then
                    strTitel = "Datensätze löschen"
                    strMeldung = "Alle ausgewählte Datensätze werden gelöscht."
                ElseIf GridBuchungen.SelectedRows.Count = 1 Then
                    strTitel = "Datensatz löschen"
                    strMeldung = "Der ausgewählte Datensatz wird gelöscht"
                End If

                Dim intrueckMeldung As EvrovanMsgBoxResult = EvrovanMsgBox.Show(strMeldung, EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "ZeitErfBuchungenDaten", "BuchungenLoeschen", strTitel)

                ' Declining reloads the grid and leaves before EingabeLeeren.
                If intrueckMeldung = EvrovanMsgBoxResult.EvrovanNo Or intrueckMeldung = EvrovanMsgBoxResult.EvrovanCancel Then
                    LoadBuchungen()
                    Exit Sub
                End If
            End If
            'Löschen ohne Vorsicht
            Try
                ' Each selected row is handled by the state of its A column. When A is True, the
                ' row is deleted from ZF_Personal_Ausloese by SatzID, and the cost-centre row
                ' linked through ZF_Auslöse_OÜ_Link is removed. Otherwise the row is deleted from
                ' ZF_Personal_Zeiten, and the linked cost-centre row is found in
                ' Projekt_KST_AusstattungVerknüpfung for Art W or in ZF_OÜ_Link for any other Art.
                ' Each row is logged to ProgLog.
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                For Each row As DataGridViewRow In GridBuchungen.SelectedRows
                    ' CBool on the A cell picks which table the SatzID belongs to.
                    If CBool(row.Cells("A").Value) Then
                        'Ausloesung löschen
                        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Personal_Ausloese WHERE ID = " & row.Cells("SatzID").Value)


                        '1st: find relevant projekt/auftrag/monteur details
                        Dim dtTemp As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM ZF_Auslöse_OÜ_Link WHERE SatzID = " & row.Cells("SatzID").Value)
                        ' When no link row exists, no cost-centre row is deleted.
                        If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
                            Dim strArt As String = UtilString.Convert(dtTemp(0).Item("Art"))
                            Dim strProjektNr As String = UtilString.Convert(dtTemp(0).Item("ProjektNr"))
                            ' LfdNr falls back to -1 when the link value cannot be converted.
                            Dim intLfdNr As Integer = UtilInt.Convert(dtTemp(0).Item("LfdNr"), -1)

                            'Notwendige Fahrkostenzulagen: vorsorglich löschen
                            ZeitErfConnect.SqlConnector.RunSql("DELETE FROM Projekt_Kostenstellen WHERE Art='" & Replace(strArt, "'", "''") & "' AND ProjektNr='" & Replace(strProjektNr, "'", "''") & "' AND LfdNr=" & intLfdNr)
                        End If

                    Else
                        ' The key is the SatzID cell value placed in the statement text.
                        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Personal_Zeiten WHERE SatzID = " & row.Cells("SatzID").Value)
                        'Notwendige Fahrkostenzulagen: vorsorglich löschen
                        If Not Me.Equals(UtilString.Convert(row.Cells("Art").Value, "")) Then


                            '1st: find relevant projekt/auftrag/monteur details
                            Dim dtTemp As DataTable = Nothing

                            ' Art W uses a different link table than every other Art.
                            If Object.Equals(UtilString.Convert(row.Cells("Art").Value), "W") Then
                                dtTemp = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM Projekt_KST_AusstattungVerknüpfung WHERE SatzID = " & row.Cells("SatzID").Value)
                            Else
                                dtTemp = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM ZF_OÜ_Link WHERE SatzID = " & row.Cells("SatzID").Value)
                            End If

                            ' Doubling single quotes lets Art and ProjektNr sit inside SQL string
                            ' literals. Example: O'Neil becomes O''Neil.
                            If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
                                Dim strArt As String = UtilString.Convert(dtTemp(0).Item("Art"))
                                Dim strProjektNr As String = UtilString.Convert(dtTemp(0).Item("ProjektNr"))
                                Dim intLfdNr As Integer = UtilInt.Convert(dtTemp(0).Item("LfdNr"), -1)

                                'Notwendige Fahrkostenzulagen: vorsorglich löschen
                                ZeitErfConnect.SqlConnector.RunSql("DELETE FROM Projekt_Kostenstellen WHERE Art='" & Replace(strArt, "'", "''") & "' AND ProjektNr='" & Replace(strProjektNr, "'", "''") & "' AND LfdNr=" & intLfdNr)
                            End If
                        End If

                    End If
                    'ProgLog
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, "Zeit mit ID " & row.Cells("SatzID").Value & " gelöscht; Datum: " & UtilDate.Convert(row.Cells("Datum").Value).ToShortDateString, ProgLog.Wichtigkeit.unkritisch)

                Next
            Catch ex As Exception

            Finally
                ' The reload runs even after an error. Because the catch sits outside the loop, an
                ' exception stops the remaining rows but not the reload or the cursor reset.
                Me.LoadBuchungen()
                Windows.Forms.Cursor.Current = Nothing
            End Try
        End If

        ' Runs after a delete or when nothing was selected, but not after the two early exits
        ' above.
        frmParent.EingabeLeeren()

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call BuchungLoeschen()
    End Sub

    ''' <summary>
    ''' Formatting helper for DataGridView CellFormatting. It parses the cell text as a date and
    ''' shows the abbreviated weekday and date. When parsing fails, FormattingApplied stays False
    ''' and the grid's own formatting is used.
    ''' </summary>
    Private Shared Sub BuchungsdatumFormatierung(ByVal formatting As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        If formatting.Value IsNot Nothing Then
            Try
                Dim wAid As DateTime = DateTime.Parse(formatting.Value.ToString())
                Dim displayDate As String = wAid.ToString("ddd dd.MM.yyyy")
                formatting.Value = displayDate
                formatting.FormattingApplied = True

            Catch fEx As FormatException
                'If the cell contents cannot be parsed as a date and time value, 
                ' do not override the default formatting.
                formatting.FormattingApplied = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for time of day. Parse failures fall back to the default formatting.
    ''' </summary>
    Private Shared Sub DatumFormatierung(ByVal formatting As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        If formatting.Value IsNot Nothing Then
            Try
                Dim wAid As DateTime = DateTime.Parse(formatting.Value.ToString())
                Dim displayDate As String = wAid.ToString("HH: mm")

                formatting.Value = displayDate
                formatting.FormattingApplied = True

            Catch fEx As FormatException
                'If the cell contents cannot be parsed as a date and time value, 
                ' do not override the default formatting.
                formatting.FormattingApplied = False
            End Try
        End If
    End Sub

#Region "Grid im UI"


    ''' <summary>
    ''' A right click opens the popup anywhere, even outside rows. A left click on a header or empty
    ''' area has a negative row index and is ignored. Any other left click sends the first selected
    ''' row to the parent's input fields.
    ''' </summary>
    Private Sub GridBuchungen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridBuchungen.MouseClick
        Dim resRow As Integer = GridBuchungen.HitTest(e.X, e.Y).RowIndex
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call PopupBuchung()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If resRow < 0 Then
                Exit Sub
            End If
            frmParent.LoadBuchungenInTxt(GridBuchungen.SelectedRows(0))
            GridBuchungen.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the context menu and the Filter submenu from the current state. Each filter item's
    ''' key is "Haeckchen" when its flag is set and "HaeckchenOff" otherwise. Some items also depend
    ''' on the registry restrictions, on whether a row is selected, and on the parent's booking mode
    ''' and input type.
    ''' </summary>
    Public Sub PopupBuchung()
        popupFilter = New Quatero.Basis.Forms.PopUpMenuItem("Filter", "Filter")
        Dim menueTextLoeschen As String = "Filter löschen"
        Dim strHeuteHaeckchen As String = "HaeckchenOff"
        Dim strGestHaeckchen As String = "HaeckchenOff"
        Dim strAktKWHaeckchen As String = "HaeckchenOff"
        Dim strLeKWHaeckchen As String = "HaeckchenOff"
        Dim strVLKWHaeckchen As String = "HaeckchenOff"
        Dim strAktMonatHaeckchen As String = "HaeckchenOff"
        Dim strLeMonatHaeckchen As String = "HaeckchenOff"
        Dim strVLMonatHaeckchen As String = "HaeckchenOff"
        Dim strAktJahrHaeckchen As String = "HaeckchenOff"
        Dim strLeJahrHaeckchen As String = "HaeckchenOff"
        Dim strVLJahrHaeckchen As String = "HaeckchenOff"
        Dim strTop20Haeckchen As String = "HaeckchenOff"
        Dim strTop50Haeckchen As String = "HaeckchenOff"
        Dim strTop100Haeckchen As String = "HaeckchenOff"
        Dim strLe20Haeckchen As String = "HaeckchenOff"
        Dim strLe50Haeckchen As String = "HaeckchenOff"
        Dim strLe100Haeckchen As String = "HaeckchenOff"
        Dim strVonBisHaeckchen As String = "HaeckchenOff"
        Dim strQ1Haeckchen As String = "HaeckchenOff"
        Dim strQ2Haeckchen As String = "HaeckchenOff"
        Dim strQ3Haeckchen As String = "HaeckchenOff"
        Dim strQ4Haeckchen As String = "HaeckchenOff"

        ' After a reset, the first item reads "Filter gelöscht" until another filter is chosen.
        If blnFilterGelöscht Then
            menueTextLoeschen = "Filter gelöscht"
        End If
        If blnHeute Then
            strHeuteHaeckchen = "Haeckchen"
        End If
        If blnGestern Then
            strGestHaeckchen = "Haeckchen"
        End If
        If blnAktKW Then
            strAktKWHaeckchen = "Haeckchen"
        End If
        If blnLeKW Then
            strLeKWHaeckchen = "Haeckchen"
        End If
        If blnVLKW Then
            strVLKWHaeckchen = "Haeckchen"
        End If

        If blnAktMo Then
            strAktMonatHaeckchen = "Haeckchen"
        End If
        If blnLeMo Then
            strLeMonatHaeckchen = "Haeckchen"
        End If
        If blnVLMo Then
            strVLMonatHaeckchen = "Haeckchen"
        End If

        If blnAktJa Then
            strAktJahrHaeckchen = "Haeckchen"
        End If
        If blnLeJa Then
            strLeJahrHaeckchen = "Haeckchen"
        End If
        If blnVLJa Then
            strVLJahrHaeckchen = "Haeckchen"
        End If

        If blnTop20 Then
            strTop20Haeckchen = "Haeckchen"
        End If
        If blnTop50 Then
            strTop50Haeckchen = "Haeckchen"
        End If
        If blnTop100 Then
            strTop100Haeckchen = "Haeckchen"
        End If

        If blnLe20 Then
            strLe20Haeckchen = "Haeckchen"
        End If
        If blnLe50 Then
            strLe50Haeckchen = "Haeckchen"
        End If
        If blnLe100 Then
            strLe100Haeckchen = "Haeckchen"
        End If

        If blnVonBis Then
            strVonBisHaeckchen = "Haeckchen"
        End If
        If blnQ1 Then
            strQ1Haeckchen = "Haeckchen"
        End If
        If blnQ2 Then
            strQ2Haeckchen = "Haeckchen"
        End If
        If blnQ3 Then
            strQ3Haeckchen = "Haeckchen"
        End If
        If blnQ4 Then
            strQ4Haeckchen = "Haeckchen"
        End If

        ' Each item's delegate is the handler that sets that filter and reloads.
        popupFilter.AddItem(menueTextLoeschen, "FilterLoeschen", AddressOf FilterLoeschen)
        popupFilter.AddItemSeperator()
        popupFilter.AddItem("Heute", strHeuteHaeckchen, AddressOf FilterHeute)
        popupFilter.AddItem("Gestern", strGestHaeckchen, AddressOf FilterGestern)
        popupFilter.AddItem("aktuelle KW", strAktKWHaeckchen, AddressOf FilterAktKW)
        popupFilter.AddItem("letzte KW", strLeKWHaeckchen, AddressOf FilterLetzteKW)
        popupFilter.AddItem("vorletzte KW", strVLKWHaeckchen, AddressOf FilterVLetzteKW)
        popupFilter.AddItem("aktueller Monat", strAktMonatHaeckchen, AddressOf FilterAktMonat)
        popupFilter.AddItem("letzter Monat", strLeMonatHaeckchen, AddressOf FilterLetzterMonat)
        popupFilter.AddItem("vorletzter Monat", strVLMonatHaeckchen, AddressOf FilterVLetzterMonat)
        popupFilter.AddItem("aktuelles Jahr", strAktJahrHaeckchen, AddressOf FilterAktJahr)
        popupFilter.AddItem("letztes Jahr", strLeJahrHaeckchen, AddressOf FilterLetztesJahr)
        popupFilter.AddItem("vorletztes Jahr", strVLJahrHaeckchen, AddressOf FilterVLetztesJahr)
        popupFilter.AddItem("Von - Bis", strVonBisHaeckchen, AddressOf FilterVonBis)
        popupFilter.AddItem("1. Quartal", strQ1Haeckchen, AddressOf FilterQ1)
        popupFilter.AddItem("2. Quartal", strQ2Haeckchen, AddressOf FilterQ2)
        popupFilter.AddItem("3. Quartal", strQ3Haeckchen, AddressOf FilterQ3)
        popupFilter.AddItem("4. Quartal", strQ4Haeckchen, AddressOf FilterQ4)
        popupFilter.AddItemSeperator()
        popupFilter.AddItem("Top 20 Datensätze", strTop20Haeckchen, AddressOf Top20)
        popupFilter.AddItem("Top 50 Datensätze", strTop50Haeckchen, AddressOf Top50)
        popupFilter.AddItem("Top 100 Datensätze", strTop100Haeckchen, AddressOf Top100)
        popupFilter.AddItemSeperator()
        popupFilter.AddItem("letzten 20 Datensätze", strLe20Haeckchen, AddressOf FilterLetzte20)
        popupFilter.AddItem("letzten 50 Datensätze", strLe50Haeckchen, AddressOf FilterLetzte50)
        popupFilter.AddItem("letzten 100 Datensätze", strLe100Haeckchen, AddressOf FilterLetzte100)

        ' The main menu is owned by this form, and the filter submenu is attached further down
        ' with AddItemMenue.
        popup = New Quatero.Basis.Forms.PopUp(Me)
        popup.AddItem("Löschen", "loeschen", AddressOf SatzLoeschen)
        popup.AddItemSeperator()
        ' The trailing Boolean is True only when a row is selected and PosLng and PosLat are not
        ' both zero, the same test AufKarteAnzeigen makes.
        popup.AddItem("auf Karte anzeigen", "GPS", AddressOf AufKarteAnzeigen, GridBuchungen.SelectedRows.Count > 0 AndAlso Not (GridBuchungen.SelectedRows(0).Cells("PosLng").Value = 0 And GridBuchungen.SelectedRows(0).Cells("PosLat").Value = 0))
        popup.AddItemSeperator()
        popup.AddItem("Nach Datum && Zeit sortieren", "SortAbsteigend", AddressOf SortBySatzID)
        ' With a row selected, the project item sets a restriction when no ProjektNr is saved and
        ' removes it otherwise. The employee item does the same with the saved number, where 0
        ' stands for none.
        If GridBuchungen.SelectedRows.Count > 0 Then
            'wenn ein Datensatz ausgewählt ist
            If Registry.RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ProjektEing", "") = "" Then
                popup.AddItem("ProjektNr eingrenzen", "ProjektNrEingrenzen", AddressOf ProjektEingrenzen)
            Else
                popup.AddItem("ProjektNr-Eingrenzung löschen", "ProjektNrEingrenzen", AddressOf ProjektEingrenzenLoeschen)
            End If

            If RegistryInt.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_MAEingrenzung", 0) = 0 Then
                popup.AddItem("Mitarbeiter eingrenzen", "Mitarbeiter-Eingrenzen", AddressOf MitarbeiterEingrenzen)
            Else
                ' Removing the employee restriction is passed False when the selected row has no
                ' AdrNummer.
                If UtilString.NZ(GridBuchungen.SelectedRows(0).Cells("AdrNummer").Value, "") = "" Then
                    'Mitarbeiter-Eingrenzung wegen MA-Filter nicht möglich
                    popup.AddItem("Mitarbeiter-Eingrenzung löschen", "Mitarbeiter-Eingrenzen", AddressOf MitarbeiterEingrenzungLoeschen, False)
                Else
                    'Mitarbeiter-Eingrenzung löschen
                    popup.AddItem("Mitarbeiter-Eingrenzung löschen", "Mitarbeiter-Eingrenzen", AddressOf MitarbeiterEingrenzungLoeschen)
                End If


            End If
        Else
            ' Without a selection, a restriction cannot be set from a row. The project item turns
            ' into the removal entry only when both Art and ProjektNr are saved; otherwise it is
            ' offered with False.
            If Registry.RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ArtEing", "") = "" Or Registry.RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ProjektEing", "") = "" Then
                popup.AddItem("ProjektNr eingrenzen", "ProjektNrEingrenzen", AddressOf ProjektEingrenzen, False)
            Else
                popup.AddItem("ProjektNr-Eingrenzung löschen", "ProjektNrEingrenzen", AddressOf ProjektEingrenzenLoeschen)
            End If

            If RegistryInt.GetSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_MAEingrenzung", 0) = 0 Then
                popup.AddItem("Mitarbeiter eingrenzen", "Mitarbeiter-Eingrenzen", AddressOf MitarbeiterEingrenzen)
            Else
                popup.AddItem("Mitarbeiter-Eingrenzung löschen", "Mitarbeiter-Eingrenzen", AddressOf MitarbeiterEingrenzungLoeschen)
            End If
        End If

        popup.AddItemMenue(popupFilter)
        popup.AddItemSeperator()

        ' The label offers the mode the parent is not in, and each choice calls
        ' SetMitarbeiterBuchen with the opposite value.
        If frmParent.GetMitarbeiterBuchen() Then
            popup.AddItem("Kolonnen buchen", "Gruppe", AddressOf Kolonnenbuchen)
        Else
            popup.AddItem("Mitarbeiter buchen", "Benutzer", AddressOf Mitarbeiterbuchen)
        End If

        ' The label offers the other input type, based on the parent's AktiveEingabe.
        If frmParent.AktiveEingabe = ZeitErfBuchungen.ZFBuchen_Eingabetyp.Normalzeit Then
            popup.AddItem("Blockzeit buchen", "MonthlyView", AddressOf Blockzeitbuchen)
        Else
            popup.AddItem("Einzelzeit", "DailyView", AddressOf Einzelzeitbuchen)
        End If

        ' The all-records toggle appears only while the yearly cutoff is active. When on, it is
        ' checked and names the year count, with "Jahr" for 1 and "Jahren" otherwise; for example,
        ' 3 gives "Alle Datensätze von vor 3 Jahren".
        If RegistryBool.GetSetting(Registry.RegistrySection.BuchungEingabe, "AnzBuchungenJahrAktiv", True) Then
            If blnAlleDatesätzeAnz Then
                Dim Jahr As Integer = UtilInt.NZ(RegistryInt.GetSetting(Registry.RegistrySection.BuchungEingabe, "AnzJahrBuchungen", 2))

                If Jahr = 1 Then
                    popup.AddItem("Alle Datensätze von vor " & CStr(Jahr) & " Jahr", "Haeckchen", AddressOf AlleDatensaetzeAnz)
                Else
                    popup.AddItem("Alle Datensätze von vor " & CStr(Jahr) & " Jahren", "Haeckchen", AddressOf AlleDatensaetzeAnz)
                End If
            Else
                popup.AddItem("Alle Datensätze anzeigen", "HaeckchenOff", AddressOf AlleDatensaetzeAnz)
            End If
        End If
        popup.Show()
    End Sub

    ''' <summary>
    ''' Despite its name, it switches on the date-descending, time-ascending sort used by
    ''' EndLoadBuchungen and reloads.
    ''' </summary>
    Private Sub SortBySatzID()
        NachDatumUndZeitSortieren = True
        Me.LoadBuchungen()
    End Sub

    ''' <summary>
    ''' Takes ProjektNr and Art from the first selected row. A DBNull ProjektNr leaves both empty.
    ''' The restriction is saved, its header marked and the grid reloaded only when both values are
    ''' non-empty; otherwise nothing changes.
    ''' </summary>
    Private Sub ProjektEingrenzen()
        Dim ArtEing As String = ""
        Dim ProjNrEing As String = ""
        If Not IsDBNull(GridBuchungen.SelectedRows(0).Cells("ProjektNr").Value) Then
            ProjNrEing = GridBuchungen.SelectedRows(0).Cells("ProjektNr").Value
            ArtEing = UtilString.NZ(GridBuchungen.SelectedRows(0).Cells("Art").Value, "")
        End If
        If (Not ArtEing.Equals("")) AndAlso (Not ProjNrEing.Equals("")) Then
            Registry.RegistryStr.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ArtEing", ArtEing, "")
            Registry.RegistryStr.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ProjektEing", ProjNrEing, "")
            blnProjektEingr = True
            If Not PaintedHeaders.Contains("ProjektNr") Then
                PaintedHeaders.Add("ProjektNr")
            End If
            Me.LoadBuchungen()
        End If

    End Sub

    ''' <summary>
    ''' Clearing both registry values removes the restriction for every later load. The header mark
    ''' is removed as well.
    ''' </summary>
    Private Sub ProjektEingrenzenLoeschen()
        Registry.RegistryStr.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ArtEing", "", "")
        Registry.RegistryStr.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_ProjektEing", "", "")
        blnProjektEingr = False
        If PaintedHeaders.Contains("ProjektNr") Then
            PaintedHeaders.Remove("ProjektNr")
        End If
        Me.LoadBuchungen()
    End Sub

    ''' <summary>
    ''' Eingrenzung der Mitarbeiter (-Ansicht der Zeiterfassung)
    ''' </summary>
    ''' <remarks></remarks>
    Dim intMitarbeiterEingrNr As Integer = 0
    ''' <summary>
    ''' The menu path passes -1, so the number comes from the parent or the selected row and not
    ''' from the argument.
    ''' </summary>
    Private Sub MitarbeiterEingrenzen()
        blnMitarbeiterEingr = True

        MitarbeiterEingrenzenSetzen(-1)


    End Sub

    ''' <summary>
    ''' Public entry, also used by the parent. It does nothing while the restriction is off or when
    ''' adr equals the argument of the last applied call. The number it stores comes from the
    ''' parent's intAktMitarbeiterID when that is above -1, and from the first selected row's
    ''' AdrNummer otherwise. Example: the menu calls with -1 and the parent holds 17, so 17 is
    ''' saved, -1 is remembered, and a repeated -1 call returns early.
    ''' </summary>
    Public Sub MitarbeiterEingrenzenSetzen(ByVal adr As Integer)
        If blnMitarbeiterEingr = False Then
            Exit Sub
        End If
        If intMitarbeiterEingrNr = adr Then
            Exit Sub
        End If

        Try
            Dim AdressNr As Integer = adr
            If (UtilInt.Convert(frmParent.intAktMitarbeiterID, -1) > -1) Then
                AdressNr = UtilInt.Convert(frmParent.intAktMitarbeiterID, -1)
            Else

                AdressNr = CInt(GridBuchungen.SelectedRows(0).Cells("AdrNummer").Value)
            End If
            ' A resolved -1 saves nothing and leaves no reload.
            If AdressNr = -1 Then Exit Sub

            ' LoadBuchungenAsync reads this value as @MAEingrenzen on every load.
            RegistryInt.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_MAEingrenzung", AdressNr, 0)
            If Not PaintedHeaders.Contains("Mitarbeiter") Then
                PaintedHeaders.Add("Mitarbeiter")
            End If
            blnMitarbeiterEingr = True
            ' The argument is stored, not the resolved number, so the duplicate check compares
            ' calls and not employees.
            intMitarbeiterEingrNr = adr
            Me.LoadBuchungen()
        Catch ex As Exception
            MsgBox(ex.Message & ": " & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Stores 0, which LoadBuchungenAsync and PopupBuchung both treat as no restriction. The
    ''' remembered argument resets so the next call runs again.
    ''' </summary>
    Private Sub MitarbeiterEingrenzungLoeschen()
        'Clear 
        RegistryInt.SaveSetting(Registry.RegistrySection.BuchungEingabe, "Zeiterf_MAEingrenzung", 0, 0)
        blnMitarbeiterEingr = False
        intMitarbeiterEingrNr = 0
        If PaintedHeaders.Contains("Mitarbeiter") Then
            PaintedHeaders.Remove("Mitarbeiter")
        End If

        Me.LoadBuchungen()
    End Sub


#Region "Filter"

    ''' <summary>
    ''' The flag changes only when the header is actually added or removed, which keeps it equal to
    ''' the list's contents.
    ''' </summary>
    Private Sub SetDatumFilterPic()
        If Not PaintedHeaders.Contains("Datum") Then
            PaintedHeaders.Add("Datum")
            blnDatumFilter = True
        End If
    End Sub

    Private Sub DelDatumFilterPic()
        If PaintedHeaders.Contains("Datum") Then
            PaintedHeaders.Remove("Datum")
            blnDatumFilter = False
        End If
    End Sub

    ''' <summary>
    ''' The count filters set FilterTop or FilterBottom and do not touch the Datum header mark.
    ''' </summary>
    Private Sub Top20()
        setAllFilterFalse()
        blnTop20 = True
        FilterTop = 20
        Call SetGBTitel("Top 20 Datensätze")
        Me.LoadBuchungen()
    End Sub

    Private Sub Top50()
        setAllFilterFalse()
        blnTop50 = True
        FilterTop = 50
        Call SetGBTitel("Top 50 Datensätze")
        Me.LoadBuchungen()
    End Sub

    Private Sub Top100()
        setAllFilterFalse()
        blnTop100 = True
        FilterTop = 100
        Call SetGBTitel("Top 100 Datensätze")
        Me.LoadBuchungen()
    End Sub

    ''' <summary>
    ''' Resets the date and count filters, the label and the Datum header mark. Project and employee
    ''' restrictions stay, since they live in the registry.
    ''' </summary>
    Private Sub FilterLoeschen()
        setAllFilterFalse()
        blnFilterGelöscht = True
        Call SetGBTitel("-kein Filter-")
        Call DelDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

#End Region

    Private Sub SatzLoeschen()
        Call BuchungLoeschen()
    End Sub

    ''' <summary>
    ''' Returns when both coordinates convert to zero. The address group is Personal. For Art P, the
    ''' number is the AdrNummer from Auftrag_Adr for the project with status 0, using group 2 when
    ''' such a row exists and group 21 otherwise. For Art R, it is B_KundenNummer from
    ''' KleinteilKopf, falling back to KundenNummer and then to -1. For any other Art, the number is
    ''' left unset. Then the row's data goes to BuchungenKarte.ShowLocationsOnMap.
    ''' </summary>
    Private Sub AufKarteAnzeigen()
        If GridBuchungen.SelectedRows.Count > 0 Then
            Dim row As DataGridViewRow = GridBuchungen.SelectedRows(0)
            If Not row Is Nothing Then
                If UtilDouble.Convert(row.Cells("PosLat").Value) = 0 And UtilDouble.Convert(row.Cells("PosLng").Value) = 0 Then
                    Exit Sub
                End If
                Dim adr As New Adressen.Allgemein.Adresse
                adr.Gruppe = Adressen.Allgemein.AdrGruppe.Personal
                If UtilString.Convert(row.Cells("Art").Value) = "P" Then
                    ' Example: when the count query returns 0, intGruppe is 21 and the AdrNummer
                    ' query below filters on Gruppe = 21.
                    Dim intGruppe As Integer = IIf(UtilInt.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM Auftrag_Adr WHERE AuftragNr = '" & Replace(UtilString.Convert(row.Cells("ProjektNr").Value), "'", "''") & "' AND AuftragStatus = 0 AND Gruppe = 2")) > 0, 2, 21)
                    adr.Nummer = UtilInt.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT AdrNummer FROM Auftrag_Adr WHERE AuftragNr = '" & Replace(UtilString.Convert(row.Cells("ProjektNr").Value), "'", "''") & "' AND AuftragStatus = 0 AND Gruppe = " & intGruppe))
                ElseIf UtilString.Convert(row.Cells("Art").Value) = "R" Then
                    Dim intKdnNr As Integer = UtilInt.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT KundenNummer FROM KleinteilKopf WHERE Nummer = '" & Replace(UtilString.Convert(row.Cells("ProjektNr").Value), "'", "''") & "'"), -1)
                    adr.Nummer = UtilInt.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT B_KundenNummer FROM KleinteilKopf WHERE Nummer = '" & Replace(UtilString.Convert(row.Cells("ProjektNr").Value), "'", "''") & "'"), intKdnNr)
                End If

                Quatero.Zeiterfassung.BuchungenKarte.ShowLocationsOnMap(UtilInt.Convert(row.Cells("AdrNummer").Value), UtilString.Convert(row.Cells("Mitarbeiter").Value), UtilDate.Convert(row.Cells("Datum").Value), UtilDate.Convert(row.Cells("Zeit von").Value), UtilDate.Convert(row.Cells("Zeit bis").Value), UtilDouble.Convert(row.Cells("PosLat").Value), UtilDouble.Convert(row.Cells("PosLng").Value), UtilString.Convert(row.Cells("Art").Value), UtilString.Convert(row.Cells("ProjektNr").Value), adr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets FilterDatum to now and marks the Datum header. Only the date part reaches the query.
    ''' </summary>
    Private Sub FilterHeute()
        setAllFilterFalse()
        blnHeute = True
        FilterDatum = DateAndTime.Now
        Call SetGBTitel("Heute")
        Call SetDatumFilterPic()

        Me.LoadBuchungen()
    End Sub

    Private Sub FilterGestern()
        setAllFilterFalse()
        blnGestern = True
        ' One day before now, so the query gets yesterday's date text.
        FilterDatum = DateAndTime.Now.AddDays(-1)
        Call SetGBTitel("Gestern")
        Call SetDatumFilterPic()

        Me.LoadBuchungen()
    End Sub

#Region "KW"
    ''' <summary>
    ''' Week boundaries come from the calendar helper applied to today's date.
    ''' </summary>
    Private Sub FilterAktKW()
        setAllFilterFalse()
        blnAktKW = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateAndTime.Now.Date)
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateAndTime.Now.Date)

        Call SetGBTitel("aktuelle KW")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterLetzteKW()
        setAllFilterFalse()
        blnLeKW = True
        ' Going back exactly 7 days lands inside the previous week whatever today's weekday is.
        ' The 14 days below land in the week before that.
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateAndTime.Now.Date.AddDays(-7))
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateAndTime.Now.Date.AddDays(-7))

        Call SetGBTitel("letzte KW")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterVLetzteKW()
        setAllFilterFalse()
        blnVLKW = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateAndTime.Now.Date.AddDays(-14))
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateAndTime.Now.Date.AddDays(-14))

        Call SetGBTitel("vorletzte KW")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub
#End Region

#Region "Monat"
    ''' <summary>
    ''' Month boundaries come from the calendar helper.
    ''' </summary>
    Private Sub FilterAktMonat()
        setAllFilterFalse()
        blnAktMo = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateAndTime.Now.Date)
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateAndTime.Now.Date)

        Call SetGBTitel("aktueller Monat")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterLetzterMonat()
        setAllFilterFalse()
        blnLeMo = True
        ' AddMonths clamps to the target month's length. For example, day 31 becomes day 30 when
        ' the previous month has 30 days, so the date stays inside the previous month.
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateAndTime.Now.AddMonths(-1))
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateAndTime.Now.AddMonths(-1))

        Call SetGBTitel("letzter Monat")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterVLetzterMonat()
        setAllFilterFalse()
        blnVLMo = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateAndTime.Now.AddMonths(-2))
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateAndTime.Now.AddMonths(-2))

        Call SetGBTitel("vorletzter Monat")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub
#End Region

#Region "Jahr"
    Private Sub FilterAktJahr()
        setAllFilterFalse()
        blnAktJa = True
        ' Year boundaries from the calendar helper. The two handlers below shift by one and two
        ' years.
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfYearByDate(DateAndTime.Now.Date)
        FilterDateEnde = EvrovanCalendar.getLastDateOfYearByDate(DateAndTime.Now.Date)

        Call SetGBTitel("aktuelles Jahr")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterLetztesJahr()
        setAllFilterFalse()
        blnLeJa = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfYearByDate(DateAndTime.Now.AddYears(-1))
        FilterDateEnde = EvrovanCalendar.getLastDateOfYearByDate(DateAndTime.Now.AddYears(-1))

        Call SetGBTitel("letztes Jahr")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterVLetztesJahr()
        setAllFilterFalse()
        blnVLJa = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfYearByDate(DateAndTime.Now.AddYears(-2))
        FilterDateEnde = EvrovanCalendar.getLastDateOfYearByDate(DateAndTime.Now.AddYears(-2))

        Call SetGBTitel("vorletztes Jahr")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub
#End Region

#Region "letzten Datensätze"

    Private Sub FilterLetzte20()
        setAllFilterFalse()
        blnLe20 = True
        FilterBottom = 20
        Call SetGBTitel("letzten 20 Datensätze")

        Me.LoadBuchungen()
    End Sub

    Private Sub FilterLetzte50()
        setAllFilterFalse()
        blnLe50 = True
        FilterBottom = 50
        Call SetGBTitel("letzten 50 Datensätze")

        Me.LoadBuchungen()
    End Sub

    Private Sub FilterLetzte100()
        setAllFilterFalse()
        blnLe100 = True
        FilterBottom = 100
        Call SetGBTitel("letzten 100 Datensätze")

        Me.LoadBuchungen()
    End Sub
#End Region

#Region "Quartal"
    Private Sub FilterQ1()
        setAllFilterFalse()
        blnQ1 = True

        ' Quarters always belong to the current calendar year. Each end value is midnight at the
        ' start of the quarter's last day, for example March 31 at 00:00 for Q1.
        FilterDateBeginn = New DateTime(DateAndTime.Now.Year, 1, 1)
        FilterDateEnde = New DateTime(DateAndTime.Now.Year, 3, 31)
        Call SetGBTitel("1. Quartal")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterQ2()
        setAllFilterFalse()
        blnQ2 = True

        FilterDateBeginn = New DateTime(DateAndTime.Now.Year, 4, 1)
        FilterDateEnde = New DateTime(DateAndTime.Now.Year, 6, 30)
        Call SetGBTitel("2. Quartal")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterQ3()
        setAllFilterFalse()
        blnQ3 = True

        FilterDateBeginn = New DateTime(DateAndTime.Now.Year, 7, 1)
        FilterDateEnde = New DateTime(DateAndTime.Now.Year, 9, 30)
        Call SetGBTitel("3. Quartal")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub

    Private Sub FilterQ4()
        setAllFilterFalse()
        blnQ4 = True

        FilterDateBeginn = New DateTime(DateAndTime.Now.Year, 10, 1)
        FilterDateEnde = New DateTime(DateAndTime.Now.Year, 12, 31)
        Call SetGBTitel("4. Quartal")
        Call SetDatumFilterPic()
        Me.LoadBuchungen()
    End Sub
#End Region

    ''' <summary>
    ''' The filter flags are cleared before the dialog opens. The dialog gets the last range, and on
    ''' OK the range is taken and the grid reloads. Cancelling calls FilterLoeschen, so the previous
    ''' filter is dropped as well.
    ''' </summary>
    Private Sub FilterVonBis()
        setAllFilterFalse()

        Dim frmVonBis As New ZeitErfBuchungenFilterVonBis()
        frmVonBis.SetVonBis(FilterVon, FilterBis)
        If frmVonBis.ShowDialog = Windows.Forms.DialogResult.OK Then
            blnVonBis = True
            FilterVon = frmVonBis.Von
            FilterBis = frmVonBis.Bis

            Call SetGBTitel(FilterVon.ToString("dd.MM.yyyy") & " - " & FilterBis.ToString("dd.MM.yyyy"))
            Me.LoadBuchungen()
            ' The header mark is added after the load has started, and it shows on the next header
            ' repaint.
            Call SetDatumFilterPic()

        Else
            Me.FilterLoeschen()
        End If

    End Sub

    ''' <summary>
    ''' Restores a saved range without the dialog. FilterEingrSetzen has already put the saved
    ''' values into FilterVon and FilterBis.
    ''' </summary>
    Private Sub FilterVonBisLoad()
        setAllFilterFalse()

        blnVonBis = True

        Call SetGBTitel(FilterVon.ToString("dd.MM.yyyy") & " - " & FilterBis.ToString("dd.MM.yyyy"))
        Call SetDatumFilterPic()
        Me.LoadBuchungen()

    End Sub

    ''' <summary>
    ''' Toggles the year cutoff in LoadBuchungenAsync and reloads.
    ''' </summary>
    Private Sub AlleDatensaetzeAnz()
        blnAlleDatesätzeAnz = Not blnAlleDatesätzeAnz
        LoadBuchungen()
    End Sub

    Private Sub SetGBTitel(ByVal strFilterText As String)
        ' Status text in the form "Filter: <text>", written by every handler.
        tslFilterAnz.Text = "Filter: " & strFilterText
    End Sub

    ''' <summary>
    ''' The parent switches its booking mode. The popup offers this item while GetMitarbeiterBuchen
    ''' is True.
    ''' </summary>
    Private Sub Kolonnenbuchen()
        Call frmParent.SetMitarbeiterBuchen(False)
    End Sub

    Private Sub Mitarbeiterbuchen()
        Call frmParent.SetMitarbeiterBuchen(True)
    End Sub

    ''' <summary>
    ''' The parent switches its input type. The popup offers this item while the input type is
    ''' Normalzeit.
    ''' </summary>
    Private Sub Blockzeitbuchen()
        Call frmParent.Blockzeit()
    End Sub

    Private Sub Einzelzeitbuchen()
        Call frmParent.Einzelzeit()
    End Sub


#End Region
    ''' <summary>
    ''' Clears every date and count flag, and blnFilterGelöscht too, so the menu offers "Filter
    ''' löschen" again. It leaves the project and employee flags, blnDatumFilter, PaintedHeaders and
    ''' the stored dates and counts unchanged.
    ''' </summary>
    Private Sub setAllFilterFalse()
        blnFilterGelöscht = False
        blnHeute = False
        blnGestern = False
        blnAktKW = False
        blnLeKW = False
        blnVLKW = False
        blnAktMo = False
        blnLeMo = False
        blnVLMo = False
        blnAktJa = False
        blnLeJa = False
        blnVLJa = False
        blnTop20 = False
        blnTop50 = False
        blnTop100 = False
        blnLe20 = False
        blnLe50 = False
        blnLe100 = False
        blnQ1 = False
        blnQ2 = False
        blnQ3 = False
        blnQ4 = False
        blnVonBis = False
    End Sub

    ''' <summary>
    ''' Keeps the delete button in step with the selection. Delete by key or popup goes through
    ''' BuchungLoeschen without this check.
    ''' </summary>
    Private Sub GridBuchungen_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridBuchungen.SelectionChanged
        If GridBuchungen.SelectedRows.Count = 0 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' CBool converts the object argument. It hides or shows the default-columns entry at index 12
    ''' and the Lohnkosten column, and remembers the value for GridBuchungen_ColumnStateChanged.
    ''' </summary>
    Public Sub LohnkostenAktiviert(ByVal blnAktiviert As Object)
        GridBuchungen.EvrovanDGVDefaultColumns.Item(12).Visible = CBool(blnAktiviert)
        GridBuchungen.Columns("Lohnkosten").Visible = CBool(blnAktiviert)
        blnLohnkostenAktiv = CBool(blnAktiviert)
    End Sub
    Private Sub GridBuchungen_ColumnStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnStateChangedEventArgs) Handles GridBuchungen.ColumnStateChanged
        ' When Lohnkosten is switched off, any state change on that column, such as a user showing
        ' it, sets Visible back to False.
        If e.Column Is GridBuchungen.Columns("Lohnkosten") Then
            If Not blnLohnkostenAktiv Then
                e.Column.Visible = blnLohnkostenAktiv
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads with the current filters and restrictions, just like F5Pressed below.
    ''' </summary>
    Private Sub cmdAktuallisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAktuallisieren.Click
        Call LoadBuchungen()
    End Sub

    Public Sub F5Pressed()
        LoadBuchungen()
    End Sub

    ''' <summary>
    ''' Bestimmung der Headerfarbe (wegen Filtern/Eingrenzungen) und Symbol-Darstellung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridBuchungen_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles GridBuchungen.CellPainting
        If e.RowIndex < 0 Then
            Try
                ' Only listed headers are drawn here. Every other header keeps the grid's default
                ' painting.
                If PaintedHeaders.IndexOf(GridBuchungen.Columns(e.ColumnIndex).Name) <> -1 Then
                    'Hintergrundbild
                    Dim gradientRect As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
                    Dim brushGradientCell As LinearGradientBrush
                    ' The brush is chosen by column name. Only the five flag columns use it below.
                    Select Case GridBuchungen.Columns(e.ColumnIndex).Name
                        Case "A"
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, Color.SandyBrown, LinearGradientMode.Vertical)
                        Case "ZA"
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, Color.LightPink, LinearGradientMode.Vertical)
                        Case "bez"
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, Drawing.ColorTranslator.FromHtml("#D1D1D1"), LinearGradientMode.Vertical)
                        Case "K"
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, Color.LightBlue, LinearGradientMode.Vertical)
                        Case "U"
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, Drawing.ColorTranslator.FromHtml("#B2FEDB"), LinearGradientMode.Vertical)
                        Case Else
                            brushGradientCell = New LinearGradientBrush(gradientRect, Color.White, GridBuchungen.ColumnHeadersDefaultCellStyle.BackColor, LinearGradientMode.Vertical)
                    End Select

                    Select Case GridBuchungen.Columns(e.ColumnIndex).Name
                        ' Filling, framing and text are drawn by hand because e.Handled = True
                        ' below suppresses the default header painting.
                        Case "A", "ZA", "bez", "K", "U"
                            e.Graphics.FillRectangle(brushGradientCell, gradientRect)
                            e.Graphics.DrawRectangle(Pens.Gray, gradientRect)

                            ' Alter Text der Spaltenköpfe übertragen
                            ' Create a StringFormat object with the each line of text, and 
                            ' the block of text centered on the page.
                            Dim headerFormat As New StringFormat()
                            headerFormat.Alignment = StringAlignment.Center
                            headerFormat.LineAlignment = StringAlignment.Center

                            e.Graphics.DrawString(GridBuchungen.Columns(e.ColumnIndex).HeaderCell.Value, Me.Font, System.Drawing.Brushes.Black, e.CellBounds, headerFormat)
                    End Select

                    Select Case GridBuchungen.Columns(e.ColumnIndex).Name
                        ' The icon condition tests all three restriction flags together. So
                        ' whichever of these headers is listed shows the icon when any one of the
                        ' flags is set.
                        Case "ProjektNr", "Mitarbeiter", "Datum"
                            e.PaintBackground(e.ClipBounds, False)

                            'Zeichnen der Filterimages
                            If blnProjektEingr = True Or blnMitarbeiterEingr = True Or blnDatumFilter = True Then
                                Dim FilterPicture As Image = My.Resources.Filter

                                Dim pt As Point = e.CellBounds.Location
                                ' Example: with a cell 100 pixels wide and an icon 16 pixels wide,
                                ' the offset is 79, which leaves the icon's right edge 5 pixels
                                ' inside the cell. The extra pixel in Y moves it down from the top
                                ' border.
                                Dim sizefilterpic As Integer = e.CellBounds.Width - FilterPicture.Width - 5
                                pt.X += sizefilterpic
                                pt.Y += 1

                                e.Graphics.DrawImage(FilterPicture, pt)
                            End If

                            Dim headerFormat As New StringFormat()
                            headerFormat.Alignment = StringAlignment.Center
                            headerFormat.LineAlignment = StringAlignment.Center

                            e.Graphics.DrawString(GridBuchungen.Columns(e.ColumnIndex).HeaderCell.Value, Me.Font, System.Drawing.Brushes.Black, e.CellBounds, headerFormat)
                        Case Else
                            'alle anderen Spalten bleiben gleich
                    End Select

                    ' Macht die Customisierung der Header
                    e.Handled = True
                End If
            Catch ex As Exception
                MsgBox(ex.Message & ": " & ex.StackTrace)
            End Try
        Else
            ' The first True among A, ZA, bez, K and U, in that order, picks the row colour, and
            ' white is the fallback. The colour goes into the row's DefaultCellStyle, so it takes
            ' effect as the row paints.
            Try
                If CBool(GridBuchungen.Rows(e.RowIndex).Cells("A").Value) Then
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.SandyBrown
                ElseIf CBool(GridBuchungen.Rows(e.RowIndex).Cells("ZA").Value) Then
                    'pdLightRed - LightPink
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf CBool(GridBuchungen.Rows(e.RowIndex).Cells("bez").Value) Then
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Drawing.ColorTranslator.FromHtml("#D1D1D1")
                ElseIf CBool(GridBuchungen.Rows(e.RowIndex).Cells("K").Value) Then
                    'pdLightRed - LightBlue
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf CBool(GridBuchungen.Rows(e.RowIndex).Cells("U").Value) Then
                    'pdLightRed - LightGreen
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Drawing.ColorTranslator.FromHtml("#B2FEDB")
                Else
                    GridBuchungen.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                End If
            Catch ex As Exception
                MsgBox("CellPainting: " & ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Header double clicks are ignored, and nothing happens in test mode. Art P runs "ShowProjekt"
    ''' and Art R runs "ShowRegieauftrag" through App.AccessApplication with the row's ProjektNr.
    ''' Any other Art does nothing.
    ''' </summary>
    Private Sub GridBuchungen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBuchungen.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If App.IsTest = False Then
            Dim row As DataGridViewRow = GridBuchungen.Rows(e.RowIndex)
            Dim strArt As String = UtilString.Convert(row.Cells("Art").Value)
            If strArt <> "" Then
                Dim strMode As String = ""
                If strArt = "P" Then
                    'ProjektModus
                    strMode = "ShowProjekt"
                ElseIf strArt = "R" Then
                    'ServiceModus
                    strMode = "ShowRegieauftrag"
                Else
                    'nix
                End If
                If strMode <> "" Then
                    App.AccessApplication.Run(strMode, UtilString.NZ(row.Cells("ProjektNr").Value))
                End If
            End If
        Else
            'nur debug
        End If
    End Sub


#Region "FilterEingrenzungenSpeichern"
    ''' <summary>
    ''' Only when the registry value chkFilterEingrSpeichern is True. The saved form is "employee
    ''' marker|project marker|filter key|from;to", with NULL for unused parts. Example: a restricted
    ''' employee and a Von-Bis range give
    ''' "Mitarbeiter|NULL|VonBis|&lt;FilterVon&gt;;&lt;FilterBis&gt;", and the current week alone
    ''' gives "NULL|NULL|AktKW|NULL;NULL". The restriction values themselves stay in their own
    ''' registry entries.
    ''' </summary>
    Public Sub FilterEingrSpeichern()

        Dim FilterSpeichern As Boolean = RegistryBool.GetSetting(Registry.RegistrySection.BuchungEingabe, "chkFilterEingrSpeichern", False)
        If FilterSpeichern Then
            Dim sMitarbeiterEingr As String = ""
            Dim sProjektEingr As String = ""
            Dim sAnzeigeDatum As String = ""
            Dim sAnzeigeVon As String = "NULL"
            Dim sAnzeigeBis As String = "NULL"
            Dim sTrennZeichen As String = "|"

            If blnMitarbeiterEingr Then
                sMitarbeiterEingr = "Mitarbeiter"
            Else
                sMitarbeiterEingr = "NULL"
            End If

            If blnProjektEingr Then
                sProjektEingr = "Projekt"
            Else
                sProjektEingr = "NULL"
            End If

            ' The ElseIf chain keeps the first set flag. Since the flags exclude each other, that
            ' is the single active filter.
            If blnHeute Then
                sAnzeigeDatum = "Heute"
            ElseIf blnGestern Then
                sAnzeigeDatum = "Gestern"
            ElseIf blnAktKW Then
                sAnzeigeDatum = "AktKW"
            ElseIf blnLeKW Then
                sAnzeigeDatum = "LeKW"
            ElseIf blnVLKW Then
                sAnzeigeDatum = "VLKW"
            ElseIf blnAktMo Then
                sAnzeigeDatum = "AktMo"
            ElseIf blnLeMo Then
                sAnzeigeDatum = "LeMo"
            ElseIf blnVLMo Then
                sAnzeigeDatum = "VLMo"
            ElseIf blnAktJa Then
                sAnzeigeDatum = "AktJa"
            ElseIf blnLeJa Then
                sAnzeigeDatum = "LeJa"
            ElseIf blnVLJa Then
                sAnzeigeDatum = "VLJa"
            ElseIf blnTop20 Then
                sAnzeigeDatum = "Top20"
            ElseIf blnTop50 Then
                sAnzeigeDatum = "Top50"
            ElseIf blnTop100 Then
                sAnzeigeDatum = "Top100"
            ElseIf blnLe20 Then
                sAnzeigeDatum = "Le20"
            ElseIf blnLe50 Then
                sAnzeigeDatum = "Le50"
            ElseIf blnLe100 Then
                sAnzeigeDatum = "Le100"
            ElseIf blnQ1 Then
                sAnzeigeDatum = "Q1"
            ElseIf blnQ2 Then
                sAnzeigeDatum = "Q2"
            ElseIf blnQ3 Then
                sAnzeigeDatum = "Q3"
            ElseIf blnQ4 Then
                sAnzeigeDatum = "Q4"
            ElseIf blnVonBis Then
                sAnzeigeDatum = "VonBis"
                ' The dates are written with ToString in the current culture, and
                ' FilterEingrSetzen reads them back with UtilDate.NZ.
                sAnzeigeVon = FilterVon.ToString()
                sAnzeigeBis = FilterBis.ToString()
            Else
                sAnzeigeDatum = "NULL"
            End If
            Dim FilterDaten As String = sMitarbeiterEingr & sTrennZeichen & sProjektEingr & sTrennZeichen & sAnzeigeDatum & sTrennZeichen & sAnzeigeVon & ";" & sAnzeigeBis
            RegistryStr.SaveSetting(Registry.RegistrySection.BuchungEingabe, "EingrFilter_Wert", FilterDaten, "|")
        End If
    End Sub

    ''' <summary>
    ''' Reverses FilterEingrSpeichern at form load. The fallback "|" splits into two parts, which
    ''' fails the more-than-three check, so every part stays NULL and nothing is restored. Markers
    ''' restore only the flags and header marks. A known filter key calls its handler, which loads
    ''' the grid, and unknown keys or NULL do nothing.
    ''' </summary>
    Private Sub FilterEingrSetzen()
        Dim FilterSpeichern As Boolean = RegistryBool.GetSetting(Registry.RegistrySection.BuchungEingabe, "chkFilterEingrSpeichern", False)

        If FilterSpeichern Then

            Dim strMitarbeiterEingr As String = "NULL"
            Dim strProjektEingr As String = "NULL"
            Dim strAnzeigeDatum As String = "NULL"
            Dim strDateiFilter As String = "NULL"
            Dim MitarbeiterEingr As String = ""
            Dim DPVon As Integer = -1
            Dim DPBis As Integer = -1

            Dim FilterDaten As String = RegistryStr.GetSetting(Registry.RegistrySection.BuchungEingabe, "EingrFilter_Wert", "|")
            If FilterDaten.Contains("|") Then
                Dim words As String() = FilterDaten.Split(CChar("|"))
                ' A saved value has four parts, and the fourth holds the range as "from;to".
                If words.Count > 3 Then
                    strMitarbeiterEingr = words(0)
                    strProjektEingr = words(1)
                    strAnzeigeDatum = words(2)
                    If words.Count = 4 Then
                        strDateiFilter = words(3)

                    End If
                End If
                'Anzeigefeld Angeben
                If Not strMitarbeiterEingr.Equals("NULL") Then
                    'Mitarbeiter-Eingrenzungs-Bild zeichnen beim Starten der Form
                    If Not PaintedHeaders.Contains("Mitarbeiter") Then
                        PaintedHeaders.Add("Mitarbeiter")
                    End If
                    Me.blnMitarbeiterEingr = True
                End If
                'Projekt-Eingrenzung angeben
                If Not strProjektEingr.Equals("NULL") Then
                    'Projekt_nr-Eingrenzungs-Bild zeichnen beim Starten der Form
                    If Not PaintedHeaders.Contains("ProjektNr") Then
                        PaintedHeaders.Add("ProjektNr")
                    End If
                    Me.blnProjektEingr = True
                End If

                Select Case strAnzeigeDatum
                    Case "Heute"
                        FilterHeute()
                    Case "Gestern"
                        FilterGestern()
                    Case "AktKW"
                        FilterAktKW()
                    Case "LeKW"
                        FilterLetzteKW()
                    Case "VLKW"
                        FilterVLetzteKW()
                    Case "AktMo"
                        FilterAktMonat()
                    Case "LeMo"
                        FilterLetzterMonat()
                    Case "VLMo"
                        FilterVLetzterMonat()
                    Case "AktJa"
                        FilterAktJahr()
                    Case "LeJa"
                        FilterLetztesJahr()
                    Case "VLJa"
                        FilterVLetztesJahr()
                    Case "Top20"
                        Top20()
                    Case "Top50"
                        Top50()
                    Case "Top100"
                        Top100()
                    Case "Le20"
                        FilterLetzte20()
                    Case "Le50"
                        FilterLetzte50()
                    Case "Le100"
                        FilterLetzte100()
                    Case "Q1"
                        FilterQ1()
                    Case "Q2"
                        FilterQ2()
                    Case "Q3"
                        FilterQ3()
                    Case "Q4"
                        FilterQ4()
                    Case "VonBis"
                        ' The range parses back with DateTime.MinValue and DateTime.MaxValue as
                        ' fallbacks. FilterVonBisLoad then applies the values FilterVon and
                        ' FilterBis hold at that point.
                        If strDateiFilter.Contains(";") Then
                            Dim words2 As String() = strDateiFilter.Split(CChar(";"))
                            If words2.Count = 2 Then
                                FilterVon = UtilDate.NZ(words2(0), DateTime.MinValue)
                                FilterBis = UtilDate.NZ(words2(1), DateTime.MaxValue)
                            End If
                        End If
                        FilterVonBisLoad()
                End Select
            End If
        End If
    End Sub
#End Region

#Region "Loader"

    Private Sub BWLoadBuchungen_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadBuchungen.DoWork
        LoadBuchungenAsync(e)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It closes the dialog and sets it to Nothing so the next LoadBuchungen
    ''' creates a fresh one. Formatting and sorting run only when the worker neither failed nor was
    ''' cancelled.
    ''' </summary>
    Private Sub BWLoadBuchungen_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadBuchungen.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.Close()
        End If
        objWaitDialog = Nothing

        If IsNothing(e.Error) And e.Cancelled = False Then
            Call EndLoadBuchungen()
        End If
    End Sub

    ''' <summary>
    ''' Requests cancellation and pumps messages until both workers stop. The pumping is needed
    ''' because LoadBuchungenAsync blocks in Invoke until the UI thread handles the call. IsBusy
    ''' also turns False only after the completion posted back to the UI thread has run.
    ''' </summary>
    Public Sub CloseBW()
        If BWLoadBuchungen.IsBusy Then
            BWLoadBuchungen.CancelAsync()
            While BWLoadBuchungen.IsBusy
                Application.DoEvents()
            End While
        End If
        If BWExcelExport.IsBusy Then
            BWExcelExport.CancelAsync()
            While BWExcelExport.IsBusy
                Application.DoEvents()
            End While
        End If
    End Sub

#End Region

#Region "Closing"
    ''' <summary>
    ''' Delete goes straight to BuchungLoeschen, and Ctrl+K opens the map for the first selected
    ''' row.
    ''' </summary>
    Private Sub GridBuchungen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridBuchungen.KeyDown
        If e.KeyCode = Keys.Delete Then
            Me.BuchungLoeschen()
        ElseIf e.Control AndAlso e.KeyCode = Keys.K Then
            AufKarteAnzeigen()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Scrolls to and selects the first row whose Datum equals the given date, time of day
    ''' included, and whose AdrNummer equals the employee. Exceptions are swallowed, and the cursor
    ''' is reset in the Finally block.
    ''' </summary>
    Public Sub ShowBuchungssatz(ByVal Datum As Date, ByVal Mitarbeiter As Integer)
        Cursor.Current = Cursors.WaitCursor
        Try
            For Each row2 As DataGridViewRow In GridBuchungen.Rows
                If UtilDate.NZ(row2.Cells("Datum").Value) = Datum And UtilInt.NZ(row2.Cells("AdrNummer").Value) = Mitarbeiter Then
                    GridBuchungen.FirstDisplayedScrollingRowIndex = row2.Index
                    GridBuchungen.SelectRow(row2.Index)
                    Exit For
                End If
            Next
        Catch ex As Exception

        Finally
            Cursor.Current = Nothing
        End Try
    End Sub

#Region "Excel-Kram"
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' The dialog is created once and reused. The export starts only while the export worker is
        ' idle, so a second click shows the dialog again without a second export.
        If IsNothing(objWaitExcelDialog) Then
            objWaitExcelDialog = New Velbefen.ImExportWarteFeld
        End If

        'Aufgreifen der ImportWarteFeld-Eigenschaften:
        objWaitExcelDialog.AnzeigeText = "Daten werden exportiert ..."
        objWaitExcelDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status
        Call objWaitExcelDialog.Show()

        'Bis zu diesem Zeitpunkt sollte das Progressdialog geöffnet worden sein.
        If BWExcelExport.IsBusy <> True Then
            ' Start the asynchronous operation.
            BWExcelExport.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Checks CheckExcel first, then builds one format entry per column name, with an optional
    ''' number or date format and a data type. It takes the grid's hidden column names as columns to
    ''' leave out, opens a new workbook, exports the grid's visible data table and shows the
    ''' workbook. Cancellation is checked between these steps.
    ''' </summary>
    Private Sub BWExcelExport_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWExcelExport.DoWork

        Dim ExcelCon1 As New ExcelCon
        Dim objZFBuchLstFmt As New ExcelConFeldFormatCollection

        If BWExcelExport.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If


        If ExcelCon1.CheckExcel Then



            'Diese Spaltennamen müssen genauso also bereits bei den Spaltennamen1 vorhanden sein.
            Dim NameSpalte As New Quatero.Basis.ExcelConFeldFormat("SatzID")
            objZFBuchLstFmt.Add(NameSpalte)

            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Art", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)


            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("ProjektNr", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("AdrNummer")
            objZFBuchLstFmt.Add(NameSpalte)



            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Mitarbeiter", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)


            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Datum", "ddd dd.MM.yyyy", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Zeit von", "HH:mm", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Zeit bis", "HH:mm", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Pausen", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDecimal)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Stunden", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDecimal)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Multi", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDecimal)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Lohnkosten", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDecimal)
            objZFBuchLstFmt.Add(NameSpalte)

            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Kostenstelle", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Lohnart")
            objZFBuchLstFmt.Add(NameSpalte)

            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("ZA", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("K", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("U", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("bez", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("A", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Bemerkung", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Überstunden", , Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("ÜKat", , Quatero.Basis.Datentypen.UtilDatentyp.TypString) 'Überstundenberechnungskategorie
            objZFBuchLstFmt.Add(NameSpalte)
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("Tag", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDecimal)
            objZFBuchLstFmt.Add(NameSpalte)


            ' Spelled like the header text FormatDGV sets, not like the data column AusloeseID.
            NameSpalte = New Quatero.Basis.ExcelConFeldFormat("AuslöseID")
            objZFBuchLstFmt.Add(NameSpalte)

            If BWExcelExport.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            'Der Collection zuordnen.
            ExcelCon1.FeldFormatColl = objZFBuchLstFmt

            ' Columns the user has hidden stay out of the export. Lohnkosten is among them while
            ' LohnkostenAktiviert is off.
            ExcelCon1.InvisibleColsColl = GridBuchungen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)


            If BWExcelExport.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            'Neue Datei erstellen.
            ExcelCon1.NewWorkbook(Nothing)

            If BWExcelExport.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ExcelCon1.Export(GridBuchungen.GetVisibleDataTable(), True)

            'Datei sichtbar machen.
            ExcelCon1.Show()
            If BWExcelExport.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closing and clearing the dialog lets the next export click create a new one.
    ''' </summary>
    Private Sub BWExcelExport_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWExcelExport.RunWorkerCompleted
        If Not IsNothing(objWaitExcelDialog) Then
            objWaitExcelDialog.Close()
        End If
        objWaitExcelDialog = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' The batch delete dialog is modal, and the grid reloads after it closes, whatever the result.
    ''' </summary>
    Private Sub btnZeitenStapelweiseLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeitenStapelweiseLoeschen.Click
        Dim frm As New ZeitErfBuchungenDatenStapelLoeschen()
        frm.ShowDialog()
        LoadBuchungen()
    End Sub

End Class
