' Shows the support tickets of the current address in a read-only grid, filtered by ticket status
' through a group of radio buttons. Each load runs one SQL query for the address and status, binds
' the result through bsTicketsKopf to the grid and navigator, sorts newest first and copies the
' selected ticket's description and remark into two text boxes. Prev and next buttons move the
' main form's address tree to the neighbouring detail pages.
Option Explicit On

Imports System.Windows.Forms

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.SQLConnect


Public Class AdrDetailsSupportTickets
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm


    Dim m_Adresse As Adresse
    Dim m_MainForm As AdrMain
    Dim m_SqlReKopf As SqlConnectResult
    ''' <summary>
    ''' ID of the selected ticket, written by both RowEnter and SelectionChanged.
    ''' </summary>
    Dim m_TicketID As Long = 0
    ''' <summary>
    ''' Used with LIKE, "%" matches every non-null status, so this filter lists all tickets of the
    ''' customer.
    ''' </summary>
    Dim Status_Alle As String = "%"
    ''' <summary>
    ''' These values contain no wildcards, so LIKE compares them as exact text.
    ''' </summary>
    Dim Status_Angenommen As String = "ANGENOMMEN"
    Dim Status_Offen As String = "NEU"
    Dim Status_Erledigt As String = "ERLEDIGT"
    Dim Status_Wiedereröffnet As String = "WIEDEREROEFFNET"


    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Adresse = nAdresse
        m_MainForm = nMainForm

        ' Registers both navigation buttons in the base form's ControlsDoNotEnabledSetzen list;
        ' what that list does is decided by the base form.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)

    End Sub


    Private Sub AdrDetailsReservierungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On first display the grid is filled with all statuses.
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub LoadFormular()

    End Sub

    Private Sub ShowAdresse()
        ' Passing Nothing keeps the address given to the constructor and only reloads the grid.
        ShowAdresse(Nothing)
    End Sub

    Private Sub grdKopfSetzen(ByVal Status As String)
        Dim ntblSQLRe_Kopf As DataTable

        ' The left join adds the employee's search name where PersonalNr matches an address of
        ' group 4; tickets without a match still appear with an empty Mitarbeiter. Quotes in the
        ' status are doubled, so "NEU" yields LIKE 'NEU'.
        ntblSQLRe_Kopf = SQLConnect.GetData("SELECT a.Suchname as Mitarbeiter, t.* FROM Ticket_Supporttickets as t LEFT JOIN Adressen as a on t.PersonalNr = a.Nummer and a.Gruppe = 4 WHERE t.KundenNr = " & m_Adresse.Nummer & " AND t.TicketStatus LIKE '" & Replace(Status, "'", "''") & "'", False)

        ' Without a data source on the main form, the query result is discarded and the grid keeps
        ' its previous content.
        If Not m_MainForm.bsAdr.DataSource Is Nothing Then

            m_SqlReKopf = New SqlConnectResult
            m_SqlReKopf.DataTable = ntblSQLRe_Kopf
            If Not m_SqlReKopf Is Nothing Then
                ' Both data sources are cleared first so the grid rebinds to the new table.
                grdTickets.DataSource = Nothing
                bsTicketsKopf.DataSource = Nothing
                bsTicketsKopf.DataSource = m_SqlReKopf.DataTable
                bNavTickets.BindingSource = bsTicketsKopf
                ' Only designer-defined columns are shown, so the grid must contain columns named
                ' "Erstellungsdatum", "ID", "Beschreibung" and "Bemerkung".
                grdTickets.AutoGenerateColumns = False
                grdTickets.DataSource = bsTicketsKopf
                If Not m_SqlReKopf.DataTable Is Nothing Then
                    If m_SqlReKopf.DataTable.Rows.Count > 0 Then
                        ' Newest ticket first, and it becomes the selected row.
                        grdTickets.Sort(grdTickets.Columns("Erstellungsdatum"), System.ComponentModel.ListSortDirection.Descending)
                        grdTickets.Rows(0).Selected = True
                    End If
                End If
            End If

            grdTickets.ReadOnly = True

            ' Refreshes the text boxes after rebinding; with no rows CurrentRow is Nothing and the
            ' boxes keep their old text.
            grdTickets_SelectionChanged(grdTickets, New System.EventArgs)

        End If
    End Sub

    ''' <summary>
    ''' A non-null address replaces the stored one; the reload always uses the all-status filter,
    ''' whatever radio button is checked.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        If Not nAdresse Is Nothing Then
            m_Adresse = nAdresse
        End If

        grdKopfSetzen(Status_Alle)

    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetControlStatus()
    End Sub

    Private Sub SetControlStatus()
        ' btnNext follows the enabled state of btnEnabledStatus, btnPrev its own.
        btnNext.Visible = btnEnabledStatus.Enabled
        btnPrev.Visible = btnPrev.Enabled
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If Not m_MainForm Is Nothing Then
            If Not m_MainForm.AdrBaum Is Nothing Then
                ' Switches the main form's tree to the Faktura detail page.
                m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Faktura)
            End If
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If Not m_MainForm Is Nothing Then
            If Not m_MainForm.AdrBaum Is Nothing Then
                ' Switches the main form's tree to the Nachricht detail page.
                m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Nachricht)
            End If
        End If
    End Sub

    Public Property Adresse() As Adresse Implements IAdrDetailForm.Adresse
        Set(ByVal value As Adresse)
            m_Adresse = value
        End Set
        Get
            Return m_Adresse
        End Get
    End Property

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe

    Private Sub grdTickets_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTickets.RowEnter

        ' RowIndex -1 is skipped; the row is selected so SelectedRows(0) is the entered row.
        If grdTickets.RowCount > 0 And e.RowIndex >= 0 Then
            grdTickets.Rows(e.RowIndex).Selected = True
            m_TicketID = UtilString.NZ(grdTickets.SelectedRows(0).Cells("ID").Value)
        End If


    End Sub

    Private Sub grdTickets_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTickets.SelectionChanged
        Dim sKopfPosnr As String = ""
        Dim nPosNr As Long = 0

        If Not (grdTickets.CurrentRow Is Nothing) Then

            ' Any exception, such as a DBNull ID that cannot become a Long, is swallowed and
            ' leaves the text boxes partly updated.
            Try
                m_TicketID = grdTickets.CurrentRow.Cells("ID").Value
                txt_Kurzbeschreibung.Text = UtilString.NZ(grdTickets.CurrentRow.Cells("Beschreibung").Value)
                txt_SupportBemerkung.Text = UtilString.NZ(grdTickets.CurrentRow.Cells("Bemerkung").Value)

            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button losing the check and the one gaining it, so each switch
    ''' runs the query twice.
    ''' </summary>
    Private Sub check_Res_Alle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Tickets_Alle.CheckedChanged, check_Tickets_angenommene.CheckedChanged, check_Tickets_erledigte.CheckedChanged, check_Tickets_Offene.CheckedChanged, check_Tickets_Wiedereröffnete.CheckedChanged

        If Not m_MainForm Is Nothing Then

            ' DirectCast requires every wired sender to be a RadioButton.
            Dim radio As System.Windows.Forms.RadioButton = DirectCast(sender, System.Windows.Forms.RadioButton)

            Select Case radio.Name

                Case check_Tickets_Alle.Name
                    grdKopfSetzen(Status_Alle)

                Case check_Tickets_Offene.Name
                    grdKopfSetzen(Status_Offen)

                Case check_Tickets_angenommene.Name
                    grdKopfSetzen(Status_Angenommen)

                Case check_Tickets_erledigte.Name
                    grdKopfSetzen(Status_Erledigt)

                Case check_Tickets_Wiedereröffnete.Name
                    grdKopfSetzen(Status_Wiedereröffnet)


            End Select

        End If

    End Sub
End Class
