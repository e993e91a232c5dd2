' Shows the active cash-book accounts in a tree on the left, a navigator on top, and either a grid
' or a two-column panel of bound text boxes, with all of them fed by the single bsBelege source.
' Selecting a node first saves the edits of the account shown so far. It then loads the chosen
' account's entries for its current booking month into an editable result and points bsBelege at
' that table, so the grid, the text boxes and the navigator follow together. Changing Ansicht only
' swaps which view is visible, and closing the window saves as well.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' The overview of the account watch: the accounts of the cash book in a tree, and the entries of
''' the chosen account's booking month, one at a time (Einzelansicht) or as a table.
''' </summary>
Public Class KontoüberwÜbersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Enum KontoAnsicht
        Einzelansicht
        Tabellenansicht
    End Enum

    ''' <summary>
    ''' WithEvents wires the AfterSelect handler, and HideSelection False keeps the chosen account
    ''' highlighted while the entries have focus.
    ''' </summary>
    Private WithEvents tvKonten As New TreeView With {.Dock = DockStyle.Left, .Width = 200, .HideSelection = False}
    Private ReadOnly grdBelege As New DataGridView With {.Dock = DockStyle.Fill}
    Private ReadOnly pnlEinzel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
    Private ReadOnly bsBelege As New BindingSource
    ''' <summary>
    ''' The editable result of the month last loaded; it stays Nothing until the first selection,
    ''' which Speichern checks.
    ''' </summary>
    Private m_Belege As SqlConnectResult
    Private m_Konto As Konto
    Private m_Ansicht As KontoAnsicht

    Public Sub New(ByVal Ansicht As KontoAnsicht)
        ' The fill controls are added first and the tree last, so the tree and the navigator claim
        ' their edges before the grid and the panel fill the rest.
        Controls.Add(grdBelege)
        Controls.Add(pnlEinzel)
        Controls.Add(New BindingNavigator(bsBelege) With {.Dock = DockStyle.Top})
        Controls.Add(tvKonten)
        grdBelege.DataSource = bsBelege
        ' Each name binds a text box to that column of KassenbuchVorgänge, so it must exist in the
        ' loaded table.
        For Each feld In {"BelegNr", "BelegDatum", "Einzahlung", "Auszahlung", "Verwendungszweck", "Gegenkonto", "RechNr", "KST1", "UST", "Skonto"}
            pnlEinzel.Controls.Add(New Label With {.Text = feld, .AutoSize = True})
            Dim txt As New TextBox With {.Width = 300}
            txt.DataBindings.Add("Text", bsBelege, feld, True)
            pnlEinzel.Controls.Add(txt)
        Next
        ' Setting the property rather than the field makes exactly one view visible before the
        ' first load.
        Me.Ansicht = Ansicht
        ' Selecting the first node raises AfterSelect, so the constructor already loads that
        ' account's entries.
        LoadKontenInBaum()
    End Sub

    Public Property Ansicht As KontoAnsicht
        Get
            Return m_Ansicht
        End Get
        Set(value As KontoAnsicht)
            m_Ansicht = value
            grdBelege.Visible = value = KontoAnsicht.Tabellenansicht
            pnlEinzel.Visible = value = KontoAnsicht.Einzelansicht
        End Set
    End Property

    ''' <summary>The account shown; Nothing before one is chosen.</summary>
    Public ReadOnly Property Konto As Konto
        Get
            Return m_Konto
        End Get
    End Property

    Public Sub LoadKontenInBaum()
        tvKonten.Nodes.Clear()
        For Each r As DataRow In KontoüConnect.SqlConnector.GetData("SELECT ID, Kontoname FROM Auftrag_Kreditoren_KtoStammdaten WHERE InKassenbuchAktiv = 1 ORDER BY Kontoname").Rows
            tvKonten.Nodes.Add(New TreeNode(UtilString.NZ(r("Kontoname"))) With {.Tag = UtilInt.NZ(r("ID"))})
        Next
        ' With no active accounts nothing is selected, m_Belege stays Nothing and both views stay
        ' empty.
        If tvKonten.Nodes.Count > 0 Then tvKonten.SelectedNode = tvKonten.Nodes(0)
    End Sub

    Private Sub tvKonten_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvKonten.AfterSelect
        ' The save must come before the reload, while m_Belege still holds the previous account's
        ' rows, or their edits would be lost.
        Speichern()
        m_Konto = New Konto(CInt(e.Node.Tag))
        m_Konto.Nachlesen()
        m_Konto.BuchungsMonat = m_Konto.GetAktBuchungsMonat()
        Dim cmd = KontoüConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT * FROM KassenbuchVorgänge WHERE KontoNr=@KontoNr AND BuchungsJahr=@Jahr AND BuchungsMonat=@Monat ORDER BY BelegNr"
        cmd.Parameters.AddWithValue("@KontoNr", m_Konto.ID)
        ' Only the year and month of the booking month filter the entries; the day plays no part.
        cmd.Parameters.AddWithValue("@Jahr", m_Konto.BuchungsMonat.Year)
        cmd.Parameters.AddWithValue("@Monat", m_Konto.BuchungsMonat.Month)
        m_Belege = KontoüConnect.SqlConnector.GetDataEdit(cmd)
        bsBelege.DataSource = m_Belege.DataTable
    End Sub

    ''' <summary>Writes the changed entries of the account shown back.</summary>
    Public Sub Speichern()
        If m_Belege Is Nothing Then Exit Sub
        ' EndEdit commits the row still being typed in the grid or a text box, so SaveChanges sees
        ' it.
        bsBelege.EndEdit()
        m_Belege.SaveChanges()
    End Sub

    Private Sub KontoüberwÜbersicht_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Speichern()
    End Sub

End Class
