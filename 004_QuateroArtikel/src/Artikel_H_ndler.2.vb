' Runs the dealer maintenance form. The constructors store the mode and the dealer code (HKZ), and
' the Load handler uses them to show, edit or create a dealer. It then fills the online-company
' grid for the current dealer. Right-clicking opens a context menu with actions such as sorting,
' which renumbers every dealer row. The SqlConnectResult returned by the editable queries holds
' the DataTable, and changes to it are written back through SaveChanges.
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Forms
Partial Public Class Artikel_Händler
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Flag for whether fields are bound; it starts unbound.
    ''' </summary>
    Private FelderGebunden As Boolean = False
    ''' <summary>
    ''' Starts in view mode. CreatePopUpMenue passes CBool of this value to the edit-related menu
    ''' entries, so the enum value zero gives False and any other value gives True.
    ''' </summary>
    Private BearbeitungsStatus As ArtikelHändlerStatus = ArtikelHändlerStatus.Ansehen

    ''' <summary>
    ''' Renumbers the Sortierung column of every dealer from 1 upward, in the order of the chosen
    ''' column. For example, dealers named B, A and C with Art 2 get A=1, B=2 and C=3. The changes
    ''' are saved and the dealer grid is reloaded.
    ''' </summary>
    Private Sub HändlerSortieren(Art As Integer)
        Dim SqlResult As SqlConnectResult

        Select Case Art
            Case 1
                SqlResult = SqlConnector.GetDataEdit("SELECT * from Händler Order BY Nummer")
            Case 2
                SqlResult = SqlConnector.GetDataEdit("SELECT * from Händler Order BY Name")
            ' Any value other than 2 sorts by number, the same as Art 1.
            Case Else
                SqlResult = SqlConnector.GetDataEdit("SELECT * from Händler Order BY Nummer")
        End Select

        Dim dt As DataTable = SqlResult.DataTable

        Dim Sort As Integer = 1

        For Each dr As DataRow In dt.Rows
            dr("Sortierung") = Sort
            Sort = Sort + 1
        Next

        SqlResult.DataTable = dt
        ' Writes the changed sort numbers back through the connector that loaded the table.
        SqlResult.SaveChanges()
        Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
    End Sub

    ''' <summary>
    ''' Shared setup for both constructors. The dropdown data must be loaded after
    ''' InitializeComponent, because the grid column and the combo box need to exist first.
    ''' </summary>
    Private Sub FormInit()
        InitializeComponent()

        DatanormvorgabenCheck()

        Me.ctlHändlerGrid.grdHändler.EvrovanDGVRegistryKey = "Artikel_Händler_grdHändler"

        LoadEvrovan_BenutzerDropDown()

        ' Adds these controls to ControlsDoNotEnabledSetzen, so the grid and the add, edit and
        ' web-company buttons can still be used while the rest of the form changes its enabled
        ' state.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.ctlHändlerGrid.grdHändler)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.Bearbeiten)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.HändlerDazu)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.WebFirmaWeg)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.WebFirmaDazu)

        ' Sends the form's mouse-down events to Control_MouseDown, which opens the context menu.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Control_MouseDown

    End Sub

    ''' <summary>
    ''' Binds one DataTable of program users, plus the resource with ID -1, to both the grid combo
    ''' column and the local-user combo box. Any error is shown in a message box, and the controls
    ''' are then left unbound.
    ''' </summary>
    Private Sub LoadEvrovan_BenutzerDropDown()
        Try
            Dim Data As DataTable = SqlConnector.GetData("SELECT RessourceID, Bezeichnung FROM pm_Ressourcen WHERE (IstProgBenutzer<>0 OR RessourceID=-1) And Bezeichnung IS NOT Null ORDER By Bezeichnung")

            Dim cbxColumn As DataGridViewComboBoxColumn = DirectCast(grdWebFirmen.Columns("colEvrovanBenutzer"), DataGridViewComboBoxColumn)
            cbxColumn.DataSource = Data
            cbxColumn.ValueMember = "RessourceID"
            cbxColumn.DisplayMember = "Bezeichnung"

            Me.cbxLokalerBenutzer.DataSource = Data
            Me.cbxLokalerBenutzer.ValueMember = "RessourceID"
            Me.cbxLokalerBenutzer.DisplayMember = "Bezeichnung"

        Catch ex As Exception
            MsgBox(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the online-company rows for the current dealer (m_Hkz) and then refreshes the detail
    ''' fields.
    ''' </summary>
    Private Sub GrdWebFirmenSetzen()
        Dim Firmennnmmer As String = ""

        If Me.grdWebFirmen.SelectedRows.Count > 0 Then
            Firmennnmmer = UtilString.NZ(Me.grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value, "")
        End If

        ' Returns only whether each password is set, as 'OK' or 'nicht gesetzt', and never the
        ' password itself. Single quotes in the HKZ are doubled so they stay inside the string
        ' literal.
        Me.SqlRe_OnlineFirmen = SqlConnector.GetDataEdit("SELECT ID,HKZ,Firmennummer,FirmenBez,Kundennummer,Benutzer, " &
                                                         "Warenkorb,  Case WHEN Isnull(Passwort,'')<>'' THEN 'OK' " &
                                                         "ELSE 'nicht gesetzt' END as Passwort_Vorhanden, Kundennummer_IDS, " &
                                                         "Benutzer_IDS,Case WHEN Isnull(Passwort_IDS,'')<>'' THEN 'OK' ELSE 'nicht gesetzt' END as Passwort_IDS_Vorhanden, Evrovan_Benutzer " &
                                                         "FROM Händler_DatanormOnline WHERE HKZ='" + Replace(Me.m_Hkz, "'", "''") + "'")

        Me.BS_WEBFirmen.DataSource = Me.SqlRe_OnlineFirmen.DataTable
        Me.grdWebFirmen.AutoGenerateColumns = False
        Me.grdWebFirmen.DataSource = Me.BS_WEBFirmen.DataSource
        Me.grdWebFirmen.ReadOnly = True

        ' With no selected row, the company ID becomes 0.
        If grdWebFirmen.SelectedRows.Count > 0 Then
            Me.m_HändlerFirmenID = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)
            Me.m_FirmenNummer = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value, "")
        Else
            Me.m_HändlerFirmenID = 0
            Me.m_FirmenNummer = ""
        End If

        Me.m_FirmenNummer = Firmennnmmer

        WebFirmenAkt()

        grdWebFirmen.Columns("colPasswort_Vorhanden").ReadOnly = True
        grdWebFirmen.Columns("colPasswort_IDS_Vorhanden").ReadOnly = True

        WebDatenInFormAnzeigen()
    End Sub

    Private Sub Artikel_Händler_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposes the main container when the form closes.
        HauptContainer.Dispose()
    End Sub

    Private Sub Artikel_Händler_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' BeimLaden stays True until the whole load sequence, including the web-company grid, is
        ' finished.
        BeimLaden = True

        Me.m_grdHändler = Me.ctlHändlerGrid.grdHändler

        ' A form without a border is treated as opened from the defaults (Vorgaben) screen.
        Me.m_ÜberVOrgabenAufgerufen = (Me.FormBorderStyle = FormBorderStyle.None)

        Me.ctlHändlerGrid.grdHändler.HKZ = ""

        ' Edit and SHK-Connect modes filter the grid to the passed HKZ, but only when one was
        ' given. Both modes then allow editing.
        If Me.ÜbergabeArt = ArtikelHändlerStatus.Bearbeiten Or
           Me.ÜbergabeArt = ArtikelHändlerStatus.SHKConnectEintragen Then

            If Not UtilString.IsStringLeer(Me.ÜbergabeHKZ) Then
                Me.ctlHändlerGrid.grdHändler.HKZ = Me.ÜbergabeHKZ
                Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
                DatenInFormAnzeigen()
            End If

            MaskenModusSetzen(BearbeitenZulassen:=True)

            If ÜbergabeArt = ArtikelHändlerStatus.SHKConnectEintragen Then
                ctrlTab.SelectedTab = tabOnline
            End If

        ElseIf ÜbergabeArt = ArtikelHändlerStatus.Anlegen Then

            ctlHändlerGrid.grdHändler.HändlerMarkieren()
            DatenInFormAnzeigen()

            Me.HändlerAnlegen()

        ElseIf ÜbergabeArt = ArtikelHändlerStatus.Ansehen Then
            ctlHändlerGrid.grdHändler.HändlerMarkieren()
            DatenInFormAnzeigen()

        Else

        End If


        GrdWebFirmenSetzen()

        BeimLaden = False

    End Sub

    ''' <summary>
    ''' FormInit runs before the mode and HKZ are stored, so the Load handler is the first code that
    ''' reads them.
    ''' </summary>
    Public Sub New(Art As ArtikelHändlerStatus, Optional HKZ As String = "")
        FormInit()

        Me.ÜbergabeHKZ = HKZ
        Me.ÜbergabeArt = Art
    End Sub

    ''' <summary>
    ''' Leaves ÜbergabeArt at its default, so the Load handler picks the branch that matches that
    ''' value.
    ''' </summary>
    Public Sub New()
        FormInit()

        Me.ÜbergabeHKZ = ""
    End Sub

    ''' <summary>
    ''' Uses the HKZ of the first selected dealer row, so at least one row must be selected.
    ''' </summary>
    Protected Sub pop_GelöschteBearbeiten_click(sender As Object, e As EventArgs)
        Dim frm As New Artikel_GelöschteBearbeiten(CStr(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value))

        frm.Show()
    End Sub

    Protected Sub popUp_SortNummer_Click(sender As Object, e As EventArgs)
        Call Me.HändlerSortieren(1)
    End Sub

    Protected Sub popUp_SortName_Click(sender As Object, e As EventArgs)
        Call Me.HändlerSortieren(2)
    End Sub


    ''' <summary>
    ''' Builds a new menu each time it is called. The entries that take BearbeitungsStatus as their
    ''' third argument depend on the current edit state, while Bearbeiten, Drucken, Datanorm and the
    ''' sort entries do not.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        Dim mnuPopUp As New PopUp(Me)

        mnuPopUp.AddItem("Anlegen", New EventHandler(AddressOf Me.HändlerDazu_Click), CBool(Me.BearbeitungsStatus))

        mnuPopUp.AddItem("Bearbeiten", New EventHandler(AddressOf Me.Bearbeiten_Click))

        mnuPopUp.AddItem("Speichern", New EventHandler(AddressOf Me.popUp_Händler_Speichern_Click), CBool(Me.BearbeitungsStatus))
        mnuPopUp.AddItem("Kopieren", New EventHandler(AddressOf Me.popUp_Händler_Kopieren_Click), CBool(Me.BearbeitungsStatus))
        mnuPopUp.AddItem("Einfügen", New EventHandler(AddressOf Me.popUp_Händler_Einfügen_Click), CBool(Me.BearbeitungsStatus))
        mnuPopUp.AddItem("Löschen", New EventHandler(AddressOf Me.popUp_Händler_Löschen_Click), CBool(Me.BearbeitungsStatus))
        mnuPopUp.AddItem("Drucken", New EventHandler(AddressOf Me.popUp_Händler_Drucken_Click))

        mnuPopUp.AddItemSeperator()

        mnuPopUp.AddItem("Datanorm", New EventHandler(AddressOf Me.popUp_Datanorm_Click))

        mnuPopUp.AddItem("Gelöschte Artikel bearbeiten", "bearbeiten", New EventHandler(AddressOf Me.pop_GelöschteBearbeiten_click))

        mnuPopUp.AddItemSeperator()

        mnuPopUp.AddItem("Sortierung setzen: Name", New EventHandler(AddressOf Me.popUp_SortName_Click))
        mnuPopUp.AddItem("Sortierung setzen: Nummer", New EventHandler(AddressOf Me.popUp_SortNummer_Click))

        mnuPopUp.Show()
    End Sub

    Private Sub Control_MouseDown(sender As Object, e As MouseEventArgs)

        ' Only the right mouse button opens the menu.
        If e.Button = MouseButtons.Right Then
            CreatePopUpMenue()
        End If

    End Sub


End Class
