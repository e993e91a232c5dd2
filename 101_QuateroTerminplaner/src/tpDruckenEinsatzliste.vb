' Drives a form that lists scheduled appointments for selected resources and lets the user print,
' preview, export or open them. Filter controls (object type, resource checklist, appointment
' type, travel zone, project and a date range) all funnel into ShowData, which fills a session
' temp table with the checked resources and runs a stored procedure whose result feeds the grid
' through bs. The Init and NeuLaden flags keep ShowData from querying while the form or the
' checklist is being built. The "new page per fitter" checkbox chooses between two template
' styles, and that choice decides which templates are loaded, printed and saved to the registry.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports System.Threading.Thread

Public Class tpDruckenEinsatzliste
    Inherits EvrovanForm
    ''' <summary>
    ''' Cleared by GenerateCheckList while it rebuilds the checklist, so any ShowData reached in
    ''' between does nothing.
    ''' </summary>
    Private NeuLaden As Boolean = True
    ''' <summary>
    ''' True from construction until LoadFormular has filled every control, so event handlers and
    ''' ShowData skip work during setup.
    ''' </summary>
    Private Init As Boolean = False
    ''' <summary>
    ''' Set once the template assistant has been opened; nothing shown resets it, so from then on
    ''' every focus on cmbVorlage reloads the templates.
    ''' </summary>
    Private InitVorlagen As Boolean = False
    ''' <summary>
    ''' Template style code for the one-page-per-fitter list; it is used both as the FormStatus
    ''' filter in LadeVorlagen and as the style passed to the assistant.
    ''' </summary>
    Const DrkEinsatzliste As Integer = 6510
    Const DrkEinsatzlisteLaufend As Integer = 6511
    ''' <summary>
    ''' Holds the last context menu; ShowPopUp replaces it with a new instance on each right-click.
    ''' </summary>
    Private popUpMenue As PopUp

#Region "Init"

    Public Sub New()
        MyBase.New()
        ' Must be set before InitializeComponent so that change events raised while the designer
        ' and LoadFormular set values do not reach ShowData.
        Init = True
        InitializeComponent()
        ' The date pickers report changes through this callback rather than a Handles clause;
        ' dtpValueChanged only refreshes when the from/to mode is active.
        dtpVon.ValueChangedCallback = New EvrovanDateTimePicker_ValueChanged(AddressOf dtpValueChanged)
        dtpBis.ValueChangedCallback = New EvrovanDateTimePicker_ValueChanged(AddressOf dtpValueChanged)
        LoadFormular()
    End Sub

#End Region


    Private Sub tpDruckenEinsatzliste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Speichert den Default für die Zeit
        RegistryStr.SaveSetting(RegistrySection.TERMINPLANER, "EinsatzlisteComboDatumDefault", cmbDatum.Text)
        ' Speichert den Default für VOn/Bis oder Direkt in der Registry
        RegistryBool.SaveSetting(RegistrySection.TERMINPLANER, "EinsatzlisteRadDirektChecked", radDirekt.Checked)
        ' Speichert die Einstellung der Vorlagen in der Registry
        If chkNeueSeiteProMonteur.Checked Then
            ' The template is saved under the key that matches the current page mode, so each mode
            ' remembers its own template; -1 is written when nothing is selected.
            RegistryStr.SaveSetting(RegistrySection.TERMINPLANER, "EinsatzlisteVorlage", UtilString.NZ(cmbVorlage.SelectedValue, -1))
        Else
            RegistryStr.SaveSetting(RegistrySection.TERMINPLANER, "EinsatzlisteLaufendVorlage", UtilString.NZ(cmbVorlage.SelectedValue, -1))
        End If
        ' Save NeueSeiteProMonteur
        RegistryBool.SaveSetting(RegistrySection.TERMINPLANER, "Einsatzliste_NeueSeiteProMonteur", chkNeueSeiteProMonteur.Checked)
    End Sub


    ''' <summary>
    ''' Fills every filter from the database and the registry, loads the templates, then clears Init
    ''' and runs the single initial query.
    ''' </summary>
    Private Sub LoadFormular()
        ' Neue Seite pro Monteur
        chkNeueSeiteProMonteur.Checked = RegistryBool.GetSetting(RegistrySection.TERMINPLANER, "Einsatzliste_NeueSeiteProMonteur", True)
        ' Lädt die verfügbaren Termintypen
        Dim tabObjekte As DataTable = tpConnect.SqlConnector.GetData("SELECT TypID, Bezeichnung FROM pm_Objekttypen ORDER BY TypID")
        cmbObjekttypen.DataSource = tabObjekte
        cmbObjekttypen.DisplayMember = "Bezeichnung"
        cmbObjekttypen.ValueMember = "TypID"
        ' The stored value is a string, which the bound combo matches against TypID; the default
        ' of 1 picks the first type ID when nothing is stored.
        cmbObjekttypen.SelectedValue = RegistryStr.GetSetting(RegistrySection.TERMINPLANER, "TerminTyp_Start", 1)

        ' Lädt vorhandenen Terminarten
        Dim tabTermin As DataTable = tpConnect.SqlConnector.GetData("SELECT ProjektID, Bezeichnung, Farbe FROM pm_Projekte ORDER BY Bezeichnung")
        cmbTerminarten.DataSource = tabTermin
        cmbTerminarten.DisplayMember = "Bezeichnung"
        cmbTerminarten.ValueMember = "ProjektID"
        cmbTerminarten.DropDownWidth = 200
        ' Owner drawing makes cmbTerminarten_DrawItem paint each entry in its own colour from the
        ' Farbe column.
        cmbTerminarten.DrawMode = DrawMode.OwnerDrawFixed
        cmbTerminarten.SelectedValue = Vorgabe.GetVorgabewert("Terminart_Start", 0)

        ' Lädt vorhandene Fahrtzonen
        Dim tabFahrtzone As DataTable = tpConnect.SqlConnector.GetData("SELECT -1 As Nummer, '' As Bezeichnung UNION ALL SELECT FahrtZone.Nummer, FahrtZone.Bezeichnung FROM FahrtZone")
        cmbFahrtzone.DataSource = tabFahrtzone
        cmbFahrtzone.DisplayMember = "Bezeichnung"
        cmbFahrtzone.ValueMember = "Nummer"
        cmbFahrtzone.SelectedValue = -1

        ' Lädt die vorhandenen Projekte und Regieaufträge
        LoadProjekt()

        ' Lädt die einzelnen Termine
        chkAlle.Checked = True
        chkListObjekte.CheckOnClick = True
        GenerateCheckList()

        ' The boolean is stored as its string form and defaults to "True", so direct mode is
        ' active on first use.
        radDirekt.Checked = RegistryStr.GetSetting(RegistrySection.TERMINPLANER, "EinsatzlisteRadDirektChecked", Boolean.TrueString)
        ' Keeps the two radio buttons exclusive: radVonBis is always the opposite of radDirekt.
        radVonBis.Checked = IIf(radDirekt.Checked = True, False, True)
        cmbDatum.Text = RegistryStr.GetSetting(RegistrySection.TERMINPLANER, "EinsatzlisteComboDatumDefault", "Aktuelle Woche")
        dtpVon.Value = Date.Today
        ' Adding 60*24-1 = 1439 minutes gives 23:59 of today, so the manual range covers the whole
        ' current day.
        dtpBis.Value = Date.Today.AddMinutes((60 * 24) - 1)

        LadeVorlagen()
        Init = False
        ShowData()
    End Sub


    ''' <summary>
    ''' Paints each appointment type with its stored colour; Bezeichnung and Farbe come from the row
    ''' the item is bound to.
    ''' </summary>
    Private Sub cmbTerminarten_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbTerminarten.DrawItem
        ' Dieses wird hier generiert, da dieses schneller funktioniert und keine 
        ' Datenbank-Statements oder ähnliches mehr benötigt, als wenn es sich aus der DB holt. 

        If e.Index = -1 Then Exit Sub
        Dim drv As DataRowView = cmbTerminarten.Items(e.Index)
        Dim Hintergrundfarbe As Integer

        ' And binds tighter than Or, so this tests two separate state bits; if either is set, the
        ' standard selection background is used instead of the item colour.
        If e.State And 64 Or e.State And 1 Then
            ' Element gewählt
            e.DrawBackground()
        Else
            'Hintergrundfarbe
            Hintergrundfarbe = UtilInt.NZ(drv("Farbe"))
            ' A colour of 0 and the "Alle" entry both fall back to the fixed colour 16777215.
            Hintergrundfarbe = IIf(Hintergrundfarbe = 0 Or UtilString.NZ(drv("Bezeichnung")) = "Alle", 16777215, Hintergrundfarbe)
            e.Graphics.FillRectangle(New SolidBrush(ColorTranslator.FromWin32(Hintergrundfarbe)), e.Bounds)
        End If

        'Zeichnet den Text
        e.Graphics.DrawString(UtilString.NZ(drv("Bezeichnung")), e.Font, New SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y)
    End Sub


    Private Sub cmbObjekttypen_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjekttypen.SelectedValueChanged
        ' Changing the object type rebuilds the resource checklist before querying, because the
        ' resources depend on the type.
        If Init Then Exit Sub
        GenerateCheckList()
        ShowData()
    End Sub

    Private Sub chkAlle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlle.CheckedChanged
        If Init Then Exit Sub
        GenerateCheckList()
        ShowData()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state actually changes, so the new state is copied into the
    ''' object's Visible flag, which ShowData reads instead of the checked state.
    ''' </summary>
    Private Sub chkListObjekte_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkListObjekte.ItemCheck
        Dim Objekt As tpObjekt

        Objekt = chkListObjekte.Items(e.Index)
        ' e.NewValue is a CheckState; Unchecked converts to False and Checked or Indeterminate to
        ' True.
        Objekt.Visible = e.NewValue
        chkListObjekte.Items(e.Index) = Objekt
        ShowData()
    End Sub

    ''' <summary>
    ''' Only radDirekt is wired up, but since the two radio buttons are exclusive, switching to
    ''' from/to also unchecks radDirekt and raises this event.
    ''' </summary>
    Private Sub radCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDirekt.CheckedChanged
        If radDirekt.Checked Then
            cmbDatum.Enabled = True
            dtpVon.Enabled = False
            dtpBis.Enabled = False
        Else
            cmbDatum.Enabled = False
            dtpVon.Enabled = True
            dtpBis.Enabled = True
        End If
        ShowData()
    End Sub

    Private Sub cmbDatum_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDatum.SelectedValueChanged
        If radDirekt.Checked Then
            ShowData()
        End If
    End Sub

    Private Sub dtpValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If radVonBis.Checked Then
            ShowData()
        End If
    End Sub

    ''' <summary>
    ''' No Init check is needed here because ShowData itself returns while Init is set.
    ''' </summary>
    Private Sub cmbTerminarten_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTerminarten.SelectedValueChanged
        ShowData()
    End Sub

    Private Sub cmbFahrtzone_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFahrtzone.SelectedValueChanged
        ShowData()
    End Sub

    Private Sub cmbProjekt_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProjekt.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub btnAktualisieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAktualisieren.Click
        ShowData()
    End Sub

    Private Sub btnAktProj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktProj.Click
        ShowData()
    End Sub

    ''' <summary>
    ''' Hands ExcelCon the data property names of the columns hidden in the grid, then exports the
    ''' whole bound data source and shows the workbook.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim Excel As ExcelCon = New ExcelCon

        If Excel.CheckExcel Then
            Excel.InvisibleColsColl = grdAuswahl.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)
            Excel.NewWorkbook(Nothing)
            Excel.Export(bs.DataSource, True)
            Excel.Show()
        End If
    End Sub

    Private Sub btnOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutlook.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Works from the table behind bs rather than the grid rows, so every row returned by
            ' the last query is sent, not only the selected ones.
            Dim dt As DataTable = TryCast(bs.DataSource, DataTable)
            If dt Is Nothing Then
                Exit Sub
            End If

            For Each Row As DataRow In dt.Rows
                Dim op As New tpTermin
                op.ProjektId = UtilInt.NZ(Row("ProjektId"))
                op.LfdNr = UtilInt.NZ(Row("LfdNr"))
                op.RessourceId = UtilInt.NZ(Row("RessourceId"))
                op.Anfang = UtilDate.NZ(Row("Beginn"))
                op.Ende = UtilDate.NZ(Row("Ende"))

                ' Processing stops at the first appointment that fails; the Finally block still
                ' resets the cursor after Exit Sub.
                If Not op.TerminNachOutlook(False) Then
                    Cursor = Cursors.Default
                    ' Programm muss hier beendet werden, um nicht zigfach 
                    ' die Fehlermeldung anzuzeigen, wie es Outlook müßte
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub cmbVorlage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.GotFocus
        ' Dieses Event wird nur geöffnet, wenn vor dem Drucken ein Assistent aufgerufen wird
        If InitVorlagen Then
            LadeVorlagen()
        End If
    End Sub

    Private Sub btnAssistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssistent.Click
        ' The assistant runs inside the hosting Access application, which is not available in test
        ' mode.
        If App.IsTest Then
            MsgBox(Me.GetType.Name & "." & System.Reflection.MethodBase.GetCurrentMethod.Name & ":MDE Aufruf im Testmodus nicht möglich!")
            Exit Sub
        End If
        Dim Firma As String = RegistryStr.RegistryFirma
        Dim Style As Integer
        ' Zeigt das Fenster des Wizzards an
        If chkNeueSeiteProMonteur.Checked Then
            Style = DrkEinsatzliste
        Else
            Style = DrkEinsatzlisteLaufend
        End If

        ' The assistant gets the style for the current page mode and the selected template number,
        ' or 1 when none is selected.
        App.AccessApplication.Run("OpenDruckenWizzard", Style, UtilString.NZ(cmbVorlage.SelectedValue, 1))
        ' Die Vorlagen neu laden
        InitVorlagen = True
    End Sub

    Private Sub btnProjekt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProjekt.Click
        Dim strNewProjNr As String

        If App.IsTest Then
            MsgBox("ProjektRegieauftragSuchen=>Über Access starten")
            Exit Sub
        End If
        ' The search also runs in the host Access application; an empty result means the user
        ' picked nothing and the filter stays unchanged.
        strNewProjNr = App.AccessApplication.Run("GetProjektRegieauftragSuche", "", True, False)
        If Not UtilString.IsStringLeer(strNewProjNr) Then
            Dim NewProj As Object = ObjectGenerator.GenerateObjectInctance(strNewProjNr)
            If NewProj IsNot Nothing Then
                ' VorgangNr is read late-bound from the generated object; the text placed in
                ' cmbProjekt becomes the @ProjektNr parameter in ShowData.
                cmbProjekt.Text = NewProj.VorgangNr
                ShowData()
            End If
        End If
    End Sub

    Private Sub grdAuswahl_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellDoubleClick
        TerminBearbeiten()
    End Sub

    Private Sub grdAuswahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAuswahl.MouseDown
        Dim Zeile As Integer

        ' Only a right-click on an actual row selects it and opens the menu; HitTest returns a
        ' negative row index for headers and empty space.
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Zeile = grdAuswahl.HitTest(e.X, e.Y).RowIndex
        If Zeile < 0 Then Exit Sub
        grdAuswahl.Rows(Zeile).Selected = True

        ShowPopUp()
    End Sub

    ''' <summary>
    ''' Switching the page mode changes the template style, so the template list has to be reloaded
    ''' for the other style.
    ''' </summary>
    Private Sub chkNeueSeiteProMonteur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNeueSeiteProMonteur.CheckedChanged
        LadeVorlagen()
    End Sub

    Private Sub GenerateCheckList()
        NeuLaden = False
        ' Lädt die einzelnen Termine
        If Not IsReference(cmbObjekttypen.SelectedValue) Then
            Dim listObjekte As List(Of tpObjekt) = tpObjekt.GetObjekte(cmbObjekttypen.SelectedValue, False)
            Dim Objekt As tpObjekt

            chkListObjekte.Items.Clear()
            For Each Objekt In listObjekte
                ' Each object's Visible flag and its check mark both follow chkAlle, so "all"
                ' checks every resource and clearing it unchecks every resource.
                Objekt.Visible = chkAlle.Checked
                chkListObjekte.Items.Add(Objekt, chkAlle.Checked)
            Next
        End If
        NeuLaden = True

    End Sub

    ''' <summary>
    ''' Runs only when both guards allow it; the resource filter is handed over as rows in a temp
    ''' table on the connection, and the stored procedure runs on the same command afterwards.
    ''' </summary>
    Private Sub ShowData()
        Dim Cmd As SqlCommand = New SqlCommand
        Dim Objekt As tpObjekt
        Dim Projekt As String

        If (NeuLaden And Not Init) Then
            ' Laden aller relevanten Daten
            Dim Eingrenzung As DateRange = GetVonBis()

            Cmd.Connection = tpConnect.SqlConnector.GetSqlCon
            Cmd.CommandText = "CREATE TABLE #TEMP_RessAuswahl  ([RessourceId] [int] NOT NULL)"
            Cmd.ExecuteNonQuery()

            ' Only resources whose Visible flag is set are inserted; the ID goes directly into the
            ' statement text.
            For Each Objekt In chkListObjekte.Items
                If Objekt.Visible Then
                    Cmd.CommandText = "INSERT INTO #TEMP_RessAuswahl (RessourceId) VALUES(" & Objekt.RessourceId & ")"
                    Cmd.ExecuteNonQuery()
                End If
            Next

            If UtilString.IsStringLeer(cmbProjekt.Text) Then
                ' An empty project box is sent as "%", otherwise the text is sent exactly as
                ' typed.
                Projekt = "%"
            Else : Projekt = cmbProjekt.Text
            End If
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "TP_GetEinsatzDruckDaten"
            Cmd.Parameters.AddWithValue("@Von", Eingrenzung.Von)
            Cmd.Parameters.AddWithValue("@Bis", Eingrenzung.Bis)
            ' Unselected appointment type or travel zone is sent as -1.
            Cmd.Parameters.AddWithValue("@Terminart", UtilString.NZ(cmbTerminarten.SelectedValue, -1))
            Cmd.Parameters.AddWithValue("@Fahrtzone", UtilString.NZ(cmbFahrtzone.SelectedValue, -1))
            Cmd.Parameters.AddWithValue("@ProjektNr", Projekt)
            Cmd.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)

            bs.DataSource = tpConnect.SqlConnector.GetData(Cmd)

            ' Anzeigen in einem Data-Grid
            grdAuswahl.DataSource = bs
            ' ProjektId, LfdNr and RessourceId stay in the data source for TerminBearbeiten,
            ' TerminImKalender and the Outlook export, but are hidden from the user.
            grdAuswahl.Columns.Item("ProjektId").Visible = False
            grdAuswahl.Columns.Item("LfdNr").Visible = False
            grdAuswahl.Columns.Item("RessourceId").Visible = False
            bNavAuswahl.BindingSource = bs
        End If
    End Sub

    ''' <summary>
    ''' Direct mode takes the range that cmbDatum computes from its selected period text; otherwise
    ''' the two pickers are used as they are, including their times.
    ''' </summary>
    Private Function GetVonBis() As DateRange
        If radDirekt.Checked Then
            Return cmbDatum.GetEingrenzung
        End If
        Return New DateRange(dtpVon.Value, dtpBis.Value)
    End Function

    Private Function GetEingrenzString() As String
        Dim Eingrenzung As DateRange = GetVonBis()

        ' Only the date parts are printed, so a range ending at 23:59 shows the same day on both
        ' sides when from and to fall on one day.
        Return Eingrenzung.Von.ToShortDateString & " - " & Eingrenzung.Bis.ToShortDateString
    End Function

    Private Sub LoadProjekt()
        ' Lädt die vorhandenen Projekte und Regieaufträge
        With cmbProjekt
            Dim strSql As String
            Dim tab As DataTable

            ' Limited to the 100 highest order numbers, newest first; the LEFT JOIN keeps orders
            ' that have no matching project row.
            strSql = "SELECT TOP 100 Auftrag.AuftragNr AS Projekt, Projekte.Bezeichnung, Projekte.KundenSuchName AS Suchname, dbo.AB_GetStringFromStatus([Status]) As [Aktueller Status], Auftrag.RechnungNr AS Rechnung FROM Auftrag LEFT JOIN Projekte ON Auftrag.AuftragNr = Projekte.ProjektNr " & _
                     " ORDER BY Auftrag.AuftragNr DESC"
            tab = tpConnect.SqlConnector.GetData(strSql)

            ' Leeren
            cmbProjekt.Items.Clear()
            ' Laden der Projekte
            cmbProjekt.LoadingType = EvrovanMCComboBox.CaricamentoCombo.DataTable
            cmbProjekt.SourceDataString = _
                                    New String() {"Projekt", "Bezeichnung", "Suchname", "Aktueller Status", "Rechnung"}
            ' Five data columns are shown, but ColumnWidth lists only four widths.
            cmbProjekt.ColumnNum = 5
            cmbProjekt.ColumnWidth = "100;130;130;110"
            cmbProjekt.SourceDataTable = tab
        End With
    End Sub

    Private Sub LadeVorlagen()
        Dim FormStyle As Integer
        Dim FormRegistry As String
        ' Lädt die abgespeicherte Vorlagennummer aus der Registry und springt auf diese
        If chkNeueSeiteProMonteur.Checked Then
            FormStyle = DrkEinsatzliste
            FormRegistry = "EinsatzlisteVorlage"
        Else
            FormStyle = DrkEinsatzlisteLaufend
            FormRegistry = "EinsatzlisteLaufendVorlage"
        End If
        ' Only templates whose FormStatus equals the style of the current page mode are offered.
        cmbVorlage.DataSource = tpConnect.SqlConnector.GetData("SELECT f.FormNummer, f.VorlagenBez FROM Auftrag_Formular_Neu As f WHERE f.FormStatus=" & FormStyle)
        cmbVorlage.DisplayMember = "VorlagenBez"
        cmbVorlage.ValueMember = "FormNummer"
        ' The registry key differs per page mode, matching the keys written in FormClosed; the
        ' default selects template number 1.
        cmbVorlage.SelectedValue = RegistryStr.GetSetting(RegistrySection.TERMINPLANER, FormRegistry, 1)
    End Sub

    ''' <summary>
    ''' Picks the one-page-per-fitter or the continuous print by the checkbox; both receive the date
    ''' range text, the preview flag and the template number, with 1 when none is selected.
    ''' </summary>
    Private Sub Drucken(ByVal Vorschau As Boolean)
        Dim provider As tpDruckenProvider = New tpDruckenProvider
        If chkNeueSeiteProMonteur.Checked Then
            provider.Drucken_Einsatzliste(GetEingrenzString, Vorschau, UtilString.NZ(cmbVorlage.SelectedValue, 1))
        Else : provider.Drucken_EinsatzlisteLaufend(GetEingrenzString, Vorschau, UtilString.NZ(cmbVorlage.SelectedValue, 1))
        End If
    End Sub


    Private Sub TerminBearbeiten()
        Dim ProjektId As Integer
        Dim LfdNr As Integer
        Dim Frm As tpTerminDetails
        If grdAuswahl.SelectedRows.Count <= 0 Then Exit Sub
        ' Uses the first selected row; the IDs come from the hidden columns set in ShowData.
        ProjektId = grdAuswahl.SelectedRows(0).Cells("ProjektId").Value
        LfdNr = grdAuswahl.SelectedRows(0).Cells("LfdNr").Value
        ' The details form gets the control four Parent levels up as its parent, so this form must
        ' be nested at least that deep.
        Frm = New tpTerminDetails(Me.Parent.Parent.Parent.Parent, ProjektId, LfdNr)
        Frm.Visible = True
    End Sub

    Private Sub TerminImKalender()
        Dim Anfang As DateTime
        Dim Ende As DateTime
        Dim ProjektId As Integer
        Dim LfdNr As Integer
        Dim Termin As tpTermin
        Dim Main As tpMain
        If grdAuswahl.SelectedRows.Count <= 0 Then Exit Sub
        ' Eröffnet den Termin im Kalender
        Anfang = grdAuswahl.SelectedRows(0).Cells("Beginn").Value
        Ende = grdAuswahl.SelectedRows(0).Cells("Ende").Value
        ProjektId = grdAuswahl.SelectedRows(0).Cells("ProjektId").Value
        LfdNr = grdAuswahl.SelectedRows(0).Cells("LfdNr").Value
        ' The appointment is identified by project and sequence number, and the grid's start and
        ' end are copied onto it before tpMain.Create supplies the main view that shows it.
        Termin = New tpTermin(ProjektId, LfdNr)
        Termin.Anfang = Anfang
        Termin.Ende = Ende
        Main = tpMain.Create
        Main.ShowTermin(Termin)
    End Sub


    Public Sub ShowPopUp()
        ' A new menu bound to the grid is built on every call; both entries act on the row the
        ' MouseDown handler just selected.
        popUpMenue = New Basis.Forms.PopUp(grdAuswahl)
        popUpMenue.AddItem("Termin bearbeiten", AddressOf popUp_TerminBearbeiten_Click)
        popUpMenue.AddItem("Termin anzeigen", AddressOf popUp_TerminAnzeigen_Click)
        popUpMenue.Show()
    End Sub

    Protected Sub popUp_TerminBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TerminBearbeiten()
    End Sub

    Protected Sub popUp_TerminAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TerminImKalender()
    End Sub
End Class
