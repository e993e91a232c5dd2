' Collects from/to limits that pick invoices either for a financial-accounting export or for the
' GoBDFestschreiben window mode, in the Debitoren or the Kreditoren module. The constructor stores
' module, mode and callback, then LoadFormular picks the module's table and column names and hands
' them to one loader per pair of combo boxes. Each loader keeps table, where clause or SQL in its
' region's fields, and the matching drop-down handler reads the same fields later.
' TextWurdeGeaendert handlers copy a typed bound into an empty partner. GetFilter turns the
' controls into a FiBuExportFilter, and status changes after Load go to the caller through the
' callback.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein

''' <summary>
''' Every "Von"/"Bis" combo pair is set up the same way for both boxes, so a change to one pair's
''' source has to be made in its loader and in its drop-down handler alike.
''' </summary>
Public Class FiBuEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Decides which tables and columns LoadFormular uses, and whether GetFilter writes the VorgNr
    ''' pair to the VorgNr or the BelegNr properties of the filter.
    ''' </summary>
    Private m_Modul As FiBuExportFilter.ModulOption

    ''' <summary>
    ''' The caller receives the newly chosen status from cmbFiBuStatus. It is called only after the
    ''' form has loaded, so values set during construction are not reported.
    ''' </summary>
    Public Delegate Sub DelFibuStatusFilterGeändert(ByVal newValue As FiBuExportFilter.FiBuExportiertOption)
    Private m_CallBackFiBuStatusGeändert As DelFibuStatusFilterGeändert
    ''' <summary>
    ''' FiBuExport takes the exported status from cmbFiBuStatus. GoBDFestschreiben hides the
    ''' "FiBuElemente" fields on Load and forces the status to Alle in GetFilter.
    ''' </summary>
    Private m_FensterModus As FiBuExportFensterModus
    ''' <summary>
    ''' Stays True from construction until Load. Binding cmbFiBuStatus and setting its SelectedValue
    ''' inside LoadFormular can raise SelectedIndexChanged, and this flag keeps those set-up events
    ''' away from the callback.
    ''' </summary>
    Private Init As Boolean = True

    ''' <summary>
    ''' The fields must be assigned before LoadFormular runs, because LoadFormular branches on
    ''' m_Modul. The callback is stored first too, though Init still blocks it until Load.
    ''' </summary>
    Public Sub New(ByVal Modul As FiBuExportFilter.ModulOption, _
                   ByVal FensterModus As FiBuExportFensterModus, _
                   ByVal CallBackFiBuStatusGeändert As DelFibuStatusFilterGeändert)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen

        m_Modul = Modul
        m_FensterModus = FensterModus
        m_CallBackFiBuStatusGeändert = CallBackFiBuStatusGeändert

        ' Runs during construction, so the eager queries for the AdrName, Gegenkonto and UST lists
        ' have already hit the database before the form is shown.
        LoadFormular()
    End Sub

    ''' <summary>
    ''' From here on, user changes to cmbFiBuStatus reach the callback.
    ''' </summary>
    Private Sub FiBuEingrenzung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init = False

        ' Only the visibility of the status fields changes here. GetFilter ignores the combo in
        ' this mode anyway and sets Alle.
        If m_FensterModus = FiBuExportFensterModus.GoBDFestschreiben Then
            Me.FelderEinAusBlenden("FiBuElemente", False)
        End If
    End Sub
    ''' <summary>
    ''' Picks the invoice table, the booking table, the process-number column and the address-number
    ''' column for the module, then loads every combo pair from them.
    ''' </summary>
    Private Sub LoadFormular()
        ' Each of these stays "" if m_Modul is neither Debitoren nor Kreditoren; the loaders then
        ' get an empty table name and the labels keep their designer text.
        Dim strTabelleRechnungen As String = ""
        Dim strTabelleBuchungen As String = ""
        Dim strTabelleAdresse As String = ""
        Dim strTabelleVorgNr As String = ""

        ' With Debitoren, for example, RechNr, VorgNr, Konto and UST come from
        ' DebiVerw_Rechnungen, Gegenkonto comes from DebiVerw_Buchungen, and KdNr is the column
        ' that links an invoice to Adressen.Nummer.
        If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then

            strTabelleRechnungen = "DebiVerw_Rechnungen"
            strTabelleBuchungen = "DebiVerw_Buchungen"
            strTabelleVorgNr = "VorgNr"

            strTabelleAdresse = "KdNr"

            lblNummer2.Text = "VorgNr"
            lblAdrNr.Text = "KdNr"
            lblAdrName.Text = "KdName"

        ElseIf m_Modul = FiBuExportFilter.ModulOption.Kreditoren Then
            strTabelleRechnungen = "KrediVerw_Rechnungen"
            strTabelleBuchungen = "KrediVerw_Buchungen"
            strTabelleVorgNr = "BelegNr"

            strTabelleAdresse = "LiefNr"

            lblNummer2.Text = "BelegNr"
            lblAdrNr.Text = "LiefNr"
            lblAdrName.Text = "LiefName"
        End If


        ' Two entries, value 0 shown as "nicht gebucht" and value 1 as "bereits gebucht". The
        ' default of 0 means a new form filters for not yet exported invoices in FiBuExport mode.
        cmbFiBuStatus.DataSource = ComboBoxWert.GetComboBoxDataTable("0;nicht gebucht;1;bereits gebucht")
        cmbFiBuStatus.DisplayMember = "Display"
        cmbFiBuStatus.ValueMember = "Value"
        cmbFiBuStatus.SelectedValue = 0

        ' Every loader stores the names its drop-down handler needs. The loaders don't depend on
        ' one another, so their order only changes the order of the eager queries.
        LoadcmbRechNr(strTabelleRechnungen)
        LoadcmbVorgNr(strTabelleVorgNr, strTabelleRechnungen)
        LoadcmbAdrNr(strTabelleAdresse, strTabelleRechnungen)
        LoadcmbAdrName(strTabelleAdresse, strTabelleRechnungen)
        LoadcmbKonto(strTabelleRechnungen)
        LoadcmbGegenkonto(strTabelleBuchungen)
        LoadcmbUST(strTabelleRechnungen)
    End Sub

#Region "RechNr"
    ''' <summary>
    ''' Table for both RechNr boxes, set by LoadcmbRechNr and read again by the drop-down handler.
    ''' </summary>
    Private m_RechNr_Tabelle As String
    ''' <summary>
    ''' The same fixed condition drives both the suggestions and the drop-down grid, so invoices
    ''' without a number appear in neither.
    ''' </summary>
    Private m_RechNr_WhereClause As String = " (RechNr IS NOT NULL) "
    ''' <summary>
    ''' Both boxes share a single option object: suggestions for column RechNr are fetched from the
    ''' invoice table, with a ReloadCount of 25. The drop-down is 25 pixels wider than the box.
    ''' </summary>
    Private Sub LoadcmbRechNr(ByVal strTabelle As String)
        m_RechNr_Tabelle = strTabelle

        Dim option_ As New EvrovanComboBoxJustInTime.JITAutoCompleteOption
        option_.TableName = m_RechNr_Tabelle
        option_.ColumnName = "RechNr"
        option_.WhereClause = m_RechNr_WhereClause
        option_.ReloadCount = 25

        cmbRechNrVon.DropDownWidth = cmbRechNrVon.Width + 25
        cmbRechNrVon.DisplayMember = "RechNr"
        cmbRechNrVon.ValueMember = "RechNr"

        cmbRechNrVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbRechNrVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbRechNrVon.EvrovanJITAutoCompleteReloadOption = option_

        cmbRechNrBis.DropDownWidth = cmbRechNrBis.Width + 25
        cmbRechNrBis.DisplayMember = "RechNr"
        cmbRechNrBis.ValueMember = "RechNr"

        cmbRechNrBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbRechNrBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbRechNrBis.EvrovanJITAutoCompleteReloadOption = option_
    End Sub
    ''' <summary>
    ''' Serves both RechNr boxes. It reuses the stored table and where clause so the grid lists
    ''' exactly the values the suggestions draw from. The one column is as wide as the Von box.
    ''' </summary>
    Private Sub cmbRechNr_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbRechNrVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbRechNrBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        JITDataGridView.DataSourceJIT = New EvrovanDataGridViewJustInTime.DataSourceJustInTime(m_RechNr_Tabelle, "RechNr", New String() {"RechNr"}, m_RechNr_WhereClause)
        JITDataGridView.ColumnHeadersVisible = False
        JITDataGridView.Columns("RechNr").Width = cmbRechNrVon.Width
    End Sub
#End Region

#Region "VorgNr"
    ''' <summary>
    ''' Column name differs by module (VorgNr or BelegNr). It is also the column name the grid
    ''' handler looks up, so both must agree.
    ''' </summary>
    Private m_VorgNr_FeldName As String
    Private m_VorgNr_TabellenName As String

    Private m_VorgNr_WhereClause As String

    Private Sub LoadcmbVorgNr(ByVal strFeldName As String, ByVal strTabellenName As String)
        m_VorgNr_FeldName = strFeldName
        m_VorgNr_TabellenName = strTabellenName

        ' For Kreditoren, for example, this gives " (BelegNr IS NOT NULL) ".
        m_VorgNr_WhereClause = " (" & strFeldName & " IS NOT NULL) "

        Dim option_ As New EvrovanComboBoxJustInTime.JITAutoCompleteOption
        option_.TableName = m_VorgNr_TabellenName
        option_.ColumnName = m_VorgNr_FeldName
        option_.WhereClause = m_VorgNr_WhereClause
        option_.ReloadCount = 25

        cmbVorgNrVon.DropDownWidth = cmbVorgNrVon.Width + 25
        cmbVorgNrVon.DisplayMember = m_VorgNr_FeldName
        cmbVorgNrVon.ValueMember = m_VorgNr_FeldName

        cmbVorgNrVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbVorgNrVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbVorgNrVon.EvrovanJITAutoCompleteReloadOption = option_

        cmbVorgNrBis.DropDownWidth = cmbVorgNrBis.Width + 25
        cmbVorgNrBis.DisplayMember = m_VorgNr_FeldName
        cmbVorgNrBis.ValueMember = m_VorgNr_FeldName

        cmbVorgNrBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbVorgNrBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbVorgNrBis.EvrovanJITAutoCompleteReloadOption = option_
    End Sub
    Private Sub cmbVorgNr_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbVorgNrVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbVorgNrBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        ' Same pattern as the RechNr handler, but with the module's column name, and it also
        ' passes a trailing True.
        JITDataGridView.DataSourceJIT = New EvrovanDataGridViewJustInTime.DataSourceJustInTime(m_VorgNr_TabellenName, m_VorgNr_FeldName, New String() {m_VorgNr_FeldName}, m_VorgNr_WhereClause, True)
        JITDataGridView.ColumnHeadersVisible = False
        JITDataGridView.Columns(m_VorgNr_FeldName).Width = cmbVorgNrVon.Width
    End Sub
#End Region

#Region "AdrNr"
    ''' <summary>
    ''' The address-number column of the invoice table (KdNr or LiefNr). It is used inside the
    ''' EXISTS condition and not as the listed column.
    ''' </summary>
    Private m_AdrNr_FeldName As String
    Private m_AdrNr_TabellenName As String
    Private m_AdrNr_WhereClause As String
    ''' <summary>
    ''' Lists numbers from Adressen instead of the invoice table. Only addresses in Gruppe 1 or
    ''' without a Gruppe are kept, and only those that occur in at least one invoice of the current
    ''' module.
    ''' </summary>
    Private Sub LoadcmbAdrNr(ByVal strFeldName As String, ByVal strTabellenName As String)
        m_AdrNr_FeldName = strFeldName
        m_AdrNr_TabellenName = strTabellenName

        ' For Debitoren, for example, the EXISTS part reads EXISTS(SELECT KdNr FROM
        ' DebiVerw_Rechnungen WHERE Nummer=KdNr).
        m_AdrNr_WhereClause = " ([Adressen].[Gruppe] = 1 OR [Adressen].[Gruppe] IS NULL) " & _
        " AND EXISTS(SELECT " & m_AdrNr_FeldName & " FROM " & m_AdrNr_TabellenName & " WHERE Nummer=" & m_AdrNr_FeldName & ") "

        Dim option_ As New EvrovanComboBoxJustInTime.JITAutoCompleteOption
        option_.TableName = "Adressen"
        option_.ColumnName = "Nummer"
        option_.WhereClause = m_AdrNr_WhereClause
        option_.ReloadCount = 25

        ' The extra 140 pixels equal the SuchName column width set in the grid handler, and 25
        ' more give the same margin as the other pairs.
        cmbAdrNummerVon.DropDownWidth = cmbAdrNummerVon.Width + 140 + 25
        cmbAdrNummerVon.DisplayMember = "Nummer"
        cmbAdrNummerVon.ValueMember = "Nummer"

        cmbAdrNummerVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbAdrNummerVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbAdrNummerVon.EvrovanJITAutoCompleteReloadOption = option_

        cmbAdrNummerBis.DropDownWidth = cmbAdrNummerBis.Width + 140 + 25
        cmbAdrNummerBis.DisplayMember = "Nummer"
        cmbAdrNummerBis.ValueMember = "Nummer"

        cmbAdrNummerBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbAdrNummerBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbAdrNummerBis.EvrovanJITAutoCompleteReloadOption = option_
    End Sub

    Private Sub cmbAdrNr_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbAdrNummerVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbAdrNummerBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        ' Two columns, number and SuchName, so the user sees the name next to each number. Unlike
        ' most pairs, the column headers stay visible.
        JITDataGridView.DataSourceJIT = New EvrovanDataGridViewJustInTime.DataSourceJustInTime("Adressen", "Nummer", New String() {"Nummer", "SuchName"}, m_AdrNr_WhereClause)
        JITDataGridView.Columns("Nummer").Width = cmbAdrNummerVon.Width
        JITDataGridView.Columns("SuchName").Width = 140
    End Sub
#End Region

#Region "AdrName"
    Private m_AdrName_FeldName As String
    Private m_AdrName_TabellenName As String
    ''' <summary>
    ''' Filled once by LoadcmbAdrName. The drop-down handler falls back to a fresh query only while
    ''' this is Nothing.
    ''' </summary>
    Private m_AdrNameDataTable As DataTable
    ''' <summary>
    ''' This Debitoren-only starting text is replaced in LoadcmbAdrName during construction, before
    ''' any handler can read it.
    ''' </summary>
    Private m_AdrNameSqlStr As String = "SELECT DISTINCT KdNr, Adressen.SuchName FROM DebiVerw_Rechnungen " & _
        " INNER JOIN Adressen ON Adressen.Nummer=KdNr  AND ([Adressen].[Gruppe] = 1 OR [Adressen].[Gruppe] IS NULL)" & _
        " WHERE LEN(SuchName) > 0 " & _
        " ORDER BY SuchName"

    ''' <summary>
    ''' Unlike the JIT pairs, this loads all rows once: distinct pairs of address number and
    ''' SuchName for addresses used in the module's invoices. Empty names are dropped and rows are
    ''' sorted by name. The boxes carry the name itself as their value, so GetFilter receives names
    ''' and not numbers.
    ''' </summary>
    Private Sub LoadcmbAdrName(ByVal strFeldName As String, ByVal strTabellenName As String)

        m_AdrName_FeldName = strFeldName
        m_AdrName_TabellenName = strTabellenName


        ' The first column is named after the field passed in (KdNr or LiefNr). The drop-down
        ' handler relies on that name when it places that column.
        m_AdrNameSqlStr = "SELECT DISTINCT " & m_AdrName_FeldName & ", Adressen.SuchName FROM " & m_AdrName_TabellenName & _
                    " INNER JOIN Adressen ON Adressen.Nummer=" & m_AdrName_FeldName & " AND ([Adressen].[Gruppe] = 1 OR [Adressen].[Gruppe] IS NULL)" & _
                    " WHERE LEN(SuchName) > 0 " & _
                    " ORDER BY SuchName"

        m_AdrNameDataTable = SqlConnect.GetData(m_AdrNameSqlStr)

        ' The 65 extra pixels equal the width given to the number column in the drop-down grid.
        cmbAdrNameVon.DropDownWidth = cmbAdrNameVon.Width + 65 + 25
        cmbAdrNameVon.DisplayMember = "SuchName"
        cmbAdrNameVon.ValueMember = "SuchName"

        cmbAdrNameVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbAdrNameVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbAdrNameVon.LoadAutoCompleteCustomSource(m_AdrNameDataTable, "SuchName")

        cmbAdrNameBis.DropDownWidth = cmbAdrNameBis.Width + 65 + 25
        cmbAdrNameBis.DisplayMember = "SuchName"
        cmbAdrNameBis.ValueMember = "SuchName"

        cmbAdrNameBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbAdrNameBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbAdrNameBis.LoadAutoCompleteCustomSource(m_AdrNameDataTable, "SuchName")
    End Sub

    ''' <summary>
    ''' Reuses the table loaded by LoadcmbAdrName, so opening the list normally costs no query.
    ''' </summary>
    Private Sub cmbAdrName_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbAdrNameVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbAdrNameBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        Dim DataView As DataTable
        If m_AdrNameDataTable Is Nothing Then
            DataView = SqlConnect.GetData(m_AdrNameSqlStr)
        Else
            DataView = m_AdrNameDataTable
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(DataView)
        ' Puts the name first and the number second, even though the SELECT returns the number
        ' first.
        JITDataGridView.Columns("SuchName").DisplayIndex = 0
        JITDataGridView.Columns("SuchName").Width = cmbAdrNameVon.Width

        JITDataGridView.Columns(m_AdrName_FeldName).DisplayIndex = 1
        JITDataGridView.Columns(m_AdrName_FeldName).Width = 65

    End Sub
#End Region

#Region "Konto"
    Private m_Konto_TabellenName As String
    ''' <summary>
    ''' LEN(Konto) &gt; 0 leaves out empty accounts, and NULL accounts too, because LEN of NULL
    ''' gives NULL and the comparison then fails.
    ''' </summary>
    Private m_Konto_WhereClause As String = " (LEN(Konto) > 0) "
    Private m_Konto_SqlStr As String
    Private m_KontoDataTable As DataTable
    ''' <summary>
    ''' The suggestions come through the JIT option on the invoice table. The drop-down grid instead
    ''' uses the DISTINCT query built here, so each account appears once in it.
    ''' </summary>
    Private Sub LoadcmbKonto(ByVal strTabellenName As String)

        m_Konto_TabellenName = strTabellenName

        m_Konto_SqlStr = "SELECT DISTINCT Konto FROM " & m_Konto_TabellenName & " WHERE " & m_Konto_WhereClause & " ORDER BY Konto"

        Dim option_ As New EvrovanComboBoxJustInTime.JITAutoCompleteOption
        option_.TableName = m_Konto_TabellenName
        option_.ColumnName = "Konto"
        option_.WhereClause = m_Konto_WhereClause
        option_.ReloadCount = 25

        cmbKontoVon.DropDownWidth = cmbKontoVon.Width + 25
        cmbKontoVon.DisplayMember = "Konto"
        cmbKontoVon.ValueMember = "Konto"

        cmbKontoVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbKontoVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbKontoVon.EvrovanJITAutoCompleteReloadOption = option_

        cmbKontoBis.DropDownWidth = cmbKontoBis.Width + 25
        cmbKontoBis.DisplayMember = "Konto"
        cmbKontoBis.ValueMember = "Konto"

        cmbKontoBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbKontoBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbKontoBis.EvrovanJITAutoCompleteReloadOption = option_
    End Sub

    ''' <summary>
    ''' While m_KontoDataTable is Nothing, every drop-down load runs m_Konto_SqlStr again; the
    ''' result is not stored here.
    ''' </summary>
    Private Sub cmbKonto_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKontoVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbKontoBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        Dim DataView As DataTable
        If m_KontoDataTable Is Nothing Then
            DataView = SqlConnect.GetData(m_Konto_SqlStr)
        Else
            DataView = m_KontoDataTable
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(DataView)
        JITDataGridView.ColumnHeadersVisible = False
        JITDataGridView.Columns("Konto").Width = cmbKontoVon.Width
    End Sub

#End Region


#Region "Gegenkonto"
    Private m_Gegenkonto_TabellenName As String
    Private m_GegenkontoDataTable As DataTable

    Private m_GegenkontoSqlStr As String
    ''' <summary>
    ''' Gegenkonto reads KontoFiBu from the module's booking table, not from the invoice table, and
    ''' loads it eagerly for both suggestions and drop-down.
    ''' </summary>
    Private Sub LoadcmbGegenkonto(ByVal strTabellenName As String)

        m_Gegenkonto_TabellenName = strTabellenName

        ' For Kreditoren, for example: SELECT DISTINCT KontoFiBu FROM KrediVerw_Buchungen WHERE
        ' LEN(KontoFiBu) > 0 ORDER BY KontoFiBu.
        m_GegenkontoSqlStr = "SELECT DISTINCT KontoFiBu FROM " & _
                          strTabellenName & " WHERE LEN(KontoFiBu) > 0" & _
                          " ORDER BY KontoFiBu"

        m_GegenkontoDataTable = SqlConnect.GetData(m_GegenkontoSqlStr)


        cmbGegenkontoVon.DropDownWidth = cmbGegenkontoVon.Width + 25
        cmbGegenkontoVon.DisplayMember = "KontoFiBu"
        cmbGegenkontoVon.ValueMember = "KontoFiBu"

        cmbGegenkontoVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbGegenkontoVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbGegenkontoVon.LoadAutoCompleteCustomSource(m_GegenkontoDataTable, "KontoFiBu")


        cmbGegenkontoBis.DropDownWidth = cmbGegenkontoBis.Width + 25
        cmbGegenkontoBis.DisplayMember = "KontoFiBu"
        cmbGegenkontoBis.ValueMember = "KontoFiBu"

        cmbGegenkontoBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbGegenkontoBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbGegenkontoBis.LoadAutoCompleteCustomSource(m_GegenkontoDataTable, "KontoFiBu")
    End Sub
    ''' <summary>
    ''' Uses the table loaded at construction and queries again only if it is Nothing.
    ''' </summary>
    Private Sub cmbGegenkonto_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbGegenkontoVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbGegenkontoBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        Dim DataView As DataTable
        If m_GegenkontoDataTable Is Nothing Then
            DataView = SqlConnect.GetData(m_GegenkontoSqlStr)
        Else
            DataView = m_GegenkontoDataTable
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(DataView)
        JITDataGridView.ColumnHeadersVisible = False
        JITDataGridView.Columns("KontoFiBu").Width = cmbGegenkontoVon.Width
    End Sub

#End Region


#Region "UST"
    Private m_UST_Tabelle As String
    Private m_USTDataTable As DataTable
    Private m_USTSqlStr As String
    ''' <summary>
    ''' The SQL comes from FiBuConnect for the invoice table and is run once. Its result needs a
    ''' column named UST, because display, suggestions and grid width all look it up by that name.
    ''' </summary>
    Private Sub LoadcmbUST(ByVal strTabelle As String)

        m_UST_Tabelle = strTabelle

        m_USTSqlStr = FiBuConnect.GetUSTComboSqlString(strTabelle)
        m_USTDataTable = SqlConnect.GetData(m_USTSqlStr)

        cmbUSTVon.DropDownWidth = cmbUSTVon.Width + 25
        cmbUSTVon.DisplayMember = "UST"
        cmbUSTVon.ValueMember = "UST"
        cmbUSTVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbUSTVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbUSTVon.LoadAutoCompleteCustomSource(m_USTDataTable, "UST")

        cmbUSTBis.DropDownWidth = cmbUSTBis.Width + 25
        cmbUSTBis.DisplayMember = "UST"
        cmbUSTBis.ValueMember = "UST"
        cmbUSTBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbUSTBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbUSTBis.LoadAutoCompleteCustomSource(m_USTDataTable, "UST")
    End Sub
    ''' <summary>
    ''' Same caching pattern as Gegenkonto, with the single UST column as wide as the Von box.
    ''' </summary>
    Private Sub cmbUST_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbUSTVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbUSTBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        Dim DataView As DataTable
        If m_USTDataTable Is Nothing Then
            DataView = SqlConnect.GetData(m_USTSqlStr)
        Else
            DataView = m_USTDataTable
        End If
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(DataView)
        JITDataGridView.ColumnHeadersVisible = False
        JITDataGridView.Columns("UST").Width = cmbUSTVon.Width
    End Sub
#End Region

#Region "RechNr Eingrenzungen"
    ''' <summary>
    ''' Typing one bound fills an empty partner, so a single value becomes a one-value range: Von
    ''' "1005" with Bis empty gives 1005 to 1005. If the copy raises the partner's event, that
    ''' handler finds this box filled and stops, so the two don't loop. The same holds for every
    ''' pair below.
    ''' </summary>
    Private Sub cmbRechNrVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRechNrVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbRechNrBis.Text) Then cmbRechNrBis.Text = cmbRechNrVon.Text
    End Sub
    Private Sub cmbRechNrBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRechNrBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbRechNrVon.Text) Then cmbRechNrVon.Text = cmbRechNrBis.Text
    End Sub
#End Region

#Region "VorgNr Eingrenzungen"
    Private Sub cmbVorgNrVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorgNrVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbVorgNrBis.Text) Then cmbVorgNrBis.Text = cmbVorgNrVon.Text
    End Sub
    Private Sub cmbVorgNrBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorgNrBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbVorgNrVon.Text) Then cmbVorgNrVon.Text = cmbVorgNrBis.Text
    End Sub
#End Region

#Region "AdrNr Eingrenzungen"
    Private Sub cmbAdrNummerVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAdrNummerVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbAdrNummerBis.Text) Then cmbAdrNummerBis.Text = cmbAdrNummerVon.Text
    End Sub
    Private Sub cmbAdrNummerBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAdrNummerBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbAdrNummerVon.Text) Then cmbAdrNummerVon.Text = cmbAdrNummerBis.Text
    End Sub
#End Region

#Region "AdrName Eingrenzungen"
    Private Sub cmbAdrNameVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAdrNameVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbAdrNameBis.Text) Then cmbAdrNameBis.Text = cmbAdrNameVon.Text
    End Sub
    Private Sub cmbAdrNameBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAdrNameBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbAdrNameVon.Text) Then cmbAdrNameVon.Text = cmbAdrNameBis.Text
    End Sub
#End Region

#Region "Konto Eingrenzungen"
    Private Sub cmbKontoVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKontoVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbKontoBis.Text) Then cmbKontoBis.Text = cmbKontoVon.Text
    End Sub
    Private Sub cmbKontoBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKontoBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbKontoVon.Text) Then cmbKontoVon.Text = cmbKontoBis.Text
    End Sub
#End Region

#Region "Gegenkonto Eingrenzungen"
    Private Sub cmbGegenkontoVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGegenkontoVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbGegenkontoBis.Text) Then cmbGegenkontoBis.Text = cmbGegenkontoVon.Text
    End Sub
    Private Sub cmbGegenkontoBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGegenkontoBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbGegenkontoVon.Text) Then cmbGegenkontoVon.Text = cmbGegenkontoBis.Text
    End Sub
#End Region

#Region "UST Eingrenzungen"
    Private Sub cmbUSTVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSTVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbUSTBis.Text) Then cmbUSTBis.Text = cmbUSTVon.Text
    End Sub
    Private Sub cmbUSTBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSTBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbUSTVon.Text) Then cmbUSTVon.Text = cmbUSTBis.Text
    End Sub
#End Region

    ''' <summary>
    ''' A pair goes into the filter only when both of its boxes hold text. If one side is empty, the
    ''' new FiBuExportFilter keeps whatever its own defaults are for that range.
    ''' </summary>
    Public Function GetFilter() As FiBuExportFilter
        Dim fiBuExportFilter As New FiBuExportFilter

        ' When the mode is neither value, FiBuExportiert is not set at all.
        If m_FensterModus = FiBuExportFensterModus.FiBuExport Then
            ' SelectedValue is 0 or 1, taken from the list bound in LoadFormular.
            fiBuExportFilter.FiBuExportiert = cmbFiBuStatus.SelectedValue
        ElseIf m_FensterModus = FiBuExportFensterModus.GoBDFestschreiben Then
            fiBuExportFilter.FiBuExportiert = FiBuExportFilter.FiBuExportiertOption.Alle
        End If

        If Not UtilString.IsStringLeer(cmbRechNrVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbRechNrBis.Text) Then

            fiBuExportFilter.VonRechNr = cmbRechNrVon.Text
            fiBuExportFilter.BisRechNr = cmbRechNrBis.Text
        End If

        ' The same two boxes feed different filter properties, matching the column LoadFormular
        ' chose: VorgNr for Debitoren, BelegNr for Kreditoren.
        If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
            If Not UtilString.IsStringLeer(cmbVorgNrVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbVorgNrBis.Text) Then

                fiBuExportFilter.VonVorgNr = cmbVorgNrVon.Text
                fiBuExportFilter.BisVorgNr = cmbVorgNrBis.Text
            End If
        ElseIf m_Modul = FiBuExportFilter.ModulOption.Kreditoren Then
            If Not UtilString.IsStringLeer(cmbVorgNrVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbVorgNrBis.Text) Then

                fiBuExportFilter.VonBelegNr = cmbVorgNrVon.Text
                fiBuExportFilter.BisBelegNr = cmbVorgNrBis.Text
            End If
        End If

        ' Address number wins over address name. With numbers 100 to 200 and names also filled,
        ' only the numbers go into the filter; names are used only when the number pair is
        ' incomplete.
        If Not UtilString.IsStringLeer(cmbAdrNummerVon.Text) AndAlso _
        Not UtilString.IsStringLeer(cmbAdrNummerBis.Text) Then

            fiBuExportFilter.VonAdrNummer = UtilInt.NZ(cmbAdrNummerVon.Text, 0)
            fiBuExportFilter.BisAdrNummer = UtilInt.NZ(cmbAdrNummerBis.Text, Integer.MaxValue)

        ElseIf Not UtilString.IsStringLeer(cmbAdrNameVon.Text) AndAlso _
        Not UtilString.IsStringLeer(cmbAdrNameBis.Text) Then

            fiBuExportFilter.VonAdrName = UtilString.NZ(cmbAdrNameVon.Text, "%")
            fiBuExportFilter.BisAdrName = UtilString.NZ(cmbAdrNameBis.Text, "%")
        End If

        If Not UtilString.IsStringLeer(cmbKontoVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbKontoBis.Text) Then

            fiBuExportFilter.VonKonto = cmbKontoVon.Text
            fiBuExportFilter.BisKonto = cmbKontoBis.Text
        End If

        If Not UtilString.IsStringLeer(cmbGegenkontoVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbGegenkontoBis.Text) Then

            fiBuExportFilter.VonGegenKonto = cmbGegenkontoVon.Text
            fiBuExportFilter.BisGegenKonto = cmbGegenkontoBis.Text
        End If

        ' The UST texts come from the UST column returned by the FiBuConnect SQL.
        If Not UtilString.IsStringLeer(cmbUSTVon.Text) AndAlso _
            Not UtilString.IsStringLeer(cmbUSTBis.Text) Then

            fiBuExportFilter.VonUST = UtilDouble.NZ(cmbUSTVon.Text, -999)
            fiBuExportFilter.BisUST = UtilDouble.NZ(cmbUSTBis.Text, 999)
        End If

        ' The booking date range comes entirely from ctlEingBuchDatum; without a chosen period
        ' (Nothing) the filter keeps its widest bounds.
        Dim eingrenzDatum As DateRange = ctlEingBuchDatum.GetEingrenzung()
        If eingrenzDatum IsNot Nothing Then
            fiBuExportFilter.VonBuchDatum = eingrenzDatum.Von
            fiBuExportFilter.BisBuchDatum = eingrenzDatum.Bis
        End If

        Return fiBuExportFilter
    End Function
    ''' <summary>
    ''' Clearing BackgroundImage lets the plain color show. WinForms throws ArgumentException for a
    ''' color the form can't use as BackColor, for example a transparent one, and ErrorColor is
    ''' shown instead.
    ''' </summary>
    Public Sub SetBackColor(ByVal color As Color, ByVal ErrorColor As Color)
        Try
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As ArgumentException
            Me.BackColor = ErrorColor
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the new status only after Load. The callback is invoked without a Nothing check, so
    ''' callers must pass a delegate.
    ''' </summary>
    Private Sub cmbFiBuStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiBuStatus.SelectedIndexChanged

        If Init = False Then
            m_CallBackFiBuStatusGeändert.Invoke(cmbFiBuStatus.SelectedValue)

        End If
    End Sub
End Class
