Option Compare Text

Imports Quatero.Controls
Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.WebService
Imports Quatero.WebService.TelbeNia

Public Class ControlsBesetzen


    ''' <summary>
    ''' Two fixed decimals and at least one integer digit, with no grouping. For example, 5 shows as
    ''' "5.00" and 1234.5 as "1234.50"; the decimal separator follows the current culture.
    ''' grdPositionenFormatieren applies it to the Preis column.
    ''' </summary>
    Public Const PreisAnzeigeFormatInTabelle As String = "#####0.00"
    ''' <summary>
    ''' Only grdAufträgeFilterBasteln reads this property; GetSuchFilter has its own Monteur
    ''' parameter that hides it. Nothing or "*" means no mechanic restriction. On a notebook, a
    ''' value whose Val is above 0 is used as an employee number instead of a name.
    ''' </summary>
    Public Property Monteur As String
    ''' <summary>
    ''' Used as the AnlageID in the two-argument grdAusstattungSetzen, so it must be set before that
    ''' call.
    ''' </summary>
    Public Property AusstattungsNummer As Long

    ''' <summary>
    ''' Selects the column set in GetSuchFilter. The first two members share the local columns
    ''' (Vorgang, Monteur, Suchname …), while WebService_WEB uses VorgangsNr, Arbeit_Name and
    ''' Monteur_Name.
    ''' </summary>
    Enum eSuchart
        ABA_Aufträge = 1
        WebService_Local = 2
        WebService_WEB = 3
    End Enum

    ''' <summary>
    ''' Only MakeStatusDT_FürDropDown reads this property. The order-list methods take their own
    ''' Standort argument, which hides it inside grdAufträgeFilterBasteln.
    ''' </summary>
    Public Property Standort As NotebookAbgleich.AuftragsTyp = NotebookAbgleich.AuftragsTyp.Buero


    ''' <summary>
    ''' Binds text templates sorted by Bezeichnung into a four-column combo. The width string gives
    ''' 200 to the first column and 0 to text, short code and number, so those values travel with
    ''' each row without taking up width.
    ''' </summary>
    Public Sub AuszuführendeArbeitenComboSetzen(ByRef cbo As Controls.EvrovanMCComboBox)
        Dim arrSpalten() As String = {"Bezeichung", "Text", "Kürzel", "Nummer"}

        cbo.MehrspaltigeComboBoxSetzen("SELECT TextBausteine.Bezeichnung, TextBausteine.Text, TextBausteine.Kuerzel, TextBausteine.Nummer FROM TextBausteine ORDER BY TextBausteine.Bezeichnung;", 4, arrSpalten, _
                                       "200;0;0;0", False)
    End Sub

    ''' <summary>
    ''' The result feeds MenuCmbxKSTBesetzen, which joins Bezeichnung and KostenStelle into one
    ''' "Bezeichnung:Kostenstelle" item.
    ''' </summary>
    Private Function GetKostenStellenDatatable() As DataTable
        Return SqlConnect.GetData("Select Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen Order BY Bezeichnung;")

    End Function

    ''' <summary>
    ''' Places a placeholder row with Nummer -1 in front of all group-4 addresses using UNION ALL.
    ''' The placeholder's text is "&lt;undefiniert&gt;" when MitUndefiniert is True and an empty
    ''' string otherwise. Because ORDER BY applies to the whole UNION, the placeholder is sorted
    ''' together with the names by Name1 and is not pinned to the top.
    ''' </summary>
    Private Function GetMonteurDatatable(Optional MitUndefiniert As Boolean = True, Optional NurDieMitGerät As Boolean = False) As DataTable
        Dim strsql As String = ""
        If Not MitUndefiniert Then
            strsql = "SELECT '' As Name1,  -1 As Nummer UNION ALL SELECT Adressen.Name1, Adressen.Nummer "
        Else
            strsql = "SELECT '<undefiniert>' As Name1,  -1 As Nummer UNION ALL SELECT Adressen.Name1, Adressen.Nummer "
        End If

        strsql = strsql & " FROM Adressen "

        ' The inner join keeps only addresses that have a MobileGeräte row with a matching
        ' MonteurNummer. A mechanic linked to two devices therefore yields two rows.
        If NurDieMitGerät = True Then
            strsql = strsql & " INNER JOIN MobileGeräte ON (Adressen.Nummer=MobileGeräte.MonteurNummer) "
        End If

        ' The WHERE attaches only to the second SELECT, so the -1 placeholder row always survives
        ' the Gruppe=4 test.
        strsql = strsql & " WHERE Adressen.Gruppe=4 Order By Name1"

        Return SqlConnect.GetData(strsql)
    End Function

    ''' <summary>
    ''' Lists the AuftragsTyp enum values as Nummer/Bezeichnung rows, using the member name as the
    ''' display text.
    ''' </summary>
    Private Function GetGeräteTypDatatable() As DataTable

        Dim dt As New DataTable
        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Bezeichnung", GetType(String))
        For Each aufTyp As NotebookAbgleich.AuftragsTyp In System.Enum.GetValues(GetType(NotebookAbgleich.AuftragsTyp))
            ' Compares on the enum's underlying number, so members with value 0 or 1 never reach
            ' the table.
            If aufTyp > 1 Then
                dt.Rows.Add(aufTyp, aufTyp.ToString)
            End If
        Next

Neu:
        Return dt

    End Function

    ''' <summary>
    ''' The rows are shown in the order Arbeit, Anfahrt, Pause, but the stored values are 0, 2 and
    ''' 1. Changing a number changes what existing data displays, not just where it appears in the
    ''' list.
    ''' </summary>
    Private Function GetZeitTypDatatable() As DataTable

        Dim dt As New DataTable
        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Bezeichnung", GetType(String))
        dt.Rows.Add(0, "Arbeit")
        dt.Rows.Add(2, "Anfahrt")
        dt.Rows.Add(1, "Pause")

Neu:
        Return dt

    End Function

    ''' <summary>
    ''' The column passed in is used only for its Name. Because the parameter is ByRef, the caller's
    ''' variable is replaced by the grid's own column of that name, and only then are the data
    ''' source and members set on it.
    ''' </summary>
    Public Sub grdCmbxZeitTypBesetzen(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView)
        Dim dtCmb As New DataTable
        dtCmb = GetZeitTypDatatable()
        colCmbTyp = CType(grd.Columns(colCmbTyp.Name), DataGridViewComboBoxColumn)
        colCmbTyp.DataSource = dtCmb
        colCmbTyp.DisplayMember = "Bezeichnung"
        colCmbTyp.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' Same pattern as grdCmbxZeitTypBesetzen, but the items are the AuftragsTyp values above 1
    ''' from GetGeräteTypDatatable.
    ''' </summary>
    Public Sub grdCmbxGeräteTypBesetzen(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView)
        Dim dtCmb As New DataTable
        dtCmb = GetGeräteTypDatatable()
        colCmbTyp = CType(grd.Columns(colCmbTyp.Name), DataGridViewComboBoxColumn)
        colCmbTyp.DataSource = dtCmb
        colCmbTyp.DisplayMember = "Bezeichnung"
        colCmbTyp.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' Adds only the Name1 texts, so the menu combo holds names and not numbers. The first optional
    ''' argument of GetMonteurDatatable is left at True, so "&lt;undefiniert&gt;" is among them.
    ''' Items are appended without clearing, so the caller passes an empty combo.
    ''' </summary>
    Public Sub MenuCmbxMonteurBesetzen(ByRef cbo As ToolStripComboBox, Optional NurDieMitGerät As Boolean = False)
        Dim dtCmb As New DataTable
        dtCmb = GetMonteurDatatable(, NurDieMitGerät)
        If Not dtCmb Is Nothing Then
            For Each rw As DataRow In dtCmb.Rows
                cbo.Items.Add(rw.Item("Name1"))
            Next
            ' Preselects the mechanic remembered in the global settings by matching its text
            ' against the added names.
            cbo.SelectedItem = globalVorgaben.WarenKorb_Selektion_Monteur
        Else
            ' Because the parameter is ByRef, only the caller's variable becomes Nothing when no
            ' table comes back; the control itself is left as it was.
            cbo = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch. The first item is "&lt;undefiniert&gt;", followed by one
    ''' "Bezeichnung:Kostenstelle" string per cost centre, e.g. "Werkstatt:100". GetKST later cuts
    ''' such an item after its first colon to recover "100" for the filter.
    ''' </summary>
    Public Sub MenuCmbxKSTBesetzen(ByRef cbo As ToolStripComboBox)
        Dim dtCmb As New DataTable
        dtCmb = GetKostenStellenDatatable()
        cbo.Items.Clear()
        cbo.Items.Add("<undefiniert>")
        For Each rw As DataRow In dtCmb.Rows
            cbo.Items.Add(rw.Item("Bezeichnung") & ":" & rw.Item("Kostenstelle"))
        Next
        ' Preselects the cost centre stored in the global settings. The "<undefiniert>" item makes
        ' GetSuchFilter skip the cost-centre condition.
        cbo.SelectedItem = globalVorgaben.WarenKorb_Selektion_KST
    End Sub

    ''' <summary>
    ''' Hands the combo on to CmbxMonteurBesetzen of the ControlsBesetzen class in Regie_Utilities,
    ''' passing False as its second argument.
    ''' </summary>
    Public Sub grdCmbxMonteurBesetzen(ByRef cbo As Controls.EvrovanComboBox)
        Dim cbesetze As New Regie_Utilities.ControlsBesetzen()
        cbesetze.CmbxMonteurBesetzen(cbo, False)
    End Sub

    ''' <summary>
    ''' Fills a grid combo column with all group-4 mechanics plus the "&lt;undefiniert&gt;" row,
    ''' since the first argument keeps its True default. A cell whose stored number is -1 therefore
    ''' shows "&lt;undefiniert&gt;".
    ''' </summary>
    Public Sub grdCmbxMonteurBesetzen(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView)
        Dim dtCmb As New DataTable

        dtCmb = GetMonteurDatatable(, False)
        colCmbTyp = CType(grd.Columns(colCmbTyp.Name), DataGridViewComboBoxColumn)
        colCmbTyp.DataSource = dtCmb
        colCmbTyp.DisplayMember = "Name1"
        colCmbTyp.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' The data source is set on the column object passed in, and the member names are set on the
    ''' column found by name. These are the same object when the caller passes the grid's own
    ''' column, as grdMesswerteSetzen does. The table must carry Nummer and Bezeichnung columns.
    ''' </summary>
    Public Sub grd_cmbxBrennstoff(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView, dt As DataTable)
        colCmbTyp.DataSource = dt
        colCmbTyp = CType(grd.Columns(colCmbTyp.Name), DataGridViewComboBoxColumn)
        colCmbTyp.DisplayMember = "Bezeichnung"
        colCmbTyp.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' Binds distinct status names with the same field as display and value, so cells store the
    ''' status text itself. The target column is looked up by SpaltenName, not by colCmbTyp.Name. A
    ''' Nothing or empty result leaves the column untouched.
    ''' </summary>
    Public Sub grdCmbxAuftragStatusBesetzen(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView, ByRef SpaltenName As String)
        Dim dtCmb As New DataTable

        dtCmb = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KT_ABA_Status;")
        If Not (dtCmb Is Nothing) AndAlso dtCmb.Rows.Count > 0 Then
            colCmbTyp = CType(grd.Columns(SpaltenName), DataGridViewComboBoxColumn)
            colCmbTyp.DataSource = dtCmb
            colCmbTyp.DisplayMember = "Bezeichnung"
            colCmbTyp.ValueMember = "Bezeichnung"
        End If

Neu:
        Return

    End Sub

    ''' <summary>
    ''' Lists only devices with Nummer above 1, ordered by number, with the number as value.
    ''' </summary>
    Public Sub drpMobileGerät(ByRef cbo As Controls.EvrovanComboBox)
        cbo.DataSource = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT Nummer, Bezeichnung FROM MobileGeräte WHERE Nummer>1  order BY Nummer")
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' Two-column variant of the device list: Nummer gets width 0 and Bezeichnung 200.
    ''' </summary>
    Public Sub cmbxMobileGeräteBesetzen(ByRef cbo As EvrovanMCComboBox)
        Dim arrSpalten() As String = {"Nummer", "Bezeichnung"}

        cbo.MehrspaltigeComboBoxSetzen("SELECT Nummer, Bezeichnung FROM MobileGeräte WHERE Nummer>1 order BY Nummer", 2, arrSpalten, _
                                       "0;200", False)
    End Sub

    ''' <summary>
    ''' Unlike the drop-downs, this loads every device, including numbers 0 and 1. Any device number
    ''' stored in a grid row therefore has an item to display. An empty result leaves the column
    ''' unbound.
    ''' </summary>
    Public Sub grdCmbxMobileGeräteBesetzen(ByRef colCmbTyp As DataGridViewComboBoxColumn, ByRef grd As Controls.EvrovanDataGridView, ByRef SpaltenName As String)
        Dim dtCmb As New DataTable

        dtCmb = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT Nummer, Bezeichnung FROM MobileGeräte order BY Nummer")
        If Not dtCmb Is Nothing AndAlso dtCmb.Rows.Count > 0 Then
            colCmbTyp = CType(grd.Columns(SpaltenName), DataGridViewComboBoxColumn)
            colCmbTyp.DataSource = dtCmb
            colCmbTyp.DisplayMember = "Bezeichnung"
            colCmbTyp.ValueMember = "Nummer"
        End If

Neu:
        Return
    End Sub

    ''' <summary>
    ''' GROUP BY yields each work location once. All NULL locations fall into one group, which SQL
    ''' Server lists first in ascending order.
    ''' </summary>
    Private Function GetOrtDatatable() As DataTable
        Return SqlConnect.GetData("SELECT Arbeit_Ort from dbo.KT_ABA_Kopf_TEMP Group bY Arbeit_Ort Order By Arbeit_Ort")

    End Function

    ''' <summary>
    ''' Binds all mechanics plus the "&lt;undefiniert&gt;" row with value -1.
    ''' </summary>
    Public Sub drpMonteurSetzen(ByRef cbo As Controls.EvrovanComboBox)
        cbo.DataSource = Me.GetMonteurDatatable(, False)
        cbo.DisplayMember = "Name1"
        cbo.ValueMember = "Nummer"

Neu:
        Return
    End Sub

    ''' <summary>
    ''' Builds the status list into a fresh table and binds Nummer as value and the enum name as
    ''' display text.
    ''' </summary>
    Public Sub drpStatustSetzen(ByRef cbo As Controls.EvrovanComboBox, Optional ByVal StartStatus As NotebookAbgleich.StatusTyp = 0)
        Dim dtCmb As New DataTable

        MakeStatusDT_FürDropDown(dtCmb, StartStatus)
        cbo.DataSource = dtCmb
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "Nummer"
    End Sub

    Public Sub drpOrtSetzen(ByRef cbo As Controls.EvrovanComboBox)
        cbo.DataSource = Me.GetOrtDatatable()
        cbo.DisplayMember = "Arbeit_Ort"
        cbo.ValueMember = "Arbeit_Ort"

Neu:
        Return
    End Sub

    ''' <summary>
    ''' The string alternates numbers and labels from 0 Vorgang to 4 Status. The table it yields is
    ''' bound through its Value and Display columns. The web variant offers Status as a sort key,
    ''' which the local variant below does not.
    ''' </summary>
    Public Sub SortierungWarenkorbWEBSetzen(ByRef cbo As Controls.EvrovanComboBox)

        Dim arrSpalten() As String = {"Nummer", "Bezeichnung"}

        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Vorgang;1;Monteur;2;Termin;3;Ort;4;Status")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Same as the web variant but ends at 3 Ort.
    ''' </summary>
    Public Sub SortierungWarenkorbLocalSetzen(ByRef cbo As Controls.EvrovanComboBox)

        Dim arrSpalten() As String = {"Nummer", "Bezeichnung"}

        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Vorgang;1;Monteur;2;Termin;3;Ort")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Adds the Nummer and Bezeichnung columns, so the table passed in must not already have
    ''' columns with those names. The loop steps through the enum's underlying numbers from
    ''' StartStatus up to AngelegtVorOrt and skips Archiviert and Erledigt. A StartStatus above
    ''' AngelegtVorOrt gives an empty table.
    ''' </summary>
    Public Sub MakeStatusDT_FürDropDown(ByRef dt As DataTable, Optional ByVal StartStatus As NotebookAbgleich.StatusTyp = 0)
        dt.Columns.Add("Nummer", GetType(Integer))
        dt.Columns.Add("Bezeichnung", GetType(String))

        If Standort = NotebookAbgleich.AuftragsTyp.Buero Then
            For abastatus As NotebookAbgleich.StatusTyp = StartStatus To NotebookAbgleich.StatusTyp.AngelegtVorOrt
                If abastatus <> NotebookAbgleich.StatusTyp.Archiviert AndAlso abastatus <> NotebookAbgleich.StatusTyp.Erledigt Then
                    ' ToString yields the member name, or the bare number for a value in the range
                    ' that has no member.
                    dt.Rows.Add(abastatus, abastatus.ToString())
                End If

            Next
        Else
            For abastatus As NotebookAbgleich.StatusTyp = StartStatus To NotebookAbgleich.StatusTyp.AngelegtVorOrt
                If abastatus <> NotebookAbgleich.StatusTyp.Archiviert AndAlso abastatus <> NotebookAbgleich.StatusTyp.Erledigt Then
                    dt.Rows.Add(abastatus, abastatus.ToString())
                End If
            Next
        End If


Neu:
        Return

    End Sub

    ''' <summary>
    ''' A single integer column, so the caller binds the same field as display and value; the rows
    ''' 1, 5, 10, 15, 20, 30 appear in that order.
    ''' </summary>
    Public Sub MakeZeitrasterDT_FürDropDown(ByRef dt As DataTable)
        dt.Columns.Add("Raster", GetType(Integer))

        dt.Rows.Add(1)
        dt.Rows.Add(5)
        dt.Rows.Add(10)
        dt.Rows.Add(15)
        dt.Rows.Add(20)
        dt.Rows.Add(30)


    End Sub

    ''' <summary>
    ''' One text column holding the four skin names in fixed order; the name is both what is shown
    ''' and what is stored.
    ''' </summary>
    Public Sub MakeSkinDT_FürDropDown(ByRef dt As DataTable)
        dt.Columns.Add("Bezeichnung", GetType(String))

        dt.Rows.Add("Blue")
        dt.Rows.Add("Green")
        dt.Rows.Add("Red")
        dt.Rows.Add("Evrovan")

    End Sub

    ''' <summary>
    ''' The full and reduced rates come from the global settings, followed by 0. The column is
    ''' Double, so the rates keep their fractional part.
    ''' </summary>
    Public Sub MakeMwstDT_FürDropDown(ByRef dt As DataTable)
        dt.Columns.Add("Mwst", GetType(Double))

        dt.Rows.Add(globalVorgaben.MwstSatz_Voll)
        dt.Rows.Add(globalVorgaben.MwstSatz_Halb)
        dt.Rows.Add(0)


Neu:
        Return

    End Sub

    ''' <summary>
    ''' Adds 20 pixels of padding above and below each cell and 10 on the headers. It then lets the
    ''' grid recompute header and row heights so the padding takes effect. When doppelteHöhe is
    ''' False nothing is changed, so padding set by an earlier call stays.
    ''' </summary>
    Public Sub MakeWurstFingerGrid(ByRef grd As Controls.EvrovanDataGridView, Optional ByVal doppelteHöhe As Boolean = True)

        If doppelteHöhe Then
            grd.DefaultCellStyle.Padding = New Padding(2, 20, 2, 20)
            grd.ColumnHeadersDefaultCellStyle.Padding = New Padding(2, 10, 2, 10)
            grd.AutoResizeColumnHeadersHeight()
            grd.AllowUserToResizeColumns = True
            grd.AutoResizeRows()
            grd.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' The grid must already contain a "Kostenstelle" column and a "Monteur" combo column; the
    ''' CType on the latter fails for any other column type.
    ''' </summary>
    Public Sub GrdStundenCombosSetzen(ByRef grd As Controls.EvrovanDataGridView)
        Dim dt As DataTable
        Dim dtMonteur As DataTable
        Dim cmb As DataGridViewComboBoxColumn

        dt = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT Kostenstelle, Bezeichnung FROM Kostenstellen")
        grd.SetColumnMCComboBox("Kostenstelle", True, dt, "Kostenstelle", 260, New Integer() {80, 180})

        ' Default arguments are used, so the list includes "<undefiniert>" with Nummer -1 and all
        ' group-4 mechanics.
        dtMonteur = Me.GetMonteurDatatable
        cmb = CType(grd.Columns.Item("Monteur"), DataGridViewComboBoxColumn)
        cmb.DataSource = dtMonteur
        cmb.ValueMember = "Nummer"
        cmb.DisplayMember = "Name1"

        MakeWurstFingerGrid(grd, globalVorgaben.ABA_Tabellen_DoppelteHöhe)
    End Sub

    ''' <summary>
    ''' Returns whatever ArtikelGridSetzen reports. The row padding is applied whether or not that
    ''' setup succeeded.
    ''' </summary>
    Public Function grdArtikelSucheSetzen(ByRef grd As Controls.EvrovanDataGridView, ByRef bnav As Controls.EvrovanBindingNavigator, ArtSuche As Artikel.Artikel_GridsManagen) As Boolean
        Dim blre As Boolean
        blre = ArtSuche.ArtikelGridSetzen(grd, bnav, False, False)
        Me.MakeWurstFingerGrid(grd, globalVorgaben.ABA_Tabellen_DoppelteHöhe)
        Return blre
    End Function

    ''' <summary>
    ''' Reads the order header before the hours table. With AutoGenerateColumns off, only designed
    ''' columns whose DataPropertyName matches the table show data. On an empty result the grid is
    ''' bound but not sorted, padded or given a navigator or selection.
    ''' </summary>
    Public Sub grdStundenSetzen(VorgangsNummer As String, LfdNr_Termin As String, ByRef grd As Controls.EvrovanDataGridView, ByRef bnav As Controls.EvrovanBindingNavigator, Optional aktLfdNr As Integer = 0)
        Dim klAb As New RegieDaten.RegieAuftrag(VorgangsNummer)
        Dim dt As DataTable
        Dim bs As New BindingSource

        klAb.KopfLesen()
        dt = klAb.GetStundenDTFürGrid
        bs.DataSource = dt
        grd.AutoGenerateColumns = False
        grd.DataSource = bs.DataSource
        If grd.RowCount > 0 Then
            ' Sorting needs a column named LfdNr and puts the rows in ascending order before
            ' ZeileInGridMarkieren walks them.
            grd.Sort(grd.Columns("LfdNr"), System.ComponentModel.ListSortDirection.Ascending)
            Me.MakeWurstFingerGrid(grd, globalVorgaben.ABA_Tabellen_DoppelteHöhe)
            bnav.BindingSource = bs
            ControlsBesetzen.ZeileInGridMarkieren(grd, "LfdNr", aktLfdNr)
        End If
Neu:

    End Sub


    ''' <summary>
    ''' Walks the rows in display order and selects the first one whose Feld cell, read as text with
    ''' null as "", equals aktWert. The variables nr and AktZeile carry no result out of the method.
    ''' </summary>
    Public Shared Sub ZeileInGridMarkieren(grd As EvrovanDataGridView, Feld As String, aktWert As Object)
        Dim nr As Integer
        Dim grow As DataGridViewRow
        Dim AktZeile As Integer

        ' Nothing compares as 0 against a number and as "" against text, so the default aktLfdNr
        ' of 0 goes to the Else branch and selects the first row.
        If aktWert <> Nothing Then
            nr = 0
            AktZeile = -1
            For Each grow In grd.Rows
                ' The comparison is late-bound because aktWert is Object. Under Option Compare
                ' Text, a text match here ignores case.
                If UtilString.NZ(grow.Cells(Feld).Value, "") = aktWert Then
                    grow.Selected = True
                    AktZeile = grow.Index
                    Exit For
                Else
                    ' For the LfdNr field, a row whose LfdNr is empty or 0 is taken as soon as it
                    ' is reached. For example, with rows [empty, 1, 2] and aktWert 2, the empty
                    ' row is selected and the loop stops.
                    If Feld = "LfdNr" Then
                        If UtilInt.NZ(grow.Cells("LfdNr").Value, 0) = 0 Then
                            grow.Selected = True
                            AktZeile = grow.Index
                            Exit For
                        End If
                    End If
                End If
            Next
        Else
            If grd.RowCount > 0 Then
                grd.Rows(0).Selected = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hides LaufendeNummer and ID, sorts by LaufendeNummer, right-aligns quantity and price, and
    ''' formats the price. All of this runs only when the grid already has rows, so it must come
    ''' after binding. An empty grid keeps its previous navigator.
    ''' </summary>
    Private Sub grdPositionenFormatieren(ByRef grd As Controls.EvrovanDataGridView, _
                     ByRef bnav As Controls.EvrovanBindingNavigator, _
                     bsPositionen As BindingSource)
        If Not grd Is Nothing AndAlso grd.RowCount > 0 Then

            grd.Columns("LaufendeNummer").Visible = False
            grd.Columns("ID").Visible = False
            grd.Sort(grd.Columns("LaufendeNummer"), System.ComponentModel.ListSortDirection.Ascending)
            grd.Columns("Stueck").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd.Columns("Preis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grd.Columns("Preis").DefaultCellStyle.Format = ControlsBesetzen.PreisAnzeigeFormatInTabelle
            bnav.BindingSource = bsPositionen

            Me.MakeWurstFingerGrid(grd, globalVorgaben.ABA_Tabellen_DoppelteHöhe)
        End If
    End Sub


    ''' <summary>
    ''' AndAlso builds the equipment table only after Lesen succeeds, and both must return True for
    ''' the grid to be bound. Otherwise grid, BindingSource and navigator are cleared and False is
    ''' returned. Any exception is shown in a message box and also yields False.
    ''' </summary>
    Public Function grdAusstattungSetzen(Vorgang As String, _
                                        ByRef AuftragGUID As String, _
                                        ByRef grd As Controls.EvrovanDataGridView, _
                                        ByRef bnav As Controls.EvrovanBindingNavigator, _
                                        ByRef bs As BindingSource, _
                                        ByRef SQLRe As SqlConnectResult) As Boolean
        Dim re As Boolean

        Try
            re = True
            Dim ausst As New KT_ABA_Notebook(AuftragGUID, Vorgang)
            If ausst.Lesen AndAlso ausst.AusstattungDataTableSetzen Then
                ' A new result object replaces the caller's, so the caller's SqlConnectResult
                ' afterwards holds this equipment table.
                SQLRe = New SqlConnectResult
                SQLRe.DataTable = ausst.dtAusstattung
                ' Setting the sources to Nothing first makes a reload with the same table object
                ' rebind instead of being ignored as an unchanged value.
                bs.DataSource = Nothing
                bs.DataSource = SQLRe.DataTable
                grd.DataSource = Nothing
                grd.DataSource = bs.DataSource
                bnav.BindingSource = bs
                grd.Columns("ZeilenNr").ReadOnly = True
                grd.Columns("Status").ReadOnly = True
                grd.Refresh()
            Else
                bnav.BindingSource = Nothing
                bs.DataSource = Nothing
                grd.DataSource = bs.DataSource
                re = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
            re = False
        End Try

        Return re
    End Function

    ''' <summary>
    ''' Gives each of the nine measurement columns the format "#,##0.00", which yields 1234.5 →
    ''' "1,234.50" (separators follow the culture). Cells and headers are right-aligned. The ID,
    ''' status, Abgasverlust and Wirkungsgrad columns become read-only; all nine column names must
    ''' exist in the grid.
    ''' </summary>
    Private Sub grdMesswerteFomatieren(ByRef grd As EvrovanDataGridView)
        grd.Columns("clmAbgasTemperatur").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmAbgasTemperatur").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmAbgasTemperatur").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmRaumtemperatur").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmRaumtemperatur").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmRaumtemperatur").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmKohlendioxyd").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmKohlendioxyd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmKohlendioxyd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmSauerstoff").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmSauerstoff").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmSauerstoff").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmRußzahl").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmRußzahl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmRußzahl").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmKohlenmonoxyd").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmKohlenmonoxyd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmKohlenmonoxyd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmStickstoffmonoxyd").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmStickstoffmonoxyd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmStickstoffmonoxyd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmAbgasverlust").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmAbgasverlust").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmAbgasverlust").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmWirkungsgrad").DefaultCellStyle.Format = "#,##0.00"
        grd.Columns("clmWirkungsgrad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grd.Columns("clmWirkungsgrad").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        grd.Columns("clmMesswertID").ReadOnly = True
        grd.Columns("clmStatus").ReadOnly = True
        grd.Columns("clmAbgasverlust").ReadOnly = True
        grd.Columns("clmWirkungsgrad").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Reads the order, lets MesswerteDataTableSetzen prepare the measurement table for this grid,
    ''' then binds it. Formatting and the fuel combo are set before the data is attached, so the
    ''' columns are ready when rows appear. MaxMesswertID hands the highest measurement ID back to
    ''' the caller.
    ''' </summary>
    Public Function grdMesswerteSetzen(Vorgang As String, ByRef AuftragGUID As String, ByRef grd As Controls.EvrovanDataGridView, ByRef bnav As Controls.EvrovanBindingNavigator, ByRef bs As BindingSource, ByRef SQLRe As SqlConnectResult, _
                                        ByRef MaxMesswertID As Integer) As Boolean
        Dim re As Boolean
        Dim ausst As New KT_ABA_Notebook(AuftragGUID, Vorgang)

        re = True
        Try
            Dim cbeses As New ControlsBesetzen()
            If ausst.Lesen Then
                If ausst.MesswerteDataTableSetzen(grd) = True Then
                    SQLRe = New SqlConnectResult
                    SQLRe.DataTable = ausst.dtMesswerte
                    bs.DataSource = Nothing
                    bs.DataSource = SQLRe.DataTable
                    grd.AutoGenerateColumns = False
                    grdMesswerteFomatieren(grd)
                    ' The fuel combo is bound only when fuel rows exist; otherwise the column
                    ' keeps whatever source it had.
                    If Not ausst.dtBrennstoffe Is Nothing AndAlso ausst.dtBrennstoffe.Rows.Count > 0 Then
                        cbeses.grd_cmbxBrennstoff(CType(grd.Columns("clmBrennstoff"), DataGridViewComboBoxColumn), grd, ausst.dtBrennstoffe)
                    End If
                    grd.DataSource = Nothing
                    grd.DataSource = bs.DataSource
                    bnav.BindingSource = bs
                    MaxMesswertID = ausst.MesswertID
                Else
                    bnav.BindingSource = Nothing
                    grd.DataSource = Nothing
                    bs.DataSource = Nothing
                    re = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            re = False
        End Try

        Return re

    End Function

    ''' <summary>
    ''' Reads the header so RegiePositionen gets the order object, then loads the positions from the
    ''' online ABA table. SetColumnsReadOnly must run before Stueck is unlocked; reversing the two
    ''' lines would lock the quantity column again. The caller receives the BindingSource contents
    ''' and the full result object.
    ''' </summary>
    Public Sub grdPositionenSetzen(VorgangsNummer As String,
                                               ByRef grd As Controls.EvrovanDataGridView,
                                               ByRef bnav As Controls.EvrovanBindingNavigator,
                                               ByRef bsPositionen As BindingSource,
                                               ByRef PositionsSQLRe As SqlConnectResult)
        Dim klAb As New RegieDaten.RegieAuftrag(VorgangsNummer)
        klAb.KopfLesen()

        Dim ReginPosis As New RegiePositionen(klAb.Auftrag, "")
        ReginPosis.VorgangsNummer = VorgangsNummer
        PositionsSQLRe = ReginPosis.GetRegiePositionenRE(RegieDaten.RegieAuftrag.LeseArt.Tabelle_ABA_Online)
        bsPositionen.DataSource = PositionsSQLRe.DataTable
        grd.DataSource = bsPositionen.DataSource
        ' Formatting needs RowCount > 0, so it comes after the grid is bound.
        grdPositionenFormatieren(grd, bnav, bsPositionen)
        grd.SetColumnsReadOnly()
        grd.Columns("Stueck").ReadOnly = False
    End Sub

    ''' <summary>
    ''' Variant without result outputs: the positions go into a local BindingSource handed to the
    ''' navigator through grdPositionenFormatieren. Every column stays read-only.
    ''' </summary>
    Public Sub grdPositionenSetzen(VorgangsNummer As String,
                                               ByRef grd As Controls.EvrovanDataGridView,
                                               ByRef bnav As Controls.EvrovanBindingNavigator)
        Dim dt As DataTable
        Dim klAb As New RegieDaten.RegieAuftrag(VorgangsNummer)
        Dim ReginPosis As New RegiePositionen(klAb.Auftrag, "")
        Dim bsPositionen As New BindingSource

        klAb.KopfLesen()
        ReginPosis.VorgangsNummer = VorgangsNummer
        dt = ReginPosis.GetRegiePositionenDT(RegieDaten.RegieAuftrag.LeseArt.Tabelle_ABA_Online)
        bsPositionen.DataSource = dt
        grdPositionenFormatieren(grd, bnav, bsPositionen)
        grd.SetColumnsReadOnly()
    End Sub

    ''' <summary>
    ''' Returns a condition without the WHERE keyword, starting with ZurVerrechnungFreigegeben=0 and
    ''' ending in ORDER BY Termin. strFilter must therefore be a bare condition without its own
    ''' ORDER BY. Example for office, Monteur "*", strFilter "1=1" and AuchBereitsGesendetenAnzeigen
    ''' True: " ZurVerrechnungFreigegeben=0  AND ProgID='&lt;id&gt;' AND 1=1 ORDER BY Termin;".
    ''' </summary>
    Private Function grdAufträgeFilterBasteln(FürAbgleichBildschirm As Boolean,
                                       Standort As NotebookAbgleich.AuftragsTyp,
            strFilter As String,
           AuchBereitsGesendetenAnzeigen As Boolean) As String
        Dim strRmWhere As String

        strRmWhere = " ZurVerrechnungFreigegeben=0 "
        ' This reads the Monteur property of the instance. On a notebook, "12" gives AND
        ' AngestelltenNr=12 because Val reads leading digits. A text like "abc" has Val 0 and is
        ' matched by name with single quotes doubled.
        If UtilString.NZ(Monteur, "*") <> "*" Then
            If Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                strRmWhere &= " AND Monteur='" & Replace(Monteur, "'", "''") & "'"
            ElseIf Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                If Val(Monteur) > 0 Then
                    strRmWhere &= " AND AngestelltenNr=" & CLng(Val(Monteur))
                Else
                    strRmWhere &= " AND Monteur='" & Replace(Monteur, "'", "''") & "'"
                End If
            End If
        End If

        ' Notebooks see only orders assigned to their own device number from the global settings.
        If Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
            strRmWhere &= " AND GeräteNummer=" & globalVorgaben.ABA_GeräteNummer
        End If

        ' Office plus reconciliation screen: drops orders already listed for this ProgID and those
        ' in the received or after-ABA status. Notebook plus reconciliation: drops listed orders
        ' and keeps only the after-editing status. Notebook plus editing screen: keeps received,
        ' empty and "Sende…" statuses. Office plus editing screen adds no status condition.
        If AuchBereitsGesendetenAnzeigen = False Then
            'FürAbgleich gibt es 2 Listen, FürBearbeitung nur eine
            If Standort = NotebookAbgleich.AuftragsTyp.Buero _
                And FürAbgleichBildschirm = True Then
                'Büro muss nur Aufträge anzeigen, die Noch nicht verarbeitet sind
                'Auf Laptop ist noch Liste der gesendeten, die noch nicht bestätigt sind
                strRmWhere &= " AND NOT Exists (SELECT VorgangsNr FROM Regie_EvrovanWaren_AuftragsListe WHERE dbo.KT_ABA_Kopf_TEMP.Vorgang=Regie_EvrovanWaren_AuftragsListe.VorgangsNr AND Regie_EvrovanWaren_AuftragsListe.ProgID='" & AllgemeineFunktionen.GetProgId() & "')"
                ' isnull turns a NULL status into '' so such rows pass the <> test; a bare NULL <>
                ' 'x' would be unknown and drop them.
                strRmWhere &= " AND isnull(ABA_Status,'') <>  '" & globalVorgaben.Web_ABA_NachEmpfang & "'"
                ' The after-ABA status is excluded only when the setting holds text.
                If Not UtilString.IsStringLeer(globalVorgaben.KT_ABA_Status_NachABA) Then
                    strRmWhere &= " AND isnull(ABA_Status,'') <>  '" & globalVorgaben.KT_ABA_Status_NachABA & "'"
                End If
            ElseIf Standort = NotebookAbgleich.AuftragsTyp.Notebook _
                    And FürAbgleichBildschirm = True Then
                strRmWhere &= " AND NOT Exists (SELECT VorgangsNr FROM Regie_EvrovanWaren_AuftragsListe WHERE dbo.KT_ABA_Kopf_TEMP.Vorgang=Regie_EvrovanWaren_AuftragsListe.VorgangsNr AND Regie_EvrovanWaren_AuftragsListe.ProgID='" & AllgemeineFunktionen.GetProgId() & "')"
                strRmWhere &= " AND isnull(ABA_Status,'') = '" & globalVorgaben.Web_ABA_NachBearbeitung_AufNote & "'"
            ElseIf Standort = NotebookAbgleich.AuftragsTyp.Notebook _
                    And FürAbgleichBildschirm = False Then
                ' The LIKE 'Sende%' term accepts every status that begins with that prefix.
                strRmWhere &= " AND (isnull(ABA_Status,'') = '" & globalVorgaben.Web_ABA_NachEmpfang_AufNote & "' OR isnull(ABA_Status,'') = '' OR  ABA_Status like 'Sende%')"
            End If

        End If

        ' The ProgID condition is always added, so every list is limited to the current program's
        ' rows.
        strRmWhere &= " AND ProgID='" & AllgemeineFunktionen.GetProgId() & "'"
        strRmWhere &= " AND " & strFilter

        strRmWhere &= " ORDER BY Termin;"

        Return strRmWhere
    End Function

    ''' <summary>
    ''' Returns the text after the first colon, or the input unchanged when it is empty or has no
    ''' colon. For "Werkstatt:100", InStr gives the 1-based position 10, and the 0-based
    ''' Substring(10) starts right after the colon, yielding "100".
    ''' </summary>
    Private Function GetKST(strKstMitDopplePunkt As String)
        Dim re
        Dim pos As Integer

        re = strKstMitDopplePunkt
        If IsStringLeer(strKstMitDopplePunkt) Then
            GoTo Neu
        Else
            pos = InStr(strKstMitDopplePunkt, ":")
            If pos > 0 Then
                re = strKstMitDopplePunkt.Substring(pos)
            End If
        End If
Neu:
        Return re
    End Function

    ''' <summary>
    ''' Starts from "1=1" so every condition can be appended with a leading AND. All three inputs
    ''' have single quotes doubled, e.g. ab'c becomes ab''c. The prompt text "&lt;&lt;Bitte
    ''' Suchbegriff eingeben&gt;&gt;" counts as no search term, and "&lt;undefiniert&gt;" counts as
    ''' no mechanic or cost centre.
    ''' </summary>
    Public Function GetSuchFilter(SucheFürForm As eSuchart, SuchBegriff As String, Optional Monteur As String = "", Optional KST As String = "") As String
        Dim SuchFilter As String

        SuchFilter = "1=1"
        SuchBegriff = Replace(SuchBegriff, "'", "''")
        Monteur = Replace(Monteur, "'", "''")
        KST = Replace(KST, "'", "''")

        Select Case SucheFürForm
            Case eSuchart.ABA_Aufträge, eSuchart.WebService_Local
                ' The term is matched with LIKE '%term%' against each column, all joined by OR
                ' inside one pair of parentheses. The Monteur column joins the OR group only when
                ' no mechanic is chosen, because a chosen one is filtered by equality below.
                If Not IsStringLeer(SuchBegriff) AndAlso SuchBegriff <> "<<Bitte Suchbegriff eingeben>>" Then
                    SuchFilter &= " AND (Vorgang like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Bezeichnung  like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Zeit  like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Straße like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Ort like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Telefon like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Handy like '%" & SuchBegriff & "%'"
                    If IsStringLeer(Monteur) OrElse Monteur = "<undefiniert>" Then
                        SuchFilter &= " OR Monteur like '%" & SuchBegriff & "%'"
                    End If
                    SuchFilter &= " OR Termin like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Suchname like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR ABA_Status like '%" & SuchBegriff & "%')"
                End If
                If Not IsStringLeer(Monteur) AndAlso Monteur <> "<undefiniert>" Then
                    SuchFilter &= " AND Monteur = '" & Monteur & "'"
                End If
                ' A KST item such as "Werkstatt:100" gives AND (Kostenstelle = '100' OR
                ' isnull(Kostenstelle,'') = ''), so orders without a cost centre always stay in
                ' the result.
                If Not IsStringLeer(KST) AndAlso KST <> "<undefiniert>" Then SuchFilter &= " AND (Kostenstelle = '" & GetKST(KST) & "' OR isnull(Kostenstelle,'') = '')"
            Case eSuchart.WebService_WEB
                ' The web columns differ from the local ones. Here only an empty Monteur adds the
                ' Monteur_Name term to the OR group, while "<undefiniert>" does not.
                If Not IsStringLeer(SuchBegriff) AndAlso SuchBegriff <> "<<Bitte Suchbegriff eingeben>>" Then
                    SuchFilter &= " AND (VorgangsNr like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Bezeichnung  like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Name like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Handy like '%" & SuchBegriff & "%'"
                    If IsStringLeer(Monteur) Then
                        SuchFilter &= " OR Monteur_Name like '%" & SuchBegriff & "%'"
                    End If
                    SuchFilter &= " OR Arbeit_Straße like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Ort like '%" & SuchBegriff & "%'"
                    SuchFilter &= " OR Arbeit_Telefon like '%" & SuchBegriff & "%')"
                End If
                If Not IsStringLeer(Monteur) AndAlso Monteur <> "<undefiniert>" Then
                    SuchFilter &= " AND Monteur_Name = '" & Monteur & "'"
                End If

                If Not IsStringLeer(KST) AndAlso KST <> "<undefiniert>" Then SuchFilter &= " AND (Kostenstelle = '" & GetKST(KST) & "' OR isnull(Kostenstelle,'') = '')"
            ' A value outside the three named members shows a message and returns the bare "1=1".
            Case Else
                MsgBox("Suche noch nicht implementiert")
        End Select

        Return SuchFilter
    End Function

    ''' <summary>
    ''' Builds the filter for the editing screen (FürAbgleichBildschirm False). The status
    ''' restriction is requested only on a notebook, because AuchBereitsGesendetenAnzeigen is True
    ''' for every other Standort. Rows come from the online ABA table and end up read-only; the
    ''' padding is applied only on notebooks.
    ''' </summary>
    Public Sub grdAufträgeSetzen(ByRef grd As Controls.EvrovanDataGridView,
                   ByRef bsource As BindingSource,
                   ByRef bnav As Controls.EvrovanBindingNavigator,
                   ByRef grdDataSQLRe As SqlConnectResult,
                   Standort As NotebookAbgleich.AuftragsTyp,
                  Optional strFilter As String = "1=1",
                  Optional FuerAuftragsTool As Boolean = False)
        Dim strRmWhere As String
        Dim RegAufs As New RegieDaten.RegieAuftrag
        Dim bsAuftragsDaten As New BindingSource

        strRmWhere = grdAufträgeFilterBasteln(False, Standort, strFilter, Standort <> NotebookAbgleich.AuftragsTyp.Notebook)

        grdDataSQLRe = AllgemeineFunktionen.FormularFunktionen.GetLokalSqlResult(RegieDaten.RegieAuftrag.LeseArt.Tabelle_ABA_Online, strRmWhere, False, FuerAuftragsTool)
        bsource.DataSource = grdDataSQLRe.DataTable
        grd.DataSource = bsource.DataSource
        bnav.BindingSource = bsource
        If Not grd.DataSource Is Nothing Then
            If grd.RowCount > 0 Then
                ' The SQL orders by Termin ascending, but the grid is re-sorted descending so the
                ' latest dates appear first. This requires a Termin column.
                grd.Sort(grd.Columns("Termin"), System.ComponentModel.ListSortDirection.Descending)
            End If
        End If

        grd.SetColumnsReadOnly()
        If Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
            Me.MakeWurstFingerGrid(grd, globalVorgaben.ABA_Tabellen_DoppelteHöhe)
        End If

    End Sub

    ''' <summary>
    ''' Uses the reconciliation-screen filter. AutoGenerateColumns is switched off before binding so
    ''' only the designed col_… columns show. Nothing is bound when the result has no rows, so grid
    ''' and navigator keep their previous contents.
    ''' </summary>
    Public Sub grdAufträgeSetzen_Warenkorb(ByRef grd As Controls.EvrovanDataGridView,
                   ByRef bsource As BindingSource,
                   ByRef bnav As Controls.EvrovanBindingNavigator,
                   ByRef grdDataSQLRe As SqlConnectResult,
                   Standort As NotebookAbgleich.AuftragsTyp,
                   Optional strFilter As String = "1=1",
                  Optional AuchBereitsGesendetenAnzeigen As Boolean = False)
        Dim strRmWhere As String
        Dim clCmb As DataGridViewComboBoxColumn

        strRmWhere = grdAufträgeFilterBasteln(True, Standort, strFilter, AuchBereitsGesendetenAnzeigen)

        grd.AutoGenerateColumns = False

        grdDataSQLRe = AllgemeineFunktionen.FormularFunktionen.GetRegieWarenkorbLokalSqlResult(strRmWhere, False, False)
        If grdDataSQLRe.DataTable.Rows.Count > 0 Then

            clCmb = CType(grd.Columns("col_Gerätenummer"), DataGridViewComboBoxColumn)
            ' The device combo column is filled before the rows are bound, so each stored device
            ' number already has an item to display.
            grdCmbxMobileGeräteBesetzen(clCmb, grd, "col_Gerätenummer")

            bsource.DataSource = grdDataSQLRe.DataTable
            grd.DataSource = bsource.DataSource
            bnav.BindingSource = bsource
            grd.SetColumnsReadOnly()
            ' Everything is locked first and then these two columns are reopened; reversing the
            ' order would leave them read-only.
            grd.Columns("col_lokal_Abgleichen").ReadOnly = False
            grd.Columns("col_Gerätenummer").ReadOnly = False
            Me.MakeWurstFingerGrid(grd, globalVorgaben.Warenkorb_AnzLokal_DoppelteZeilen)

        End If
    End Sub

    ''' <summary>
    ''' Appends the received-status condition to strFilter. The office uses the office status;
    ''' notebooks use their own status plus their device number. For example, "1=1" in the office
    ''' becomes "1=1 AND ABA_Status='&lt;status&gt;'", with the ProgID condition added only for the
    ''' reconciliation screen.
    ''' </summary>
    Public Sub grdAufträgeErhaltenSetzen_Warenkorb(ByRef grd As Controls.EvrovanDataGridView,
                   ByRef bsource As BindingSource,
                   ByRef bnav As Controls.EvrovanBindingNavigator,
                   Standort As NotebookAbgleich.AuftragsTyp,
                   FürAbgleichBildschirm As Boolean,
                   Optional strFilter As String = "1=1")
        Dim clCmb As DataGridViewComboBoxColumn
        Dim dt As DataTable

        strFilter &= " AND "
        If Standort = NotebookAbgleich.AuftragsTyp.Buero Then
            strFilter &= "ABA_Status='" & globalVorgaben.Web_ABA_NachEmpfang & "'"
        Else
            strFilter &= "ABA_Status='" & globalVorgaben.Web_ABA_NachEmpfang_AufNote & "' AND GeräteNummer=" & globalVorgaben.ABA_GeräteNummer
        End If
        If FürAbgleichBildschirm Then
            strFilter &= " AND ProgID='" & AllgemeineFunktionen.GetProgId() & "'"
        End If

        grd.AutoGenerateColumns = False
        dt = AllgemeineFunktionen.FormularFunktionen.GetRegieWarenkorbLokalErhaltenDT(strFilter)
        ' With no rows the grid is not rebound, so it keeps whatever it showed before.
        If dt.Rows.Count > 0 Then
            clCmb = CType(grd.Columns("col_Lokal_Erhalten_Gerätenummer"), DataGridViewComboBoxColumn)
            grdCmbxMobileGeräteBesetzen(clCmb, grd, "col_Lokal_Erhalten_Gerätenummer")

            bsource.DataSource = dt
            grd.DataSource = Nothing
            grd.DataSource = bsource.DataSource
            bnav.BindingSource = bsource
            grd.SetColumnsReadOnly()
        End If
    End Sub

    ''' <summary>
    ''' Loads the equipment lines of the unit whose AnlageID is AusstattungsNummer, renaming
    ''' Feld1–Feld4 to readable headers and ordering by ZeilenNr. The grid is bound to the DataTable
    ''' directly, while the navigator gets a separate BindingSource over the same table. Columns are
    ''' set read-only in either case.
    ''' </summary>
    Public Sub grdAusstattungSetzen(grd As Controls.EvrovanDataGridView, bnav As Controls.EvrovanBindingNavigator)
        Dim dt As DataTable, strsql As String
        Dim bs As New BindingSource

        strsql = "SELECT Bezeichnung, Feld1 as Fabrikat, Feld2 as Typ, Feld3 as SerienNummer, Feld4 as Baujahr  FROM KD_Ausstattung001 WHERE AnlageID=" & AusstattungsNummer & " ORDER BY ZeilenNr;"
        dt = RegieDaten.Daten.SqlConnector.GetData(strsql)
        If dt.Rows.Count > 0 Then
            bs.DataSource = Nothing
            bs.DataSource = dt
            grd.DataSource = Nothing
            grd.DataSource = dt
            bnav.BindingSource = bs
        Else
            grd.DataSource = Nothing
            bs = Nothing
            bnav = Nothing
        End If
        grd.SetColumnsReadOnly()
    End Sub

    ''' <summary>
    ''' CellPainting handler shared by the equipment and measurement grids. Both use the same codes;
    ''' only the measurement grid calls its status column "clmStatus". Header cells (RowIndex &lt;
    ''' 0) are skipped. Every cell of a row reads the same status, so the whole row gets one colour.
    ''' Values other than 1, 2 and 3 leave the cell style unchanged.
    ''' </summary>
    Public Shared Sub AusstattungMesswerteZeilenFarbeSetzen(ByRef grd As Controls.EvrovanDataGridView, ByRef e As DataGridViewCellPaintingEventArgs)
        Try
            Dim clplm As String

            clplm = "Status"
            If grd.Name = "grdMesswerte" Then
                clplm = "clmStatus"
            End If
            If Not grd Is Nothing _
                            AndAlso grd.RowCount > 0 AndAlso grd.ColumnCount > 0 _
                            AndAlso Not (e.RowIndex < 0) Then
                If UtilInt.NZ(grd.Item(clplm, e.RowIndex).Value, 0) = 3 Then 'OBS
                    e.CellStyle.BackColor = Color.LightCoral
                    e.CellStyle.SelectionBackColor = Color.IndianRed
                ElseIf UtilInt.NZ(grd.Item(clplm, e.RowIndex).Value, 0) = 2 Then ' Anfahrt
                    e.CellStyle.BackColor = Color.LightSkyBlue
                    e.CellStyle.SelectionBackColor = Color.SteelBlue
                ElseIf UtilInt.NZ(grd.Item(clplm, e.RowIndex).Value, 0) = 1 Then 'Akzeptiert
                    ' RGB packs red into the low byte of a Win32 colour value, and FromWin32 turns
                    ' that integer into a Color.
                    e.CellStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(191, 242, 200))
                    e.CellStyle.SelectionBackColor = Color.MediumSeaGreen
                Else

                End If
            End If
        Catch ex As Exception
            ' Painting errors surface only in debug runs; otherwise the cell is painted with its
            ' default style.
            If App.IsDebug() Then MsgBox("Grid Farbe: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' CellPainting handler for the cart grids. It colours each row by comparing col_Web_Status
    ''' with the StatusTyp members, giving each of Erledigt, Bestaetigt, Archiviert, Gesehen and Neu
    ''' its own background. Any other status, including an empty one, gets light yellow. For Gesehen
    ''' and Neu the text colour is forced to black so it stays readable on grey.
    ''' </summary>
    Public Shared Sub WarenkorbZeilenFarbeSetzen(ByRef grd As Controls.EvrovanDataGridView, ByRef e As DataGridViewCellPaintingEventArgs)
        Try
            If e.RowIndex >= 0 AndAlso Not grd Is Nothing AndAlso grd.ColumnCount > 0 AndAlso grd.RowCount > 0 Then
                If UtilInt.NZ(grd.Item("col_Web_Status", e.RowIndex).Value) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Erledigt Then
                    e.CellStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(191, 242, 200))
                    e.CellStyle.SelectionBackColor = Color.MediumSeaGreen
                ElseIf UtilInt.NZ(grd.Item("col_Web_Status", e.RowIndex).Value) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Bestaetigt Then
                    e.CellStyle.BackColor = Color.LightSkyBlue
                    e.CellStyle.SelectionBackColor = Color.SteelBlue
                ElseIf UtilInt.NZ(grd.Item("col_Web_Status", e.RowIndex).Value) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Archiviert Then
                    e.CellStyle.BackColor = Color.LightCoral
                    e.CellStyle.SelectionBackColor = Color.IndianRed
                ElseIf UtilInt.NZ(grd.Item("col_Web_Status", e.RowIndex).Value) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Gesehen Then
                    e.CellStyle.BackColor = Color.LightGray
                    e.CellStyle.SelectionBackColor = Color.LightGray
                    e.CellStyle.ForeColor = Color.Black
                ElseIf UtilInt.NZ(grd.Item("col_Web_Status", e.RowIndex).Value) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Neu Then
                    e.CellStyle.BackColor = Color.Gray
                    e.CellStyle.SelectionBackColor = Color.Gray
                    e.CellStyle.ForeColor = Color.Black
                Else
                    e.CellStyle.BackColor = Color.LightYellow
                    e.CellStyle.SelectionBackColor = Color.SteelBlue
                End If
            End If
        Catch ex As Exception
            If App.IsDebug() Then MsgBox("Grid Farbe:" & ex.ToString)
        End Try
    End Sub

End Class
