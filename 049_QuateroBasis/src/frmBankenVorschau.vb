' Shows the bank directory from AdrBanken in a grid with a navigator, and optionally acts as a BIC
' picker for one bank code. Only the constructor that receives a bank code turns picker mode on:
' it filters the query to that code and shows the OK and Cancel buttons. In picker mode, OK, a
' double-click or Enter on a selected row copies that row's BIC into the BIC property and closes
' with DialogResult OK. Any other way of closing ends as Cancel. Without a bank code, selections
' set nothing.
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datenbank.SqlConnect

Public Class frmBankenVorschau

    ''' <summary>
    ''' A value of Nothing means plain preview mode; a non-Nothing value, even an empty string,
    ''' means picker mode.
    ''' </summary>
    Private m_BLZ As String

    Public Property BIC As String

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_BLZ = Nothing

    End Sub

    Public Sub New(ByVal nBLZ As String)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_BLZ = nBLZ

    End Sub

    Private Sub frmBankenVorschau_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ShowBanken()

        ' The buttons are shown only in picker mode, because the selection handlers do nothing
        ' without a bank code.
        If m_BLZ IsNot Nothing Then
            Me.Text = "BIC auswählen"
            btnOK.Visible = True
            btnAbbrechen.Visible = True
        End If

    End Sub

    Private Sub frmBankenVorschau_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing by the window button or by Cancel leaves the result at Cancel, so callers only
        ' need to check for OK.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ShowBanken()

        Dim SQL As String = "SELECT [Bankleitzahl], [Merkmal], [Bezeichnung], [PLZ], [Ort], [Kurzbezeichnung], [BIC] FROM [AdrBanken]"
        ' Single quotes in the bank code are doubled so the value stays inside the SQL string
        ' literal.
        If m_BLZ IsNot Nothing Then SQL = SQL & " WHERE [Bankleitzahl]='" & m_BLZ.Replace("'", "''") & "'"

        bsBanken.DataSource = GetData(SQL)

        grdBanken.DataSource = Nothing
        grdBanken.DataSource = bsBanken

        bNavBanken.BindingSource = bsBanken

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        SelektiertenBICÜbernehmen()

    End Sub

    Private Sub grdBanken_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBanken.CellDoubleClick
        SelektiertenBICÜbernehmen()
    End Sub

    Private Sub grdBanken_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdBanken.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter is handled only when a row is selected, and the key press is then suppressed
            ' so the grid does not also move to the next row.
            If grdBanken.SelectedRows.Count > 0 Then
                e.SuppressKeyPress = True
                SelektiertenBICÜbernehmen()
            End If
        End If
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub SelektiertenBICÜbernehmen()

        ' The BIC is read from the grid column named "BIC", so that column must stay in the SELECT
        ' list.
        If grdBanken.SelectedRows.Count > 0 AndAlso m_BLZ IsNot Nothing Then
            Me.BIC = NZ(grdBanken.SelectedRows(0).Cells("BIC").Value)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

End Class
