''' <summary>
''' The article search window that ArtikelBase.Suchen and SuchenMehrfachAuswahl open: a search word
''' (ArtikelConnect.DatenSuche), the hits in a list, and the chosen article (AuswahlArtikelEinzel) or
''' articles (AuswahlArtikelCollection) when closed with OK. With AnlegenErlauben a new article can
''' be created under the search word as its Matchcode.
''' </summary>
Public Class ArtikelSuche
    Inherits Form

    Private ReadOnly txtSuchwort As New TextBox With {.Dock = DockStyle.Top}
    Private ReadOnly grdTreffer As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly pnlKnöpfe As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
    Private ReadOnly btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Private ReadOnly btnAbbrechen As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel}
    Private ReadOnly btnNeu As New Button With {.Text = "Neu", .Visible = False}
    Private ReadOnly m_DeaktivierteUnterdrücken As Boolean = True

    Public Property AnlegenErlauben As Boolean
    Public Property mainform As Object
    Public ReadOnly Property AuswahlArtikelCollection As New ArtikelCollection

    ''' <summary>The first article chosen; Nothing when none was.</summary>
    Public ReadOnly Property AuswahlArtikelEinzel As ArtikelBase
        Get
            Return If(AuswahlArtikelCollection.Count > 0, AuswahlArtikelCollection(0), Nothing)
        End Get
    End Property

    ''' <summary>SofortSuchen: the search runs as the window opens.</summary>
    Public Sub New(SuchWort As String, SofortSuchen As Boolean, Optional DeaktivierteArtikelUnterdrücken As Boolean = True)
        Text = "Artikel suchen"
        Size = New Size(700, 450)
        StartPosition = FormStartPosition.CenterParent
        m_DeaktivierteUnterdrücken = DeaktivierteArtikelUnterdrücken
        txtSuchwort.Text = SuchWort
        pnlKnöpfe.Controls.AddRange({btnAbbrechen, btnOK, btnNeu})
        Controls.AddRange({grdTreffer, txtSuchwort, pnlKnöpfe})
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
        AddHandler txtSuchwort.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Suchen()
        AddHandler grdTreffer.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then DialogResult = DialogResult.OK
        AddHandler btnNeu.Click, AddressOf btnNeu_Click
        If SofortSuchen AndAlso SuchWort <> "" Then AddHandler Shown, Sub() Suchen()
    End Sub

    Public Sub New(SofortSuchen As Boolean, DeaktivierteArtikelUnterdrücken As Boolean)
        Me.New("", SofortSuchen, DeaktivierteArtikelUnterdrücken)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        btnNeu.Visible = AnlegenErlauben
        MyBase.OnLoad(e)
    End Sub

    Private Sub Suchen()
        grdTreffer.DataSource = ArtikelConnect.DatenSuche(txtSuchwort.Text, True, EingrenzungSuche.Keine, False, True, m_DeaktivierteUnterdrücken)
    End Sub

    Private Sub btnNeu_Click(sender As Object, e As EventArgs)
        Dim Neu As New ArtikelBase With {.Matchcode = txtSuchwort.Text, .Bezeichnung = txtSuchwort.Text}
        Neu.AnlegenLeerSatz()
        AuswahlArtikelCollection.Add(Neu)
        DialogResult = DialogResult.None
        Close()
    End Sub

    ''' <summary>With OK the selected hits become the choice, each read in full.</summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        If DialogResult = DialogResult.OK Then
            For Each r As DataGridViewRow In grdTreffer.SelectedRows
                Dim Art As New ArtikelBase(CLng(r.Cells("Artikelident").Value))
                Art.Nachlesen()
                If Not AuswahlArtikelCollection.Contains(Art.ArtikelIdent) Then AuswahlArtikelCollection.Add(Art)
            Next
        End If
        MyBase.OnFormClosing(e)
    End Sub
End Class
