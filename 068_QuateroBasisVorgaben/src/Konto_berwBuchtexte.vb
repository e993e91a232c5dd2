' Loads the booking texts into an editable grid with a navigator, both bound to one BindingSource,
' and writes the edits back to the database when the form closes, but only if
' VorgabeFormSaveValues is set. m_SqlRe is filled in Load and reused in FormClosed, so saving
' depends on Load having run first. Two buttons each open a small dialog listing bracketed field
' names for debtor or creditor texts.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis
Imports Quatero.Basis.Forms

Public Class KontoÜberwBuchtexte

    ''' <summary>
    ''' Keeps the query result from Load so that FormClosed can save through the same object.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub KontoÜberwBuchtexte_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        m_SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT Nummer, Text As Buchungstext, Ust_Satz As UST, Gegenkonto FROM BuchungsTexte ORDER BY Text")

        ' Die Nummer ist ein Identity, darf daher nicht in der Query editiert werden, trotzdem gibt es einen Default Wert
        m_SqlRe.DataTable.Columns("Nummer").DefaultValue = 9999

        ' With one BindingSource shared by the navigator and the grid, their positions stay in
        ' sync and new rows from either land in the same DataTable.
        bs.DataSource = m_SqlRe.DataTable
        bNavBuchtexte.BindingSource = bs
        grdBuchungstexte.DataSource = bs

        ' Die ID Spalte soll nicht angezeigt werden.
        grdBuchungstexte.Columns("Nummer").Visible = False

        grdBuchungstexte.Columns("UST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub KontoÜberwBuchtexte_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then    ' Die Werte werden defaultmäßig gespeichert, sie können aber auch z.B. von einem Menü aus gelöscht werden.
            ' Commits a cell edit that is still pending, so the last typed value is part of the
            ' table when it is saved.
            bs.EndEdit()
            m_SqlRe.DataTable = CType(bs.DataSource, DataTable)
            m_SqlRe.SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Raised when a cell value cannot be converted to its column type, such as letters typed into
    ''' UST. This handler shows its own short message in place of the grid's default error dialog.
    ''' </summary>
    Private Sub grdBuchungstexte_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdBuchungstexte.DataError
        MsgBox("Falsches Format!", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub btnPlatzhalterDebi_Click(sender As Object, e As EventArgs) Handles btnPlatzhalterDebi.Click
        Dim dtPlaceholder As New DataTable
        dtPlaceholder.Columns.Add("Feldname")
        dtPlaceholder.Rows.Add(New Object() {"[GutschriftFlag]"})
        dtPlaceholder.Rows.Add(New Object() {"[RechnungNr]"})
        dtPlaceholder.Rows.Add(New Object() {"[KundenNr]"})
        dtPlaceholder.Rows.Add(New Object() {"[Suchname]"})
        dtPlaceholder.Rows.Add(New Object() {"[RechDatum]"})

        Dim fPlaceholder As New FormData(dtPlaceholder, False, "Debitoren Platzhalter")
        fPlaceholder.Height = 300
        fPlaceholder.Width = 250
        fPlaceholder.ShowDialog()
    End Sub

    ''' <summary>
    ''' The same dialog as the debtor one, except that KreditorNr replaces KundenNr.
    ''' </summary>
    Private Sub btnPlatzhalterKredi_Click(sender As Object, e As EventArgs) Handles btnPlatzhalterKredi.Click
        Dim dtPlaceholder As New DataTable
        dtPlaceholder.Columns.Add("Feldname")
        dtPlaceholder.Rows.Add(New Object() {"[GutschriftFlag]"})
        dtPlaceholder.Rows.Add(New Object() {"[RechnungNr]"})
        dtPlaceholder.Rows.Add(New Object() {"[KreditorNr]"})
        dtPlaceholder.Rows.Add(New Object() {"[Suchname]"})
        dtPlaceholder.Rows.Add(New Object() {"[RechDatum]"})

        Dim fPlaceholder As New FormData(dtPlaceholder, False, "Kreditoren Platzhalter")
        fPlaceholder.Height = 300
        fPlaceholder.Width = 250
        fPlaceholder.ShowDialog()
    End Sub

End Class
