' Builds the notice window in code: it reads the IDs of active notices, loads each notice on its
' own and lists it, and the selection handler fills the text box and records the notice as read.
Imports Quatero.Basis.Datentypen

''' <summary>
''' The active notices of the web-service manager, newest first. Selecting one shows its text and
''' marks it as read.
''' </summary>
Public Class WebserviceMeldungen
    Inherits Form

    Private WithEvents lstMeldungen As New ListBox With {.Dock = DockStyle.Left, .Width = 260}
    Private ReadOnly txtMeldung As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}

    Public Sub New()
        Text = "Informationen"
        StartPosition = FormStartPosition.Manual
        Size = New Size(640, 360)
        ' Order matters for docking: the list, added last, is docked first, so the fill box takes
        ' only the space to its right.
        Controls.Add(txtMeldung)
        Controls.Add(lstMeldungen)
        Dim tbl As DataTable = DbConnect.SqlConnector.GetData("SELECT ID FROM System_WebserviceMeldungen WHERE Aktiv=1 ORDER BY AnlageDatum DESC")
        For Each row As DataRow In tbl.Rows
            Dim m As New WebserviceMeldung(UtilInt.NZ(row("ID")))
            m.Nachlesen()
            lstMeldungen.Items.Add(m)
        Next
        lstMeldungen.DisplayMember = "Meldung"
    End Sub

    Private Sub lstMeldungen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMeldungen.SelectedIndexChanged
        Dim m = TryCast(lstMeldungen.SelectedItem, WebserviceMeldung)
        ' Clearing the selection yields Nothing.
        If m Is Nothing Then Return
        txtMeldung.Text = m.AnlageDatum.ToShortDateString & vbCrLf & m.Meldung
        m.SetGelesen()
    End Sub
End Class
