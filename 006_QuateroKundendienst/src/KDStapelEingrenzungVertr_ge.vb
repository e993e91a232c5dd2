''' <summary>
''' Dialog for narrowing a customer-service batch by contract: on load it fills the description
''' combo from the contract table, and GetFilter turns the typed description and two date controls
''' into a filter object. SetBackColor lets the caller recolor the form.
''' </summary>
Public Class KDStapelEingrenzungVerträge
    Implements Quatero.Kundendienst.IKDStapelEingrForm

    Private Sub KDStapelEingrenzungVerträge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
    End Sub

    Private Sub KDStapelEingrenzungVerträge_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub LoadFormular()
        ' Only distinct, non-null, non-empty descriptions are listed, sorted, so each name appears
        ' once.
        cmbVertragsBezeichnung.DataSource = Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KD_Vertraege WHERE (ISNULL(Bezeichnung,'')<>'') ORDER BY Bezeichnung")
        cmbVertragsBezeichnung.DisplayMember = "Bezeichnung"
        cmbVertragsBezeichnung.ValueMember = "Bezeichnung"
        ' Clearing the text after binding leaves no entry preselected, so by default GetFilter
        ' adds no description constraint.
        cmbVertragsBezeichnung.Text = ""
    End Sub
    Public Function GetFilter() As Kundendienst.Allgemein.KDStapelProvider.KDEingrFilter Implements Kundendienst.IKDStapelEingrForm.GetFilter
        Dim filter As New Allgemein.KDStapelProvider.KDEingrFilter

        If Not Basis.Datentypen.UtilString.IsStringLeer(cmbVertragsBezeichnung.Text) Then
            ' Surrounds the text with % wildcards in SQL LIKE style, so "Wartung" becomes
            ' "%Wartung%" and matches any description containing it.
            filter.VertragBezeichnung = "%" & Basis.Datentypen.UtilString.NZ(cmbVertragsBezeichnung.Text) & "%"
        End If
        ' Both date ranges are always set, whatever each control returns when left empty.
        filter.VertragDatumAbschluss = Me.ctlEingAbschlussDatum.GetEingrenzung()
        filter.VertragDatumEnde = Me.ctlEingEndeDatum.GetEingrenzung()
        Return filter
    End Function


    Public Sub SetBackColor(ByVal color As System.Drawing.Color, ByVal ErrorColor As System.Drawing.Color) Implements Quatero.Kundendienst.IKDStapelEingrForm.SetBackColor
        ' An ArgumentException from any of the three assignments falls back to ErrorColor; other
        ' exceptions reach the caller.
        Try
            Me.EvrovanFormAutoBackColorEnabled = False
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As System.ArgumentException
            'color ist FromUnKnown und kann dieses FormProperty nicht setzen.
            Me.BackColor = ErrorColor
        End Try
    End Sub


End Class
