' Lists the creditors' bank accounts that are not cash accounts and lets the user pick one. The
' accounts are loaded into the grid as soon as the form is constructed. OK, a double-click or
' Enter sets m_OK and closes the form. The FormClosed handler then builds a Bankkonto from the
' selected row's hidden ID and calls Nachlesen on it. Callers read the result through
' BankverbindungAuswahl, which stays Nothing after Cancel or when no row is selected.
Imports Quatero.Basis.Datenbank.SqlConnect

Public Class frmBankverbindungAuswahl

    Private m_OK As Boolean
    Private m_Bankverb As Bankkonto = Nothing

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        LoadFormular()


    End Sub

    Private Sub frmBankverbindungAuswahl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Both conditions are needed because a double-click only checks that the grid has rows,
        ' not that a row is selected.
        If m_OK And grdSuche.SelectedRows.Count > 0 Then
            m_Bankverb = New Bankkonto
            m_Bankverb.ID = CInt(grdSuche.SelectedRows(0).Cells("ID").Value)
            m_Bankverb.Nachlesen()
        End If

    End Sub

    Private Sub LoadFormular()

        ' The LEFT JOIN keeps accounts whose currency has no match in Währungen, and those rows
        ' show an empty WKZ.
        Dim dt As DataTable = GetData("SELECT DISTINCT k.ID, k.Kreditinstitut, k.BLZ, k.Kontonummer, " & _
                                      "k.Kontoinhaber, k.IBAN, k.BIC, k.Limit, " & _
                                      "w.WKZ " & _
                                      "FROM Auftrag_Kreditoren_KtoStammdaten As k " & _
                                      "LEFT JOIN Währungen As w ON k.Währung=w.WKZID WHERE IstKassenKonto=0")

        grdSuche.DataSource = dt
        ' The ID column stays in the data but is hidden, so FormClosed can still read it from the
        ' selected row.
        grdSuche.Columns("ID").Visible = False

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_OK = True
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        m_OK = False
        Me.Close()
    End Sub

    Private Sub grdSuche_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick

        If grdSuche.Rows.Count > 0 Then
            m_OK = True
            Me.Close()
        End If

    End Sub

    Private Sub grdSuche_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSuche.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If grdSuche.SelectedRows.Count > 0 Then
                e.SuppressKeyPress = True
                m_OK = True
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The setter lets a caller store a value, but closing with a confirmed selection overwrites it
    ''' with a newly loaded account.
    ''' </summary>
    Public Property BankverbindungAuswahl() As Bankkonto
        Get
            Return m_Bankverb
        End Get
        Set(ByVal value As Bankkonto)
            m_Bankverb = value
        End Set
    End Property

End Class
