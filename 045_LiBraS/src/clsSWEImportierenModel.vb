Option Compare Text

Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bestellung_ImportDefTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Bestellung_ImportDef_DetailsTableAdapters
Imports LiBraS.Artikel.Datenzugriff
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.IO
Imports System.Windows
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.WPF

Public Class clsSWEImportierenModel
    Inherits clsExcelImport

    Private strDateiname As String
    Private objParentDefinitionenForm As frmSWEImportDefinitionen


    Public Property Dateiname() As String
        Get
            Return strDateiname
        End Get
        Set(ByVal value As String)
            strDateiname = value
            PropertyChanged("Dateiname")
            ' Start-import availability depends on the file existing, so it is re-evaluated on
            ' every change.
            CmdStartImport.RaiseCanExecuteChanged()
        End Set
    End Property
    ''' <summary>
    ''' Die einfache Eingabemöglichkeit zum Bezeichner der Importoption
    ''' Beim Absenden wird - sofern die Option noch nicht existiert - ein Eintrag im Importdef erstellt.
    ''' Muss beim Import eine Importdefinition gewählt sein ist diese Eingabe nicht aktiv!
    ''' </summary>
    Public Property EingabeOptionBezeichnung() As String
        Get
            ' With no option selected, the input shows empty.
            If Not GewaehlteOptionEinstellung Is Nothing Then Return GewaehlteOptionEinstellung.Bezeichnung
            Return ""
        End Get
        Set(ByVal value As String)
            ' Null or empty input is ignored. When an option is already selected, the input
            ' changes nothing, so an existing option cannot be renamed here.
            If Not value Is Nothing AndAlso value <> "" Then
                If GewaehlteOptionEinstellung Is Nothing Then
                    ' The new header is saved to the database at once, unlike the column details,
                    ' which wait for CmdSaveChanges.
                    ListeBestellPosOptionen.Add(New ImportBestellPosOption(objDTDefKopf.AddArtikel_Bestellung_ImportDefRow(value, 0, "", "", 0)))
                    ' Last is the option that was just added.
                    GewaehlteOptionEinstellung = ListeBestellPosOptionen.Last
                    Using objAdapterKopf As New Artikel_Bestellung_ImportDefTableAdapter
                        objAdapterKopf.Update(objDTDefKopf)
                    End Using
                End If
            End If
        End Set
    End Property


    Private WithEvents _CmdSelectQuelldatei As New UiDelegateCommand(AddressOf Exec_CmdSelectQuelldatei)
    Public ReadOnly Property CmdSelectQuelldatei()
        Get
            Return _CmdSelectQuelldatei
        End Get
    End Property
    Private Function Exec_CmdSelectQuelldatei(ByVal obj As Object) As Boolean
        Dim openfiledialog As New OpenFileDialog    ' Dateiauswahldialog

        ' The Excel filter applies only to Excel-format import settings. Otherwise any file may be
        ' picked.
        If Not GewaehlteImportEinstellung Is Nothing AndAlso GewaehlteImportEinstellung.Format = 0 Then openfiledialog.Filter = "Excel Dateien | *.xls; *.xlsx"
        openfiledialog.FileName = "*.*"
        If openfiledialog.ShowDialog() Then
            Dateiname = openfiledialog.FileName
        End If
        Return True
    End Function


    Private WithEvents _CmdLoadSpaltenkoepfe As New UiDelegateCommand(AddressOf Exec_LoadSpaltenkoepfe)
    Public ReadOnly Property CmdLoadSpaltenkoepfe() As UiDelegateCommand
        Get
            Return _CmdLoadSpaltenkoepfe
        End Get
    End Property
    Private Function Exec_LoadSpaltenkoepfe(ByVal obj As Object) As Boolean
        If Not GewaehlteOptionEinstellung Is Nothing Then
            Select Case GewaehlteOptionEinstellung.Format
                Case 0
                    LoadSpaltenkoepfeAusExcel()
                Case Else

            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Liest die Spaltenköpfe in die passende Tabelle ein.
    ''' Danach kann man bei Bedarf den Importtyp ändern wegen ungleichen CSV Formats der Dateien!
    ''' </summary>
    Private WithEvents _CmdSpaltenkoepfeUebernehmen As New UiDelegateCommand(AddressOf CanExec_SpaltenkoepfeUebernehmen, AddressOf Exec_SpaltenkoepfeUebernehmen)

    Public ReadOnly Property CmdSpaltenkoepfeUebernehmen() As UiDelegateCommand
        Get
            Return _CmdSpaltenkoepfeUebernehmen
        End Get
    End Property
    Private Function CanExec_SpaltenkoepfeUebernehmen(ByVal obj As Object) As Boolean
        ' Ausführbar, wenn eine Option zur Einstellung gewählt ist, diese als Excel und eine Exceldatei geöffnet ist.
        '  ausserdem auch nur wenn in der Tabelle ein Bereich gewählt ist
        If Not GewaehlteOptionEinstellung Is Nothing AndAlso GewaehlteOptionEinstellung.Format = 0 AndAlso Not objWrkBk Is Nothing Then
            Try
                Dim sheet As Excel.Worksheet = objWrkBk.ActiveSheet
                Dim objChoosedCells As Excel.Range = objExcel.Selection
                Dim intRow As Integer = 0
                'Ist nur eine Row im Bereich? Keine aktive Zelle zählt als OK. Wenn mehr als eine, prüfen ob alle die gleiche Row haben
                For Each ccell As Excel.Range In objChoosedCells
                    If intRow = 0 Then
                        intRow = ccell.Row
                    Else
                        If Not (ccell.Row = intRow) Then
                            Return False
                        End If
                    End If
                Next
                ' Excel row numbers start at 1, so 0 means no cell was visited. An empty selection
                ' therefore disables the command.
                Return intRow > 0
            Catch ex As Exception
                ' Any COM failure, such as the workbook or Excel having been closed, drops the
                ' workbook reference. The command then stays disabled until headers are loaded
                ' again.
                objWrkBk = Nothing
                Return False
            End Try

        Else
            Return False
        End If

    End Function
    Private Function Exec_SpaltenkoepfeUebernehmen(ByVal obj As Object) As Boolean
        If Not GewaehlteOptionEinstellung Is Nothing AndAlso GewaehlteOptionEinstellung.Format = 0 AndAlso Not objWrkBk Is Nothing Then
            'Einen Zugeordnete EinstellungsKopf gewählt - Excel als Format und Verbindung zum Excel aus Datei steht - Spaltenköpfe ausschneiden
            Dim sheet As Excel.Worksheet = objWrkBk.ActiveSheet
            Dim objChoosedCells As Excel.Range = objExcel.Selection
            Dim intRow As Integer = 0
            ' This flag is taken once, before the loop. If the definition starts empty, no
            ' duplicate check runs for the whole selection, so a selection of "Menge", "Menge"
            ' adds two details. If it already had entries, each added header joins ImportSpez and
            ' repeats in the selection are skipped.
            Dim blnLeereEinstellung As Boolean = GewaehlteOptionEinstellung.ImportSpez.Count = 0
            Dim blnInsert As Boolean = True

            'jede Zelle betrachten

            For Each ccell As Excel.Range In objChoosedCells
                If Not blnLeereEinstellung Then
                    blnInsert = True
                    For Each ImSpez In GewaehlteOptionEinstellung.ImportSpez
                        ' Under Option Compare Text this is case-insensitive, so "Menge" and
                        ' "MENGE" count as the same header. The displayed cell text is compared,
                        ' not the cell value.
                        If ImSpez.ColumnHeader = ccell.Text Then
                            blnInsert = False
                            Exit For
                        End If
                    Next
                End If

                If blnInsert Then
                    'Nun noch das Detail hier Anfügen mit Add und Row 
                    Dim rowDefDetail As tblArtikel_Bestellung_ImportDef_Details.Artikel_Bestellung_ImportDef_DetailsRow = GewaehlteOptionEinstellung.DTDefDetail.AddArtikel_Bestellung_ImportDef_DetailsRow(GewaehlteOptionEinstellung.Row.ID, ccell.Text, 0)
                    'Zuordnung in ImportSpez anfügen, änderung sollte via Eventing schon angekommen sein.
                    GewaehlteOptionEinstellung.ImportSpez.Add(New ImportSpaltenZuordnung(rowDefDetail))
                End If
            Next

            ' Eventing Zuordnung ändern um neu durchlauf der UI zu triggern
            GewaehlteOptionEinstellung.PropertyChanged("ImportSpez")

            Return intRow > 0
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Konstruktor: Setzt Referenz zur Elternform zur Dispatcher basierten Aktualisierung der Excel Spaltenköpfe in der UI.
    ''' </summary>
    ''' <param name="_ParentDefinitionenForm"></param>
    Public Sub New(ByVal _ParentDefinitionenForm As frmSWEImportDefinitionen)
        objParentDefinitionenForm = _ParentDefinitionenForm
    End Sub

    ''' <summary>
    ''' Liest die Spalten der Quelldatei als Spaltenöpfe
    ''' </summary>
    Private Sub LoadSpaltenkoepfeAusExcel()
        Dim openfiledialog As New OpenFileDialog    ' Dateiauswahldialog
        Dim strDateiname As String

        EvrovanWpfMsgBox.ShowSimple("Es folgt ein Dateiauswahldialog. Bitte wählen Sie die Datei die eine Importdefinition festgelegt werden soll!", "Spaltenköpfe auslesen", "Ok")

        openfiledialog.Filter = "Excel Dateien | *.xls; *.xlsx"
        If openfiledialog.ShowDialog() Then

            strDateiname = openfiledialog.FileName
            ' Excel is shown so the user can mark the header row there.
            ' CanExec/Exec_SpaltenkoepfeUebernehmen read that selection.
            objExcel = New Excel.Application
            objExcel.Visible = True
            objWrkBk = objExcel.Workbooks.Open(strDateiname)
        End If
    End Sub

    Private WithEvents _CmdLieferantWaehlen As New UiDelegateCommand(AddressOf Exec_CmdLieferantWaehlen)
    Public ReadOnly Property CmdLieferantWaehlen() As UiDelegateCommand
        Get
            Return _CmdLieferantWaehlen
        End Get
    End Property
    ''' <summary>
    ''' Lieferantenauswahl fürs merken einer Lieferantnummer (dann wird implizit bei importen des Stammes kein Lieferant gesucht und zugeordnet!)
    ''' </summary>
    ''' <param name="obj"></param>
    Private Function Exec_CmdLieferantWaehlen(ByVal obj As Object) As Boolean
        Dim objLieferant As Adresse

        objLieferant = Adresse.Suchen(AdrGruppe.Lieferant)
        If Not objLieferant Is Nothing Then
            GewaehlteOptionEinstellung.VorgabeLieferantNr = objLieferant.Nummer
        End If

        Return True
    End Function


    Private WithEvents _CmdStartImport As New UiDelegateCommand(AddressOf CanExec_CmdStartImport, AddressOf Exec_CmdStartImport)
    Public ReadOnly Property CmdStartImport() As UiDelegateCommand
        Get
            Return _CmdStartImport
        End Get
    End Property

    ''' <summary>
    ''' Ausführbar, wenn die gewählte Quelldatei existiert.
    ''' </summary>
    ''' <param name="obj"></param>
    Private Function CanExec_CmdStartImport(ByVal obj As Object) As Boolean
        ' File.Exists returns False for Nothing or empty paths, so import stays disabled until a
        ' file is chosen.
        Return File.Exists(Dateiname)
    End Function

    ''' <summary>
    ''' Absendevorgang
    ''' </summary>
    ''' <param name="obj">Nichts</param>
    ''' <returns>immer true</returns>
    Public Function Exec_CmdStartImport(ByVal obj As Object) As Boolean

        ' Importvorgang starten
        Me.StartImport(Dateiname, GewaehlteImportEinstellung)
        Return True
    End Function


    Private WithEvents _CmdOptionen As New UiDelegateCommand(AddressOf Exec_CmdOptionen)
    Public ReadOnly Property CmdOptionen() As UiDelegateCommand
        Get
            Return _CmdOptionen
        End Get
    End Property
    ''' <summary>
    ''' Zeigt das Definitionsfenster an
    ''' </summary>
    ''' <param name="obj"></param>
    Public Function Exec_CmdOptionen(ByVal obj As Object) As Boolean
        Dim objParentDefinitionenForm As New frmSWEImportDefinitionen

        ' The new window replaces the stored reference, so the GotFocus handler is attached to
        ' each newly created window.
        Me.objParentDefinitionenForm = objParentDefinitionenForm
        'Vergessene Bindung des FormVkntrollers mit dem Modell:
        AddHandler Me.objParentDefinitionenForm.GotFocus, AddressOf ImportDef_GotFocus

        ' The window binds to this same model, so options and mappings edited there are the ones
        ' saved and imported here.
        objParentDefinitionenForm.DataContext = Me
        objParentDefinitionenForm.ShowDialog()

        Return True

    End Function

    Private WithEvents _CmdSaveChanges As New UiDelegateCommand(AddressOf Exec_CmdSaveChanges)
    Public ReadOnly Property CmdSaveChanges() As UiDelegateCommand
        Get
            Return _CmdSaveChanges
        End Get
    End Property
    Private Function Exec_CmdSaveChanges(ByVal obj As Object) As Boolean
        Using Adapter As New Artikel_Bestellung_ImportDefTableAdapter
            Adapter.Update(objDTDefKopf)
        End Using

        ' The header table is saved first because every detail row carries its header row's ID.
        Using Adapter As New Artikel_Bestellung_ImportDef_DetailsTableAdapter
            For Each bp As ImportBestellPosOption In ListeBestellPosOptionen
                Adapter.Update(bp.DTDefDetail)
            Next
        End Using

        Return True
    End Function

    Private Sub ImportDef_GotFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If Not GewaehlteOptionEinstellung Is Nothing Then
            ' Only Excel-format options read headers from the Excel selection.
            If GewaehlteOptionEinstellung.Format = 0 Then CmdSpaltenkoepfeUebernehmen.RaiseCanExecuteChanged()

        End If
    End Sub

End Class
