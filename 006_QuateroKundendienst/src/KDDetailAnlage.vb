Imports Quatero.RegieDaten
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' Detail form for one heating system. The header fields map to KDAnlage. The grid edits the
''' equipment rows of the table chosen by MakroID. The line number ZeilenNr orders the rows and
''' picks the input suggestions.
''' </summary>
Public Class KDDetailAnlage
    Inherits EvrovanForm
    Implements IKDDetailForm, IKDDetailFormBase


    ''' <summary>Der Anlage Datensatz der angezeigt wird,
    ''' Memory Time der Anlage Daten </summary>
    ''' <remarks>sichert die Anlage bevor die Tree Node gewechselt wird</remarks>
    Public Property Anlage() As KDAnlage

    ''' <summary>Main Form für Tree und Detail Forms mit Ebenen Menü</summary>
    Public Property MainForm() As IBaumMainForm Implements IKDDetailForm.MainForm
    ''' <summary>Das TreeView Control lesen/setzen
    ''' </summary>
    Public Property KDBaum() As KDBaumProvider Implements IKDDetailForm.KDBaum
 

    Private WithEvents cmbEingabeMenüAuswahlComboBox As ComboBox

#Region "Create"

    ''' <summary>
    ''' Parameterless constructor for the designer. Without a main form and tree, the right-click
    ''' form menu never opens and the help context is left alone.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Erzeugt eine neue Instanz der KDDetailAnlage-Klasse.
    ''' </summary>
    ''' <param name="nMainForm">Das MainForm, in dem diese Instanz angezeigt wird.</param>
    ''' <param name="nKDBaum">Baum-Provider, der das Auftragskontexmenü erzeug </param>
    Public Sub New(ByVal nMainForm As IBaumMainForm,
                   ByVal nKDBaum As KDBaumProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.MainForm = nMainForm
        ' The help context is only set on the hosting main form when there is one.
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KundendienstAnlage
        End If
        Me.KDBaum = nKDBaum


        ' The hosted ComboBox is kept in a WithEvents field so its SelectionChangeCommitted can be
        ' handled below.
        Me.cmbEingabeMenüAuswahlComboBox = Me.cmbEingabeMenüAuswahl.ComboBox

        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

        Me.EvrovanFormControlsEnabledSetzen = True
        ' The grid is excluded from the automatic enabling so it stays scrollable when editing is
        ' off. SetStatusLayout switches its editing per column through ReadOnly instead.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.AddRange(New Control() {Me.grdAnlagen})


        ' Eingabemenü ein/aus und Anzahl Max Datensätze aus Registry/Vorgabe einlesen (nicht jedesmal bei der eingabe)
        Me._AnlageEingabemenüAnzeigen = Registry.RegistryBool.GetSetting(Registry.RegistrySection.KundendienstAnlageEingabefenster, "AnlageEingabeMenüAnzeigen", True)
        ' Caps the TOP clause of both suggestion queries. When no value is set, 1000 rows are
        ' used.
        Me._AnlageEingebemenüMaxDatensätze = Basis.Vorgaben.VorgabeInt.GetVorgabewert("KD_AnlageEingabeMenüMaxSätze", 1000)


    End Sub

    Private Sub KDDetailAnlage_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub

  
    Private Sub KDDetailAnlage_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Speichern(True)
    End Sub

    Private Sub LoadEingabeMenüAuswahlCombo()

        Me.cmbEingabeMenüAuswahl.ComboBox.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Allgemein;1;Favoriten")
        Me.cmbEingabeMenüAuswahl.ComboBox.DisplayMember = "Display"
        Me.cmbEingabeMenüAuswahl.ComboBox.ValueMember = "Value"

        ' Uses the same per-MakroID registry key as the dropdown columns and SetSelectedTabIndex,
        ' so combo and dropdowns start on the same tab.
        Me.cmbEingabeMenüAuswahl.ComboBox.SelectedValue = Registry.RegistryInt.GetSetting(Registry.RegistrySection.KundendienstAnlageEingabefenster, "AnlageEingabeMenü_" & Me.Anlage.MakroID & "_SelectedTabIdx", 0)

    End Sub

  
#End Region

#Region "Methoden"
    ''' <summary>
    ''' Zeigt den übergebenen Anlage Kopfdaten in einem interten Tab Seite an
    ''' </summary>
    ''' <param name="nAnlage">Die Anlage whichen angezeigt werden soll</param>
    Public Sub ShowAnlage(ByVal nAnlage As KDAnlage)
        ShowAnlage(nAnlage, False)
    End Sub
    ''' <summary>
    ''' Zeigt den übergebenen Anlage Kopfdaten in einem interten Tab Seite an
    ''' </summary>
    ''' <param name="nAnlage">Die Anlage whichen angezeigt werden soll</param>
    ''' <param name="nImmerLaden">Wahr, um DB-Daten anzuzeigen unbedingt noch einmal laden</param>
    Public Sub ShowAnlage(ByVal nAnlage As KDAnlage,
                          ByVal nImmerLaden As Boolean)
        If (nAnlage Is Nothing) Then Return

        ' True Wenn nur die Daten der Anlage geändert werden und die Kontrollelemente laden nicht ausgelöst wird 
        Me._IsLoading = True

        ' Paste stays off after every load until a row is copied again in this form.
        BindingNavigatorInsertItem.Enabled = False


        If (Not Me.KDBaum Is Nothing) Then Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = Me.KDBaum.BearbeitenStatus

        If Not Me.Anlage Is Nothing Then
            ' The same system without a forced reload keeps the grid and its unsaved edits.
            ' _IsLoading must be reset before leaving here.
            If (Me.Anlage.AnlageID = nAnlage.AnlageID) Then
                If (Not nImmerLaden) Then
                    Me._IsLoading = False
                    Exit Sub
                End If
            Else
                ' Switching to another system saves the previous one first. True skips the reload,
                ' which would otherwise load the old system again.
                Me.Speichern(True)
            End If
        End If
        Me.Anlage = nAnlage
        ' Damit der Eingaben Mgr alle Wert der Anlage hat
        Me.Anlage.Nachlesen()

        ' Column layout is stored per equipment table, because each MakroID has its own columns.
        grdAnlagen.EvrovanDGVRegistryKey = "KdDetailAnlage_grdAnlagen" & "_" & Me.Anlage.MakroID

        Me.txtAnlageBezeichnung.Text = UtilString.NZ(Anlage.Bezeichnung)
        Me.chkMarkiert.Checked = Anlage.Markiert

        ' Aktuelle Anlage ist verriegelt für das BE Interface
        Me.chkGesperrt.Checked = Anlage.Gesperrt
        ' Cleared after loading so that only a user change of the lock is reported to
        ' KDAnlage.Speichern.
        Me._GesperrtGeändert = False

        ' Ausstattungstabelle und Zeilen aus VSTD laden
        Dim Tablename As String = KDAusstattungProvider.GetAusstattungsTableName(Me.Anlage.MakroID)
        ' Rows arrive sorted by ZeilenNr. The paste code relies on the last table row holding the
        ' highest number and on table row positions matching grid rows.
        Me._SqlReAnlage = KDConnect.SqlConnector.GetDataEdit("SELECT " & KDAusstattungProvider.GetSelectFelderFromAusstattung(nAnlage.MakroID) & " FROM [" & Tablename & "] " & " WHERE AnlageID=" & Me.Anlage.AnlageID & " ORDER BY ZeilenNr")

        ' New rows belong to the shown system without the user entering AnlageID.
        Me._SqlReAnlage.DataTable.Columns("AnlageID").DefaultValue = Me.Anlage.AnlageID
        Me._SqlReAnlage.DataTable.Columns("ZeilenNr").DefaultValue = 1
        ' FillSchema supplies MaxLength and ReadOnly per column. The column loop and
        ' SetStatusLayout read both.
        Me._SqlReAnlage.DataAdapter.FillSchema(Me._SqlReAnlage.DataTable, SchemaType.Mapped)

        ' Aller Columns neu erhstellen, da nur die Spalten sichtbar sind, die bei den registries standard Spalten angegeben sind.
        Me.grdAnlagen.AutoGenerateColumns = False
        ' All columns are rebuilt on every load, because the equipment table and its columns
        ' depend on MakroID.
        Me.grdAnlagen.Columns.Clear()
        Dim i As Int32 = 0
        For Each column As DataColumn In Me._SqlReAnlage.DataTable.Columns
            ' Declared as Object so Name, HeaderText and DataPropertyName can be set on any of the
            ' column types without casts.
            Dim newColumn As Object ' Generischer Column und keine Casts nötig
            ' Anlegen der Column
            If GetType(Boolean) Is column.DataType Then
                newColumn = New DataGridViewCheckBoxColumn()
                CType(newColumn, DataGridViewCheckBoxColumn).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf GetType(Byte()) Is column.DataType Then
                ' GetType(Byte()) Ist ein ByteBild
                newColumn = Nothing

            Else
                ' GetType(String) ist ein String
                If i >= 4 Then

                    Dim tab0 As New EvrovanIntelliSenseDropDown.IntelliSenseTab With {
                        .Text = "Allgemein",
                        .DataSource = Nothing,
                        .FilterSourceOnTextChanged = True}

                    Dim tab1 As New EvrovanIntelliSenseDropDown.IntelliSenseTab With {
                        .Text = "Favoriten",
                        .DataSource = Nothing,
                        .FilterSourceOnTextChanged = True}

                    Dim newColumnIntelliDropDown As New EvrovanDataGridViewIntelliDropDownColumn With {
                        .EvrovanIntelliDropDown = New EvrovanIntelliSenseDropDown()}

                    newColumnIntelliDropDown.EvrovanIntelliDropDown.EvrovanIntelliSenseTabs.AddRange(New EvrovanIntelliSenseDropDown.IntelliSenseTab() {tab0, tab1})

                    ' The tab last chosen for this MakroID is restored, so a new load opens on the
                    ' same tab.
                    newColumnIntelliDropDown.EvrovanIntelliDropDown.EvrovanSelectedTabIndex = Registry.RegistryInt.GetSetting(Registry.RegistrySection.KundendienstAnlageEingabefenster, "AnlageEingabeMenü_" & Me.Anlage.MakroID & "_SelectedTabIdx", 0)
                    newColumnIntelliDropDown.EvrovanIntelliDropDown.EvrovanSelectedTabIndexChangedCallback = AddressOf grdAnlagen_DropDownSelectedTabChanged

                    newColumnIntelliDropDown.EvrovanDropDownYPosition = 3
                    newColumnIntelliDropDown.EvrovanDropDownHeight = 200
                    newColumnIntelliDropDown.EvrovanDropDownWidth = 500
                    ' When the input menu is switched off in the registry, the dropdown does not
                    ' open while typing.
                    newColumnIntelliDropDown.EvrovanShowDropDownOnKeyDown = Me._AnlageEingabemenüAnzeigen


                    newColumnIntelliDropDown.EvrovanTextChangedCallback = AddressOf grdAnlagen_TextInDropDownCellChanged
                    newColumnIntelliDropDown.EvrovanDataSourceNeededCallback = AddressOf grdAnlagen_DataSourceNeeded

                    If column.DataType Is GetType(Decimal) Then
                        ' Zahlen rechts anordnen
                        newColumnIntelliDropDown.DefaultCellStyle.Format = "#,##0.00"
                        newColumnIntelliDropDown.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        newColumnIntelliDropDown.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If

                    newColumn = newColumnIntelliDropDown
                    ' Fürs ITD mit Zeichnahlen arbeiten
                    If (column.DataType Is GetType(String)) Then
                        ' MaxLength comes from FillSchema, so input cannot exceed the database
                        ' field width.
                        CType(newColumn, EvrovanDataGridViewIntelliDropDownColumn).EvrovanMaxInputLength = column.MaxLength
                    End If
                Else
                    newColumn = New DataGridViewTextBoxColumn()
                    ' fürs ITD mit Zeichnahlen arbeiten
                    If (column.DataType Is GetType(String)) Then
                        CType(newColumn, DataGridViewTextBoxColumn).MaxInputLength = column.MaxLength
                    End If
                End If
            End If
            ' Benennen Column
            If Not (newColumn Is Nothing) Then
                newColumn.Name = column.ColumnName
                newColumn.HeaderText = column.ColumnName
                newColumn.DataPropertyName = column.ColumnName


                Me.grdAnlagen.Columns.Add(newColumn)
            End If
            i += 1
        Next

        Me.bsAnlagen.DataSource = Me._SqlReAnlage.DataTable

        ' Clearing the source first forces the grid to bind again against the newly built columns.
        Me.grdAnlagen.DataSource = Nothing
        Me.grdAnlagen.DataSource = Me.bsAnlagen

        ' Hidden after binding, because binding can show the key columns again.
        grdAnlagen.Columns("ID").Visible = False
        grdAnlagen.Columns("AnlageID").Visible = False
        ' Sorting by ZeilenNr keeps grid row indices in line with table row order. Paste and
        ' suggestions depend on this.
        Me.grdAnlagen.Sort(Me.grdAnlagen.Columns("ZeilenNr"), System.ComponentModel.ListSortDirection.Ascending)

        Me.bNavAnlagen.BindingSource = Me.bsAnlagen

        LoadEingabeMenüAuswahlCombo()


        ' Layout neu zeichnen
        SetStatusLayout()

        ' Starts on the first row so copy and paste act on a defined position.
        Me.bsAnlagen.MoveFirst()

        Me.grdAnlagen.Focus()
        ' False = Wenn nur die Daten der Anlage geändert werden und die Kontrollelemente laden nicht ausgelöst wird 
        Me._IsLoading = False

    End Sub
    ''' <summary> den "Include" Originaler Spaltenname, Zeilen Index, Zeilen Index entspricht der SQL Server ZeilenNr </summary>
    ''' <param name="ColumnIndex">Den Spalten Index der Orginal Ausstattungs Spalte DB</param>
    ''' <param name="RowIndex">RowIndex der aktuell geclickten Zeile der DataGrid ungleich der Zeilen Nr</param>
    ''' <param name="SelectedText">Der ausgewählte String in der Originalen Datagrif Spalte</param>
    ''' <param name="SelectedRowData">Die enthaltenen Zeilendaten in der IntelliDrop Down Spalte</param>
    Private Sub grdAnlagen_TextInDropDownCellChanged(ByVal ColumnIndex As Int32,
                                                     ByVal RowIndex As Int32,
                                                     ByVal SelectedText As String,
                                                     ByVal SelectedRowData As List(Of Object))


        ' A negative index means no cell. Nothing is written.
        If ColumnIndex < 0 OrElse RowIndex < 0 Then Return
        Dim i As Int32
        For Each item As Object In SelectedRowData
            ' Entry 0 is not written here. Entry i goes to the i-th column to the right of the
            ' edited one. For example, row data {a, b, c} picked in column 5 writes b to column 6
            ' and c to column 7.
            If i <> 0 Then
                ' Values that would fall past the last grid column or row are dropped.
                If (Me.grdAnlagen.ColumnCount >= (ColumnIndex + i + 1)) AndAlso (Me.grdAnlagen.RowCount >= (RowIndex + 1)) Then
                    ' den Zögerung anhand des Zellenindex setzen (durch das festsetzten de "ZeilenNr" entspricht ein Cellen-Index dem ZeilenNr)
                    Me.grdAnlagen(ColumnIndex + i, RowIndex).Value = item
                End If

            End If
            i += 1
        Next

    End Sub

    ''' <summary>Daten für eine noch nicht aufgeklappte Spalte ermitteln</summary>
    ''' <param name="ColumnIndex">Den Spalten Index der Orginal Ausstattungs Spalte DB</param>
    ''' <param name="TabIndex">Der Tagindex für z.B. die Favorieten etc.</param>
    ''' <param name="RowIndex">RowIndex der aktuell geclickten Zeile der DataGrid ungleich der Zeilen Nr</param>
    ''' <param name="DataSource">Der DataSource für die Spalte, der z.B. die Favoriten enthält</param>
    Private Sub grdAnlagen_DataSourceNeeded(ByVal ColumnIndex As Int32,
                                            ByVal RowIndex As Int32,
                                            ByVal TabIndex As Int32,
                                            ByRef DataSource As System.Data.DataTable)

        If (RowIndex < 0) OrElse (ColumnIndex < 0) Then Return
        If Me._SqlReAnlage Is Nothing OrElse Me._SqlReAnlage.DataTable Is Nothing Then Exit Sub

        If (Me.grdAnlagen.ColumnCount <= 0 OrElse Me.grdAnlagen.RowCount <= 0) Then Return

        ' Suggestions are per line number, so only values entered for the same ZeilenNr are
        ' offered. A row without a positive number gets no list.
        Dim ZNr As Int32 = UtilInt.NZ(Me.grdAnlagen("ZeilenNr", RowIndex).Value)
        If ZNr <= 0 Then Exit Sub


        Dim TableName As String = KDAusstattungProvider.GetAusstattungsTableName(Me.Anlage.MakroID)
        Dim Felder As String = KDAusstattungProvider.GetSelectFelderFromAusstattung(Me.Anlage.MakroID, ColumnIndex)
        Dim AusstattungsFeldName = KDAusstattungProvider.GetAusstattungsFeldNameByColumnIndex(ColumnIndex)

        ' Tab 0 lists earlier non-empty values for this line from all systems in the table.
        If TabIndex = 0 Then

            ''Allgemein Tab
            DataSource = SqlConnect.GetData("SELECT DISTINCT TOP " & Me._AnlageEingebemenüMaxDatensätze & " " & Felder & " FROM " & "[" & TableName & "] " & " WHERE ZeilenNr=" & ZNr & " AND [" & AusstattungsFeldName & "] IS NOT NULL ")

        ElseIf TabIndex = 1 Then

            ' Favoriten Tab
            DataSource = SqlConnect.GetData("SELECT DISTINCT TOP " & Me._AnlageEingebemenüMaxDatensätze & " " & Felder & " FROM " & "[" & TableName & "] " & " WHERE ZeilenNr=" & ZNr & " AND AnlageID<0 ")

        End If

    End Sub

    ''' <summary>Aktuell angezeigter Tab in der Anlage aktualisieren</summary>
    ''' <param name="CurrentSelectedTabIndex">Index des aktuellen Tab</param>
    Private Sub grdAnlagen_DropDownSelectedTabChanged(ByVal CurrentSelectedTabIndex As Int32)
        ' A negative index means no tab is selected. Nothing is stored.
        If CurrentSelectedTabIndex < 0 Then Return
        ' A programmatic SelectedValue does not raise SelectionChangeCommitted, so this does not
        ' call back into the combo handler.
        Me.cmbEingabeMenüAuswahl.ComboBox.SelectedValue = CurrentSelectedTabIndex
        SetSelectedTabIndex(CurrentSelectedTabIndex)

    End Sub

    '' <summary>Aktuell angezeigter Tab in der Anlage aktualisieren anhand der Combox-Auswahl</summary>
    Private Sub cmbEingabeMenüAuswahlComboBox_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbEingabeMenüAuswahlComboBox.SelectionChangeCommitted

        SetSelectedTabIndex(UtilInt.NZ(Me.cmbEingabeMenüAuswahl.ComboBox.SelectedValue, 0))
    End Sub

    ''' <summary> Hilfe Routine um den Index zu setzen, auf alle Combo Cell der DBDrid histz Cell</summary>
    ''' <param name="CurrentSelectedTabIndex"></param>
    Private Sub SetSelectedTabIndex(ByVal CurrentSelectedTabIndex As Int32)

        ' Saved per MakroID. ShowAnlage and LoadEingabeMenüAuswahlCombo read the same key.
        Registry.RegistryInt.SaveSetting(Registry.RegistrySection.KundendienstAnlageEingabefenster, "AnlageEingabeMenü_" & Me.Anlage.MakroID & "_SelectedTabIdx", CurrentSelectedTabIndex)

        For Each item As DataGridViewColumn In grdAnlagen.Columns
            ' Nur bei eine EvrovanDataGridViewIntelliDropDownColumn ist der der Drop Down Index vorhanden
            If TypeOf (item) Is EvrovanDataGridViewIntelliDropDownColumn Then
                ' Only dropdown columns have tabs. Plain text and checkbox columns are skipped.
                DirectCast(item, EvrovanDataGridViewIntelliDropDownColumn).EvrovanIntelliDropDown.EvrovanSelectedTabIndex = CurrentSelectedTabIndex
            End If
        Next
    End Sub
    ''' <summary>Popup Menu in der Form anzeigen</summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Right _
            AndAlso Not KDBaum Is Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    ''' <summary>
    ''' Änderungen für die angegeben Anlage Bezeichnung und 
    ''' Ausstattungslisten mit der IntelliBox nach DB speichern.
    ''' </summary>
    Public Sub Speichern() Implements IKDDetailForm.Speichern, IKDDetailFormBase.Speichern
        Me.Speichern(False)
    End Sub

    ''' <summary>
    ''' Änderungen für die angegeben Anlage Bezeichnung und 
    ''' Ausstattungslisten mit der IntelliBox nach DB speichern.
    ''' </summary>
    ''' <param name="FormClosing">Wahr, wenn das Formular geschlossen wird.</param>
    Private Sub Speichern(ByVal FormClosing As Boolean)

        ' In read-only mode nothing is written and the grid is not reloaded.
        If Not Me.EvrovanFormContorlsEnabledOption.ControlsEnabled Then Exit Sub

        ' Die Anlage Kopf-Daten speichern
        If Not Me.Anlage Is Nothing Then
            Me.Anlage.Bezeichnung = UtilString.NZ(Me.txtAnlageBezeichnung.Text)
            Me.Anlage.Markiert = Me.chkMarkiert.Checked
            Me.Anlage.Gesperrt = Me.chkGesperrt.Checked
            ' The flag tells KDAnlage.Speichern whether the user changed the lock in this form.
            Me.Anlage.Speichern(Me._GesperrtGeändert)
        End If

        If Me._SqlReAnlage IsNot Nothing Then
            ' Moves a pending cell edit into the DataTable, so SaveChanges writes it.
            Me.bsAnlagen.EndEdit()
            Me._SqlReAnlage.SaveChanges()
        End If

        ''ShowAnlage macht System sperre
        If Not FormClosing Then ShowAnlage(Me.Anlage, True)

    End Sub


#Region "PopUp"
    ''' <summary>Fügt dem Eintragsmenü Formular-Popup-Menüeinträge </summary>
    Private Sub CreatePopUpMenue()
        Dim popUpMenue As New Quatero.Basis.Forms.PopUp(Me)
        Dim LocalControlsEnalbed As Boolean = Me.EvrovanFormContorlsEnabledOption.ControlsEnabled
        ' A locked system disables every editing entry. Copying to the clipboard and managing
        ' favourites stay available.
        If Me.chkGesperrt.Checked = True Then LocalControlsEnalbed = False
        popUpMenue.AddItem("Zeile hinzufügen",
                      "Plus",
                      New EventHandler(AddressOf Me.popUp_ZeileHinzufügen_Click), LocalControlsEnalbed)

        popUpMenue.AddItem("Zeile kopieren",
                      "Kopieren",
                      New EventHandler(AddressOf Me.popUp_ZeileKopieren_Click), LocalControlsEnalbed)

        popUpMenue.AddItem("Zeile einfügen",
                      "Einfuegen",
                      New EventHandler(AddressOf popUp_ZeileEinfügen_Click),
                      LocalControlsEnalbed AndAlso Me.BindingNavigatorInsertItem.Enabled)

        popUpMenue.AddItem("Zeile löschen",
                      "Minus",
                      New EventHandler(AddressOf Me.popUp_ZeileLöschen_Click), LocalControlsEnalbed)

        popUpMenue.AddItemSeperator()

        popUpMenue.AddItem("Zeilen in Zwischenablage kopieren",
                      New EventHandler(AddressOf popUp_ZeilenInZwischenablageKopieren_Click))

        popUpMenue.AddItemSeperator()


        popUpMenue.AddItem("Zeile zu Favoriten",
                      "Favorit",
                      New EventHandler(AddressOf Me.popUp_FavoritenHinzufügen_Click), LocalControlsEnalbed)

        popUpMenue.AddItem("Favoriten verwalten...",
                        New EventHandler(AddressOf Me.popUp_FavoritenVerwalten_Click))

        ' weitere Menüpunkte von KdBaum laden
        Me.KDBaum.CreatePopUpMenue(popUpMenue)
    End Sub

    Private Sub grdAnlagen_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAnlagen.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Moves the current row to the clicked one before the menu opens, so the menu actions
            ' apply to that row.
            Me.bsAnlagen.Position = e.RowIndex
            grdAnlagen.SelectRow(e.RowIndex)
            CreatePopUpMenue()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a ZeilenNr already used by another row. Suggestions and paste rely on the numbers
    ''' being unique.
    ''' </summary>
    Private Sub grdAnlagen_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdAnlagen.CellValidating
        ' Kontrolle ob eine eindeutige "ZeilenNr" angegeben wurde
        UtilControls.DataGridView_ValidateNummerCellUnique(Me.grdAnlagen, "ZeilenNr", e)
    End Sub


    Private Sub grdAnlagen_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdAnlagen.DataError
        'Abfange des verbreiten CheckBox OutOfRange Probehmes   KurzZahl / LangZahl
        MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
        ' Cancel keeps the cell in edit with the bad value instead of throwing.
        e.Cancel = True
    End Sub


    Private Sub grdAnlagen_DefaultValuesNeeded(sender As Object, e As System.Windows.Forms.DataGridViewRowEventArgs) Handles grdAnlagen.DefaultValuesNeeded
        ' Nächste Ausstattung Nr
        If e.Row Is Nothing Then Return
        If e.Row.IsNewRow Then
            ' A new grid row takes the highest ZeilenNr plus one. With rows 1 to 5, it gets 6.
            e.Row.Cells("ZeilenNr").Value = UtilControls.DataGridView_GetMaxIntValue(Me.grdAnlagen, "ZeilenNr") + 1
        End If

    End Sub

    ''' <summary>Neue Zeile anlegen</summary>
    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        ZeileAnlegen()
    End Sub
    ''' <summary>Zeile löschen</summary>
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub
    ''' <summary>Klick im Navigator - Zeile kopieren</summary>
    Private Sub BindingNavigatorCopyItem_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorCopyItem.Click

        ' Position is -1 when the table has no rows.
        If Me.bsAnlagen.Position < 0 Then Exit Sub ' Datasource hat kein Inhalt
        Me.grdAnlagen.SelectRow(Me.bsAnlagen.Position)
        ZeileKopieren()

    End Sub

    ''' <summary>Klick im Navigator - Zeile einfügen</summary>
    Private Sub BindingNavigatorInsertItem_Click(sender As Object, e As System.EventArgs) Handles BindingNavigatorInsertItem.Click

        If Me.bsAnlagen.Position < 0 Then Exit Sub ' Datasource hat kein Inhalt
        Me.grdAnlagen.SelectRow(Me.bsAnlagen.Position)

        ZeileEinfügen()

    End Sub

    ''' <summary>
    ''' Löscht den aktuellen Datensatz nach Nachfrage
    ''' </summary>
    Private Sub Löschen()
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?",
                                                EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "KDAnlageZeile", "Löschen", "Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Rowstate mit Delet definieren und nach Datenbank speichern
            If Me.bsAnlagen.Current IsNot Nothing Then
                ' Removing marks a loaded row as deleted. It reaches the database on the next
                ' Speichern.
                Me.bsAnlagen.RemoveCurrent()
            End If
        End If

    End Sub

#End Region

#Region "UserControles"
    Private Sub chkGesperrt_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkGesperrt.CheckedChanged

        ' Skips the confirmation while ShowAnlage sets the stored state.
        If _IsLoading Then Return

        ' Das Gesperrte Feld kann mit verlust bearbeitet werdem, muss der benutzer zweimal Bestättigen
        If (Not Me.chkGesperrt.Checked) Then
            ' Unlocking a system synced to a mobile device needs explicit confirmation. Locking
            ' does not.
            If (Basis.Forms.EvrovanMsgBox.Show("Die Anlage ist zur Bearbeitung auf einem mobilen Gerät. " &
                                            "Das entsperren kann zu Konflikten und Datenverlust führen! " & vbCrLf &
                                            "Wollen Sie wirklich entsperren?",
                                            EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo Or EvrovanMsgBoxStyle.PictureInformation,
                                            "Entsperren", "Abbrechen", "Kundendienst Hinweis") = EvrovanMsgBoxResult.EvrovanYes) Then

                ' The unlock is logged with name and ID before it is saved.
                Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.KundenDienst, "Anlage " & Anlage.Bezeichnung & ", ID " & Anlage.AnlageID & " wurde entsperrt.", Basis.ProgLog.Wichtigkeit.unkritisch)
                Me._GesperrtGeändert = True
            Else
                ' Re-checking raises this handler again. That run takes the locking branch and
                ' sets _GesperrtGeändert.
                Me.chkGesperrt.Checked = True
            End If
        Else
            Me._GesperrtGeändert = True
        End If
        Me.SetStatusLayout()

    End Sub


    ''' <summary>
    ''' The hidden button's Enabled state is read as the edit mode in SetStatusLayout. Any change
    ''' redraws the layout.
    ''' </summary>
    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As System.EventArgs) Handles btnEnabledStatus.EnabledChanged
        SetStatusLayout()
    End Sub


    ''' <summary>
    ''' Layout Einstellungen anhand des Enabled-Status des btnEnabledStatus Button 
    ''' sowie CheckBox Gesperrt wenn aktiviert dann das Bearbeiten (Kopf sowie Positionen) gesperrt 
    ''' </summary>
    Private Sub SetStatusLayout()
        Dim enabledColor As Color


        ' Wenn Aktiviert ist alles Bearbeitbar auß ausschaltbar
        Dim btnEnabledStatusVorgabe As Boolean = Me.btnEnabledStatus.Enabled

        ' Wenn Gesperrt alles auf nicht bearbeitbar auße ausschaltbar
        If Me.chkGesperrt.Checked Then btnEnabledStatusVorgabe = False

        If (btnEnabledStatusVorgabe) Then
            enabledColor = Drawing.Color.White
            Me.grdAnlagen.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.WhiteSmoke
        Else
            enabledColor = Drawing.Color.LightGray
            Me.grdAnlagen.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGray

        End If
        ' Before the first ShowAnlage there is no table. Only the colours and toolbar are set
        ' then.
        If Not Me._SqlReAnlage Is Nothing AndAlso Not Me._SqlReAnlage.DataTable Is Nothing AndAlso Me._SqlReAnlage.DataTable.Columns.Count > 0 Then
            For Each column As DataGridViewColumn In Me.grdAnlagen.Columns
                column.DefaultCellStyle.BackColor = enabledColor
                ' Columns that the schema marks ReadOnly stay read-only even in edit mode. Unbound
                ' columns are skipped.
                If Not UtilString.IsStringLeer(column.DataPropertyName) AndAlso
                    Not Me._SqlReAnlage.DataTable.Columns(column.DataPropertyName).ReadOnly Then
                    column.ReadOnly = Not btnEnabledStatusVorgabe
                End If
            Next
        End If

        Me.BindingNavigatorAddNewItem.Enabled = btnEnabledStatusVorgabe
        Me.BindingNavigatorDeleteItem.Enabled = btnEnabledStatusVorgabe
        Me.BindingNavigatorCopyItem.Enabled = btnEnabledStatusVorgabe

        ' Allow Drop Tabellenzeile verschieben
        Me.grdAnlagen.AllowDrop = btnEnabledStatusVorgabe
        ' Hiding the new-row line keeps a locked system from getting rows by typing.
        Me.grdAnlagen.AllowUserToAddRows = btnEnabledStatusVorgabe

    End Sub

    ''' <summary>
    ''' Anzeige soweit aktualisieren, dass Veränderungen durch ein "Abbruch" nicht mehr sichtbar sind
    ''' </summary>
    Public Sub RefreshAfterCancel() Implements IKDDetailFormBase.RefreshAfterCancel
        ShowAnlage(Me.Anlage, True)
    End Sub


#End Region

#Region "ShortCut Methoden"

    Private Sub ZeileAnlegen()
        Dim Row As DataRowView = TryCast(Me.bsAnlagen.AddNew, DataRowView)

        If (Not Row.Row Is Nothing) AndAlso (Me.grdAnlagen.RowCount > 2) Then
            ' Änderungen in der Zelle freigeben
            Me.grdAnlagen.EndEdit()

            ' Nächste maximale Nr anhand der Grid selektieren
            Row.Row.Item("ZeilenNr") = UtilControls.DataGridView_GetMaxIntValue(Me.grdAnlagen, "ZeilenNr") + 1

            ' Anzeigen
            Me.grdAnlagen.RefreshEdit()
        End If

    End Sub

    Private Sub ZeileKopieren()

        ' The new-row placeholder has no data to copy.
        If (Me.grdAnlagen.SelectedRows.Count > 0) AndAlso (Not Me.grdAnlagen.SelectedRows(0).IsNewRow) Then

            Dim tmp As String = ""
            Dim Row As DataGridViewRow = Me.grdAnlagen.SelectedRows(0)
            For Each Cell As DataGridViewCell In Row.Cells
                ' Every cell, hidden ID and AnlageID included, is followed by the separator, and
                ' null becomes empty. Three cells a, b, c give "a¿b¿c¿", which splits into four
                ' parts, the last one empty.
                tmp &= UtilString.NZ(Cell.Value) & "¿"
            Next
            Clipboard.SetData(DataFormats.Text, tmp)
            ' Paste is offered only after a copy in this form. ShowAnlage turns it off again.
            Me.BindingNavigatorInsertItem.Enabled = True
        End If
    End Sub

    Private Sub ZeileEinfügen()
        Dim clipboardDaten As IDataObject
        ' den Text aus der Zwischenablage lesen
        clipboardDaten = Clipboard.GetDataObject()
        If clipboardDaten.GetDataPresent(DataFormats.Text) Then
            Dim s As String
            s = UtilString.NZ(clipboardDaten.GetData(DataFormats.Text))
            If Not s Is Nothing Then
                ' Den String auftrenne, else gibt es einene Fehler, weil leere ZwischenablageStrings
                If (Me.grdAnlagen.SelectedRows.Count > 0) Then

                    ' kopieren in die selektierte Zeile
                    Dim einfügezeile As String() = s.Split("¿")
                    Dim BemCol As Int32 = Me.grdAnlagen.Columns("ID").Index
                    Dim AnlageCol As Int32 = Me.grdAnlagen.Columns("AnlageID").Index
                    Dim ZeileCol As Int32 = Me.grdAnlagen.Columns("ZeilenNr").Index
                    Dim ZNr As Int32 = UtilInt.NZ(Me.grdAnlagen.SelectedRows(0).Cells("ZeilenNr").Value)
                    Dim rIdx As Int32 = UtilInt.NZ(Me.grdAnlagen.SelectedRows(0).Index)
                    Dim IsNew As Boolean = Me.grdAnlagen.SelectedRows(0).IsNewRow

                    If IsNew Then
                        ' Discards the placeholder row. The pasted row is added as a real table
                        ' row instead.
                        Me.grdAnlagen.CancelEdit()
                        If ZNr <= 0 Then
                            ' Wenn keine Zeilen Nr vorhanden dann auto ins Grid (Bedingung ist das ein passendes Grid vorhanden ist)
                            ' Max(ZeilenNr)+1

                            Dim allC As Int32 = Me._SqlReAnlage.DataTable.Rows.Count
                            If allC > 0 Then
                                ' Rows are in ZeilenNr order, so the last row holds the highest
                                ' number. A last row with 7 gives 8.
                                ZNr = UtilInt.NZ(Me._SqlReAnlage.DataTable.Rows(allC - 1)("ZeilenNr")) + 1
                            Else
                                ZNr = 1
                            End If
                        End If
                    Else
                        ' Wenn Bearbeitung ohne "Neu hinzufügen" dann die nachfolgende richtung unten drücken

                        For i = Me._SqlReAnlage.DataTable.Rows.Count - 1 To rIdx Step -1
                            ' Runs from the last row up to the selected one. The highest number
                            ' moves first, so no two rows share a ZeilenNr at a save. Rows 1, 2, 3
                            ' with paste on index 1 become 1, 3, 4, and the pasted row takes 2.
                            With Me._SqlReAnlage.DataTable.Rows(i)
                                .Item("ZeilenNr") += 1
                            End With
                            ' Each shift is written at once, before the new row is inserted.
                            Me._SqlReAnlage.SaveChanges()
                        Next
                    End If
                    Dim newElement As DataRow
                    newElement = Me._SqlReAnlage.DataTable.NewRow()

                    ' Wieviele Spalten okay vorauszusetzen ist das    KDAusstattungsProvider.GetAusstattungsFeldNamenF() <> VBSTD_AUSSTATTUNG.ColumnsCount
                    Dim ix As Int32
                    For Each item As String In einfügezeile
                        ' Parts beyond the table width are ignored, which drops the empty part
                        ' after the last separator.
                        If ix <= newElement.ItemArray.Count - 1 Then
                            ' Table positions are compared with grid column indices. They match
                            ' only while each table column has a grid column in the same order. ID
                            ' and AnlageID are not copied, so the new row keeps its own key and
                            ' the AnlageID default of the shown system.
                            If Not (ix = AnlageCol OrElse ix = BemCol) Then
                                ' True ist immer das Zielfeld auf Gleich setzen.

                                If ix = ZeileCol Then
                                    newElement.Item(ix) = ZNr
                                Else

                                    ' Empty parts become DBNull, so a null cell that was copied as
                                    ' empty text is stored as null again.
                                    newElement.Item(ix) = IIf(item = "", DBNull.Value, item)
                                End If
                            End If

                        End If

                        ix += 1
                    Next
                    If IsNew Then
                        Me._SqlReAnlage.DataTable.Rows.Add(newElement)
                    Else
                        ' Inserting at the grid index keeps the new row in place between the
                        ' shifted rows.
                        Me._SqlReAnlage.DataTable.Rows.InsertAt(newElement, rIdx)
                    End If
                    ' Speichern saves and then reloads the grid, which turns paste off again.
                    Me.Speichern()

                Else

                    MsgBox("Keine Zeile zum Einfügen ausgewählt.", MsgBoxStyle.Exclamation, "Kundendienst - Anlage")
                    ' Keine Zeilen Selektiert
                End If

            Else
                ' nicht unterstütztes Format
                ' oder nothing Falscher Zwischenablage Inhalt

                MsgBox("Der einzufügende Inhalt ist leer.", MsgBoxStyle.Exclamation, "Kundendienst - Anlage")
            End If
        Else
            MsgBox("Keine gültiges Format zum einfügen in die Anlage.", MsgBoxStyle.Exclamation, "Kundendienst - Anlage")
        End If

    End Sub

#End Region

#Region "Excel"

    '' Exportiert die aktuellen Anlagedaten nach Excel
    Private Sub btnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click

        Dim ExcelCon1 As New Quatero.Basis.ExcelCon()
        If ExcelCon1.CheckExcel() = True Then
            ' Columns hidden in the grid are left out of the sheet.
            ExcelCon1.InvisibleColsColl = Me.grdAnlagen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
            ExcelCon1.NewWorkbook(Nothing)
            ' Exports the whole bound table in table order, not in the grid's current sort.
            ExcelCon1.Export(CType(bsAnlagen.DataSource, DataTable), True)
            ExcelCon1.Show()
        End If

    End Sub

#End Region

#Region "PopUp Eventhandler"

    Protected Sub popUp_ZeileHinzufügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ZeileAnlegen()
    End Sub

    Protected Sub popUp_ZeileKopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        ZeileKopieren()
    End Sub

    Protected Sub popUp_ZeileEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ZeileEinfügen()
    End Sub

    Protected Sub popUp_ZeileLöschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Löschen()
    End Sub

    Protected Sub popUp_FavoritenHinzufügen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If (Not Me.grdAnlagen.CurrentRow Is Nothing AndAlso Me.grdAnlagen.CurrentRow.Cells.Count > 0) AndAlso Not Me.Anlage Is Nothing Then

            Try
                Cursor = Cursors.WaitCursor
                ' The ID is read before Speichern, because Speichern reloads the grid and
                ' CurrentRow changes.
                Dim AusstattungId As Int32 = UtilInt.NZ(Me.grdAnlagen.CurrentRow.Cells("ID").Value)
                Me.Speichern()
                KDAusstattungFavoritenProvider.FavoritAnlegen(Me.Anlage.MakroID, AusstattungId)
            Catch ex As Exception
                Throw ex
            Finally
                Cursor = Cursors.Default
            End Try

        End If

    End Sub

    Protected Sub popUp_FavoritenVerwalten_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Anlage Is Nothing Then Exit Sub
        ' Tells the favourites dialog which equipment table to show.
        KDVorgabeFavoriten.SelectedAnlageMakroID = Me.Anlage.MakroID
        Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Kundendienst, "Anlage", "Favoriten", True, Nothing, Basis.Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub

    Protected Sub popUp_ZeilenInZwischenablageKopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        Cursor = Cursors.WaitCursor
        ' Copies only the visible columns, unlike row copy, which includes the hidden key columns.
        Me.grdAnlagen.CopyVisibleContentToClipboard(EvrovanDataGridView.CopyClipboardFormat.TabsSeparated)
        Cursor = Cursors.Default
    End Sub

#End Region

#End Region


#Region "Member Variables"

    ''' <summary>Trennzeichen der Zellen beim Kopieren in die Zwischenablage</summary>
    Private Const CLIPBOARD_TRENNZEICHEN As String = "¿"

    ''' <summary>Schrittweite der ZeilenNr</summary>
    Private Const ZEILENNR_INCREMENT As Integer = 1

    ''' <summary>
    ''' SqlDataAdapter für den AnlageGrid
    ''' </summary>
    Private _SqlReAnlage As Quatero.Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' Ob die Eingabemenü automatisch gezeigt werden soll
    ''' </summary>
    Private _AnlageEingabemenüAnzeigen As Boolean


    ''' <summary>
    ''' Maximale Anzahl der Datensätze die aus der Datenbank für die Eingabehilfe geladen werden sollen
    ''' </summary>
    Private _AnlageEingebemenüMaxDatensätze As Int32


    ''' <summary>Wahr, wenn wir gerade die Anlage die Steurelemente laden</summary>
    Private _IsLoading As Boolean

    ''' <summary> Gibt an ob der Gesperrte Status unabahängig von Speichern der Position geändert wurde </summary>
    Private _GesperrtGeändert As Boolean

#End Region ' Member Variables

End Class
