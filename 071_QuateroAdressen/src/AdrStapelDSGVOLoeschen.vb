' Lets the user choose a range of customer numbers with a "from" and a "to" combo box, then opens
' a detail form for that range. The constructor reads customer numbers, names and places from the
' Adressen table once into DtKunden. Both combo boxes then take their autocomplete lists and
' drop-down grids from that same table. Two change handlers keep "from" no greater than "to". The
' button passes the chosen bounds and the button states on to the detail form.
Imports Quatero.Basis.Datentypen

Public Class AdrStapelDSGVOLoeschen
    Inherits Basis.Forms.EvrovanForm
    Implements IAdrStapelForm

    Private m_AdrStapelOption As AdrStapelOption

    Private _DSGVOObjCol As New ObjectModel.ObservableCollection(Of Allgemein.DSGVOObj)
    Private objBW As New System.ComponentModel.BackgroundWorker
    Private objWarteBox As New Basis.WPF.EvrovanWarteFenster
    ''' <summary>
    ''' Copied onto the detail form's apply and Excel export buttons each time it opens.
    ''' </summary>
    Private btnEnabled As Boolean = False
    ''' <summary>
    ''' Filled once in the constructor and shared by both combo boxes and their drop-down grids.
    ''' </summary>
    Dim DtKunden As New DataTable

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügt Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadCmbKunden()
    End Sub

    Public Sub SetAnsicht(nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        m_AdrStapelOption = nAdrStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadFormular()
    End Sub

    Private Sub btnDSGVOLöschenPrüfen_Click(sender As Object, e As EventArgs) Handles btnDSGVOLöschen.Click

        Dim objForm As New AdrStapelDSGVOPruefenDetail()

        objForm.btnAnwenden.Enabled = btnEnabled
        objForm.btnExcelExport.Enabled = btnEnabled

        ' The selected customer numbers become the lower and upper bounds of the detail form.
        objForm._KundeVon = UtilTypen.NZ(cmbKundeVon.EvrovanJITSelectedText, 0)
        objForm._KundeBis = UtilTypen.NZ(cmbKundeBis.EvrovanJITSelectedText, 0)

        objForm.Show()
    End Sub


    ''' <summary>
    ''' Both combo boxes share this handler. If the customer query failed, the table can be Nothing
    ''' and the grid is left empty.
    ''' </summary>
    Private Sub cmbKunde_load(JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTime) Handles cmbKundeVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbKundeBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        If DtKunden Is Nothing Then Exit Sub
        JITDataGridView.DataSourceJITDataTable = New Quatero.Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(DtKunden)

        JITDataGridView.Columns("Kundennummer").Width = 40
        ' The number column stays narrow and the name column is as wide as the "from" box.
        JITDataGridView.Columns("Suchname").Width = cmbKundeVon.Width
    End Sub

    ''' <summary>
    ''' Runs the query with a 60-second timeout and returns a DataTable. On any exception it shows
    ''' the message and returns Nothing, so callers must allow for a missing result.
    ''' </summary>
    Public Function execSql(ByVal str As String) As Object
        Dim objCmd As New System.Data.SqlClient.SqlCommand
        Dim dt As DataTable
        Dim cnctr As New Basis.Datenbank.SqlConnector
        Try
            objCmd.Connection = cnctr.GetSqlCon
            objCmd.CommandTimeout = 60
            objCmd.CommandText = str
            dt = cnctr.GetData(objCmd)
            Return dt
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
            Return Nothing
        End Try
    End Function

    Private Sub LoadCmbKunden()
        DtKunden = GetKunden()

        ' The drop-down is 100 pixels wider than the box, which leaves room for the name column.
        cmbKundeVon.DropDownWidth = cmbKundeVon.Width + 100
        cmbKundeBis.DropDownWidth = cmbKundeBis.Width + 100

        ' The customer number is both the shown text and the value, so the selection compares as a
        ' number in the change handlers.
        cmbKundeVon.DisplayMember = "Kundennummer"
        cmbKundeBis.DisplayMember = "Kundennummer"
        cmbKundeVon.ValueMember = "Kundennummer"
        cmbKundeBis.ValueMember = "Kundennummer"

        cmbKundeVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbKundeBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        cmbKundeVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbKundeBis.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbKundeVon.LoadAutoCompleteCustomSource(DtKunden, "Kundennummer")
        cmbKundeBis.LoadAutoCompleteCustomSource(DtKunden, "Kundennummer")
    End Sub


    Private Function GetKunden() As Object
        ' Only addresses in group 1 are read, sorted by number.
        Dim sqlStr As String = "SELECT [Nummer] AS Kundennummer, [Suchname], [Ort] FROM [Adressen] WHERE Gruppe=" & 1 & " Order By Nummer"
        Return execSql(sqlStr)
    End Function

    ''' <summary>
    ''' If "to" is empty or below the new "from", it is set to "from". For example, with "from" at
    ''' 500 and "to" at 300, "to" becomes 500.
    ''' </summary>
    Private Sub CmbKundePlausiVon() Handles cmbKundeVon.EvrovanJITSelectedTextChanged
        If (String.IsNullOrEmpty(cmbKundeBis.EvrovanJITSelectedText)) Or
            (UtilTypen.Convert(cmbKundeBis.EvrovanJITSelectedText) < UtilTypen.Convert(cmbKundeVon.EvrovanJITSelectedText)) Then
            cmbKundeBis.EvrovanJITSelectedValue = cmbKundeVon.EvrovanJITSelectedText
            cmbKundeBis.EvrovanJITSelectedText = cmbKundeVon.EvrovanJITSelectedText
            cmbKundeBis.SelectedIndex = cmbKundeVon.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the "from" handler. A "to" of 200 below a "from" of 500 pulls "from" down to 200.
    ''' </summary>
    Private Sub CmbKundePlausiBis() Handles cmbKundeBis.EvrovanJITSelectedTextChanged
        If (String.IsNullOrEmpty(cmbKundeVon.EvrovanJITSelectedText)) Or
            (UtilTypen.Convert(cmbKundeVon.EvrovanJITSelectedText) > UtilTypen.Convert(cmbKundeBis.EvrovanJITSelectedText)) Then
            cmbKundeVon.EvrovanJITSelectedValue = cmbKundeBis.EvrovanJITSelectedText
            cmbKundeVon.EvrovanJITSelectedText = cmbKundeBis.EvrovanJITSelectedText
            cmbKundeVon.SelectedIndex = cmbKundeBis.SelectedIndex
        End If
    End Sub

    Public Property AdrStapelOption As AdrStapelOption Implements IAdrStapelForm.AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property


End Class
