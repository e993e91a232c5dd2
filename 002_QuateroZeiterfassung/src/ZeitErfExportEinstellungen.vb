' Settings panel for exporting time records: it collects a date range, a Kolonne, an export file
' path, CSV format options (header row, separator, value quote) or a configuration file, and hands
' them to the owning ZeitErfExport form through public properties. The constructor fills the
' separator and quote tables, and the Load handler binds them, the Kolonnen list and the config
' file list while blnIsLoading blocks the change handlers. After loading, each handled change
' updates its property and, if the registry flag for immediate preview is set, calls
' Main.Aktualisieren. Choosing a config file switches both this panel and Main into config mode,
' and btnExport then calls Main.CFGExport instead of Main.Export.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

Public Class ZeitErfExportEinstellungen

    Private _DatumVon As Date
    ''' <summary>
    ''' The getter reads the picker each time, so a value given to the setter lasts only until the
    ''' next read.
    ''' </summary>
    Public Property DatumVon() As Date
        Get
            _DatumVon = dtpVon.Value
            Return _DatumVon
        End Get
        Set(ByVal value As Date)
            _DatumVon = value
        End Set
    End Property

    Private _DatumBis As Date
    Public Property DatumBis() As Date
        Get
            _DatumBis = dtpBis.Value
            Return _DatumBis
        End Get
        Set(ByVal value As Date)
            _DatumBis = value
        End Set
    End Property

    Private _KolonneID As Integer
    ''' <summary>
    ''' Like the date properties, the getter returns the current cbKolonne.SelectedValue, converted
    ''' implicitly to Integer, whatever was last assigned.
    ''' </summary>
    Public Property KolonneID() As Integer
        Get
            _KolonneID = cbKolonne.SelectedValue
            Return _KolonneID
        End Get
        Set(ByVal value As Integer)
            _KolonneID = value
        End Set
    End Property

    ''' <summary>
    ''' Spaltenbez, Trennzeichen and Wertumschluss are set only by their change handlers after
    ''' loading, so they keep their defaults (False, Nothing) until the user changes the matching
    ''' control.
    ''' </summary>
    Public Property Spaltenbez As Boolean

    Public Property Trennzeichen As String

    Public Property Wertumschluss As String

    Public Property Export_Datei As String

    ''' <summary>
    ''' Set by CFGAktiviert and read by btnExport_Click to pick the export path.
    ''' </summary>
    Private Property CFGExport As Boolean

    Private Property Main As ZeitErfExport

    Public Property CFGPath As String
    Public Property CFGDatei As String

    Dim CFGFiles() As IO.FileInfo

    Dim dtTrennzeichen As New DataTable
    Dim dtWertumschluss As New DataTable
    Dim dtCFGDateien As New DataTable

    ''' <summary>
    ''' True during the Load handler so the change handlers ignore values set while the controls are
    ''' filled.
    ''' </summary>
    Dim blnIsLoading As Boolean = False

    ''' <summary>
    ''' Read once when the instance is created, with False as the default; later registry changes
    ''' don't affect an open panel.
    ''' </summary>
    Dim blnExportSofortVorschau As Boolean = RegistryBool.GetSetting(RegistrySection.Berichtsausgabe, "chkExportSofortVorschau", False)

    Public Sub New(ByVal Parent As ZeitErfExport)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Main = Parent
        ' The tables must exist before the Load handler passes them to the multi-column combo
        ' boxes.
        fillDatatables()
    End Sub

    Private Sub fillDatatables()
        'Spaltenüberschriften generieren
        Dim dcZeichen1 As New DataColumn()
        Dim dcZeichen2 As New DataColumn()
        Dim dcBezeichnung1 As New DataColumn()
        Dim dcBezeichnung2 As New DataColumn()
        dcZeichen1.DataType = System.Type.GetType("System.String")
        dcBezeichnung1.DataType = System.Type.GetType("System.String")
        dcZeichen2.DataType = System.Type.GetType("System.String")
        dcBezeichnung2.DataType = System.Type.GetType("System.String")
        dcZeichen1.ColumnName = "Zeichen"
        dcBezeichnung1.ColumnName = "Bezeichnung"
        dcZeichen2.ColumnName = "Zeichen"
        dcBezeichnung2.ColumnName = "Bezeichnung"
        dtTrennzeichen.Columns.Add(dcZeichen1)
        dtTrennzeichen.Columns.Add(dcBezeichnung1)
        dtWertumschluss.Columns.Add(dcZeichen2)
        dtWertumschluss.Columns.Add(dcBezeichnung2)

        Dim dr As DataRow = dtTrennzeichen.NewRow
        dr("Zeichen") = ";"
        dr("Bezeichnung") = "Semikolon"
        dtTrennzeichen.Rows.Add(dr)
        dr = dtTrennzeichen.NewRow()
        dr("Zeichen") = "#"
        dr("Bezeichnung") = "Raute"
        dtTrennzeichen.Rows.Add(dr)
        dr = dtTrennzeichen.NewRow()
        dr("Zeichen") = ","
        dr("Bezeichnung") = "Komma"
        dtTrennzeichen.Rows.Add(dr)
        dr = dtTrennzeichen.NewRow()
        dr("Zeichen") = ":"
        dr("Bezeichnung") = "Doppelpunkt"
        dtTrennzeichen.Rows.Add(dr)

        Dim drw As DataRow = dtWertumschluss.NewRow
        drw("Zeichen") = "'"
        drw("Bezeichnung") = "einfaches Hochkomma"
        dtWertumschluss.Rows.Add(drw)
        drw = dtWertumschluss.NewRow()
        ' A VB string literal of four quote characters holds a single double quote.
        drw("Zeichen") = """"
        drw("Bezeichnung") = "doppeltes Hochkomma"
        dtWertumschluss.Rows.Add(drw)
    End Sub

    Private Sub LoadMCCB()
        Dim strColAnzeigen() As String = {"Zeichen", "Bezeichnung"}
        ' Both combo boxes show Zeichen and Bezeichnung with column widths 50 and 100.
        mccbTrennzeichen.MehrspaltigeComboBoxSetzen(dtTrennzeichen, 2, strColAnzeigen, "50;100")
        mccbWertumschluss.MehrspaltigeComboBoxSetzen(dtWertumschluss, 2, strColAnzeigen, "50;100")
    End Sub

    ''' <summary>
    ''' Called only from the Load handler; it adds the two columns to dtCFGDateien each time it
    ''' runs.
    ''' </summary>
    Private Sub LoadCFG_Datei()
        Try

            Dim dcBezeichnung As New DataColumn()
            Dim dcDatei As New DataColumn()
            dcBezeichnung.DataType = System.Type.GetType("System.String")
            dcDatei.DataType = System.Type.GetType("System.String")
            dcBezeichnung.ColumnName = "Bezeichnung"
            dcDatei.ColumnName = "Datei"
            dtCFGDateien.Columns.Add(dcBezeichnung)
            dtCFGDateien.Columns.Add(dcDatei)

            ' The config folder is a "cfg" subfolder next to the path part of the data path.
            CFGPath = UtilString.MakeDirNameWithBackSlash(UtilString.BackslashAnhängen(UtilString.GetPathName(Quatero.Basis.App.ProgPfad.DatenPfad)) & "cfg")
            Dim CFGFolder As New System.IO.DirectoryInfo(CFGPath)
            ' Only files whose names start with "ZeitErf" are listed.
            CFGFiles = CFGFolder.GetFiles("ZeitErf*")

            Dim drCFG As DataRow
            Dim CFGBeschr As String

            dtCFGDateien.Clear()
            For Each CFGFile As System.IO.FileInfo In CFGFiles
                CFGBeschr = ""
                ' .cfg and .cs files get a description from the matching CFGBasis reader; other
                ' matching files are still listed, with an empty description.
                If CFGFile.Extension.ToLower = ".cfg" Then
                    CFGBeschr = CFG.Basis.CFGBasis.GetCFGBeschreibung(CFGPath & "\" & CFGFile.Name)
                ElseIf CFGFile.Extension.ToLower = ".cs" Then
                    CFGBeschr = CFG.Basis.CFGBasis.GetCSBeschreibung(CFGPath & "\" & CFGFile.Name)
                End If
                drCFG = dtCFGDateien.NewRow()
                drCFG("Bezeichnung") = CFGBeschr
                drCFG("Datei") = CFGFile.Name
                dtCFGDateien.Rows.Add(drCFG)
            Next

            Dim strColAnzeigen() As String = {"Bezeichnung", "Datei"}
            ' Bezeichnung is the first shown column and Datei the second, which is why
            ' cbCFG_Datei_ValueChanged reads Col2 to get the file name.
            mccbCFGDatei.MehrspaltigeComboBoxSetzen(dtCFGDateien, 2, strColAnzeigen, "300;50")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadKolonnen()
        cbKolonne.DisplayMember = "KolonneName"
        cbKolonne.ValueMember = "KolonneID"
        ' DisplayMember and ValueMember are set before DataSource so the binding uses them at
        ' once.
        cbKolonne.DataSource = ZeitErfConnect.SqlConnector.GetData("SELECT KolonneID, KolonneName FROM Kolonnen_Definition")
    End Sub

    Private Sub ZeitErfExportEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnIsLoading = True
        txtExportDatei.Text = RegistryStr.GetSetting(RegistrySection.Berichtsausgabe, "ZeitenExportieren_ExportDatei")
        LoadMCCB()
        LoadKolonnen()
        LoadCFG_Datei()
        ' The default range runs from one month before now up to now.
        dtpVon.Value = Date.Now.AddMonths(-1)
        dtpBis.Value = Date.Now
        ' Assigning the properties here only stores the values; their getters read the pickers
        ' again later.
        DatumVon = dtpVon.Value
        DatumBis = dtpBis.Value
        ' With immediate preview on, Main refreshes once here, while blnIsLoading is still True.
        If blnExportSofortVorschau = True Then
            Main.Aktualisieren()
        End If
        blnIsLoading = False
    End Sub

    Private Sub btnExpDatei_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpDatei.Click
        ExportDateiSuchen()
    End Sub

    Private Sub txtExportDatei_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txtExportDatei.PreviewKeyDown
        ' Enter with a path to a missing file offers to create it. Yes creates it if its folder
        ' exists, No opens the folder browser, and any other answer leaves the text unchanged.
        ' Enter on an existing file does nothing.
        If e.KeyCode = Keys.Enter Then
            If Not System.IO.File.Exists(txtExportDatei.Text) Then
                Dim rc As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Die angegebene Datei existiert nicht." & vbNewLine & "Soll die Datei angelegt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Datei anlegen", "andere Datei auswählen", "ZeitErfExportEinst", "DateiNichtGefunden", "Datei nicht gefunden")
                If rc = EvrovanMsgBoxResult.EvrovanYes Then
                    If System.IO.Directory.Exists(UtilString.GetPathName(txtExportDatei.Text)) Then
                        Try
                            ' Create returns an open stream, which is disposed at once so the
                            ' empty file is not left locked.
                            IO.File.Create(txtExportDatei.Text).Dispose()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Else
                        MessageBox.Show("Das angegebene Verzeichnis existiert nicht.", "Falsches Verzeichnis", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                ElseIf rc = EvrovanMsgBoxResult.EvrovanNo Then
                    ExportDateiSuchen()
                Else
                    Exit Sub
                End If
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a folder is chosen; the file name is always Export.csv. For example, choosing D:\Daten
    ''' sets the text to D:\Daten\Export.csv, and TextChanged then stores it in the registry.
    ''' </summary>
    Private Sub ExportDateiSuchen()
        Dim oFD As New FolderBrowserDialog
        oFD.SelectedPath = UtilString.GetPathName(txtExportDatei.Text)
        If oFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtExportDatei.Text = oFD.SelectedPath & "\Export.csv"
        End If
    End Sub

    ''' <summary>
    ''' Handles CloseUp rather than ValueChanged, so the property and preview update only when the
    ''' dropdown closes.
    ''' </summary>
    Private Sub dtpVon_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpVon.CloseUp
        If blnIsLoading = False Then
            DatumVon = dtpVon.Value
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()

            End If
        End If
    End Sub

    Private Sub dtpBis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBis.CloseUp

        If blnIsLoading = False Then
            DatumBis = dtpBis.Value
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()
            End If
        End If
    End Sub

    Private Sub cbKolonne_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKolonne.SelectedValueChanged
        If blnIsLoading = False Then
            KolonneID = cbKolonne.SelectedValue
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()
            End If
        End If
    End Sub

    Private Sub chbSpaltenbez_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbSpaltenbez.CheckedChanged
        If blnIsLoading = False Then
            Spaltenbez = chbSpaltenbez.Checked
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Not guarded by blnIsLoading, so it also runs when the list is bound during loading. A
    ''' non-empty file name turns config mode on in both Main and this panel; no selection or an
    ''' empty name turns it off.
    ''' </summary>
    Private Sub cbCFG_Datei_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mccbCFGDatei.SelectedValueChanged
        If Not IsNothing(mccbCFGDatei.SelectedItem) Then
            CFGDatei = mccbCFGDatei.SelectedItem.Col2
        Else
            CFGDatei = ""
        End If
        If CFGDatei <> "" Then
            Main.CFGAktiviert(True)
            CFGAktiviert(True)
        Else
            Main.CFGAktiviert(False)
            CFGAktiviert(False)
        End If
    End Sub

    ''' <summary>
    ''' In config mode the header, separator and quote controls are disabled, and CFGExport records
    ''' the mode for btnExport_Click.
    ''' </summary>
    Private Sub CFGAktiviert(ByVal blnAktiviert As Boolean)
        lbSpaltenbez.Enabled = Not blnAktiviert
        chbSpaltenbez.Enabled = Not blnAktiviert
        lblTrennz.Enabled = Not blnAktiviert
        mccbTrennzeichen.Enabled = Not blnAktiviert
        lblWertumsch.Enabled = Not blnAktiviert
        mccbWertumschluss.Enabled = Not blnAktiviert
        CFGExport = blnAktiviert
    End Sub

    ''' <summary>
    ''' Runs on every text change, including those made by the Load handler and ExportDateiSuchen,
    ''' and stores the path in the registry each time.
    ''' </summary>
    Private Sub txtExportDatei_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExportDatei.TextChanged
        Export_Datei = txtExportDatei.Text
        RegistryStr.SaveSetting(RegistrySection.Berichtsausgabe, "ZeitenExportieren_ExportDatei", Export_Datei, "C:\Export.csv")
    End Sub

    Private Sub mccbTrennzeichen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mccbTrennzeichen.SelectedValueChanged
        If blnIsLoading = False Then
            Trennzeichen = mccbTrennzeichen.Text
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()
            End If
        End If
    End Sub

    Private Sub mccbWertumschluss_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mccbWertumschluss.SelectedValueChanged
        If blnIsLoading = False Then
            Wertumschluss = mccbWertumschluss.Text
            If blnExportSofortVorschau = True Then
                Main.Aktualisieren()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the same registry value as txtExportDatei_ValueChanged, for callers outside this
    ''' panel.
    ''' </summary>
    Public Sub AllesSpeichern()
        RegistryStr.SaveSetting(RegistrySection.Berichtsausgabe, "ZeitenExportieren_ExportDatei", txtExportDatei.Text, "C:\Export.csv")
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' CFGExport is only True after a config file was selected through
        ' cbCFG_Datei_ValueChanged.
        If CFGExport Then
            Main.CFGExport()
        Else
            Main.Export()
        End If

    End Sub
End Class
