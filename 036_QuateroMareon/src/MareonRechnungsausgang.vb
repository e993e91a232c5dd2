' Joins this computer's portal orders to KleinteilKopf on VorgangsNr, so an order without such a
' link does not appear. The invoice number, portal invoice ID, state and amount come from that
' head. Each button is made by Knopf from a lambda, and all but "Aktualisieren" go through
' Ausführen, which builds and reads the MareonAuftrag of the selected row and hands it over. A
' lambda answers True when the grid should be queried again from the local tables, False to leave
' it as it is.
Imports Quatero.Basis.Datentypen

''' <summary>
''' The portal orders that have a small order (VorgangsNr), with the invoice state of that order,
''' shown in MareonMain. The buttons send, preview, forward and delete the invoice of the chosen
''' order and show its invoice attachments.
''' </summary>
Public Class MareonRechnungsausgang
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private ReadOnly grdRechnungen As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Private ReadOnly pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}

    Public Sub New()
        Text = "Rechnungsausgang"
        Controls.Add(grdRechnungen)
        Controls.Add(pnlButtons)
        Knopf("Aktualisieren", Sub() ShowRechnungen(True))
        Knopf("Rechnung senden", Sub() Ausführen(Function(ma) ma.SendRechnung()))
        ' The preview only shows data and returns False, so the grid is not queried again.
        Knopf("Vorschau", Sub() Ausführen(Function(ma)
                                              Call New MareonRechnungVorschau(ma, ma.GetRechnung(), ma.GetRechnungStatusHistorie()).ShowDialog()
                                              Return False
                                          End Function))
        Knopf("Weiterleiten", Sub() Ausführen(Function(ma) ma.RechnungWeiterleiten()))
        Knopf("Entwurf löschen", Sub() Ausführen(Function(ma)
                                                     ' Local invoice data is reset only after the portal
                                                     ' has deleted the draft. On failure nothing changes
                                                     ' locally, and False skips the requery.
                                                     If Not ma.RechnungsEntwurfLöschen() Then Return False
                                                     ma.RechnungsDatenMareonZurücksetzen()
                                                     Return True
                                                 End Function))
        Knopf("Anhänge", Sub() Ausführen(Function(ma)
                                             MareonAnhänge.ShowAnhänge(ma, MareonAuftrag.AttachmentListeResultOption.Rechnungsdokumente)
                                             Return False
                                         End Function))
    End Sub

    ''' <summary>
    ''' Adds the buttons in call order, which is the order they show in; each Click runs its Action
    ''' with no arguments.
    ''' </summary>
    Private Sub Knopf(ByVal Text As String, ByVal Aktion As Action)
        Dim b As New Button With {.Text = Text, .AutoSize = True}
        AddHandler b.Click, Sub() Aktion()
        pnlButtons.Controls.Add(b)
    End Sub

    Private Sub MareonRechnungsausgang_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowRechnungen(False)
    End Sub

    Private Sub ShowRechnungen(ByVal NeuLaden As Boolean)
        ' Aktualisieren refetches the portal invoice list into Mareon_RechnungsListe, but the
        ' grid's columns come from KleinteilKopf, so only the join with the order list is read
        ' again here.
        If NeuLaden Then MareonConnect.Create.LoadRechnungsListe()
        grdRechnungen.DataSource = MareonConnect.SqlConnector.GetData("SELECT al.ID, al.AnzeigeAuftragsNr As [Auftrag], al.VorgangsNr As [Regieauftrag], " &
            " k.RechnungNummer As [Rechnung], k.Mareon_InvoiceMareon As [Mareon Rechnung], k.Mareon_RechnungStatus As [Status], k.Mareon_InvoiceAmount As [Betrag] " &
            " FROM Mareon_AuftragsListe As al INNER JOIN KleinteilKopf As k ON k.Nummer=al.VorgangsNr " &
            " WHERE al.RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "'")
    End Sub

    ''' <summary>Runs Aktion on the chosen order and shows the list anew when it changed something.</summary>
    Private Sub Ausführen(ByVal Aktion As Func(Of MareonAuftrag, Boolean))
        ' With no row selected, no action runs.
        If grdRechnungen.SelectedRows.Count = 0 Then Exit Sub
        Dim ma As New MareonAuftrag(UtilInt.NZ(grdRechnungen.SelectedRows(0).Cells("ID").Value))
        ma.Nachlesen()
        ' The portal invoice number comes from the grid's "Mareon Rechnung" column rather than
        ' from Nachlesen, so the invoice calls use the number shown.
        ma.RechNrMareon = UtilString.NZ(grdRechnungen.SelectedRows(0).Cells("Mareon Rechnung").Value)
        If Aktion(ma) Then ShowRechnungen(False)
    End Sub
End Class
