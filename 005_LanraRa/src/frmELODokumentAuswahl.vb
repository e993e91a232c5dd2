''' <summary>
''' A dialog that lists the given archive documents in a grid and lets the user pick one to
''' overwrite, or close without choosing. The list passed to the constructor becomes a DataTable
''' when the form loads. Choosing a row builds a new ELODokumentBase from that row's ObjectID and
''' stores it in AuswahlEloDoc. The DialogResult tells the caller whether that value should be used.
''' </summary>
Public Class frmELODokumentAuswahl
   Private _AuswahlEloDoc As ELODokumentBase
   Public Property AuswahlEloDoc() As ELODokumentBase
      Get
         Return _AuswahlEloDoc
      End Get
      Set(ByVal value As ELODokumentBase)
         _AuswahlEloDoc = value
      End Set
   End Property
#Region " Constants / Enums / Delgegates"

#End Region

#Region " Private Member "
   ''' <summary>
   ''' Set only by the list constructor; with the parameterless one it stays Nothing, so Load shows
   ''' no data.
   ''' </summary>
   Dim _ELODocs As List(Of ELODokumentBase)
#End Region

#Region " Css "

#End Region

#Region " Konstructor / Destruktor"
   Public Sub New()
      ' Dieser Aufruf ist für den Designer erforderlich.
      InitializeComponent()

      ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
   End Sub
   Public Sub New(ByVal nEloDocs As List(Of ELODokumentBase))
      ' Me.New() runs InitializeComponent first, so the grid exists before Load fills it.
      Me.New()
      _ELODocs = nEloDocs
   End Sub
#End Region

#Region " Eventhandler "
   Private Sub frmELODokumentAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      If _ELODocs IsNot Nothing Then
         ShowData(_ELODocs)
      End If
   End Sub
   Private Sub frmELODokumentAuswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
      ' Any other way of closing, including the copy button and the window's close box, reports
      ' Cancel, so only OK means a selection.
      If DialogResult <> Windows.Forms.DialogResult.OK Then
         DialogResult = Windows.Forms.DialogResult.Cancel
      End If
   End Sub
   Private Sub ShowData(ByVal nEloDocs As List(Of ELODokumentBase))
      Dim tbl As New DataTable
      ' Columns added by name alone hold strings, so ObjectID is converted back with CInt when a
      ' row is chosen.
      tbl.Columns.Add("ObjectID")
      tbl.Columns.Add("Kurzbezeichnung")
      tbl.Columns.Add("Datum")
      tbl.Columns.Add("ArchivPfad")
      For Each eloDoc As ELODokumentBase In nEloDocs
         Dim Row As DataRow = tbl.NewRow
         Row("ObjectID") = eloDoc.ObjectID
         Row("Kurzbezeichnung") = eloDoc.Kurzbezeichnung
         Row("Datum") = eloDoc.Datum
         Row("ArchivPfad") = eloDoc.TreePath
         tbl.Rows.Add(Row)
      Next
      grdDokumente.DataSource = tbl
      ' ObjectID and ArchivPfad stay in the table for lookup but are hidden, leaving
      ' Kurzbezeichnung and Datum visible.
      grdDokumente.Columns("ObjectID").Visible = False
      grdDokumente.Columns("ArchivPfad").Visible = False
   End Sub
   Private Sub btnDokÜberschreiben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokÜberschreiben.Click
      If grdDokumente.SelectedRows.Count > 0 Then
         ' Only the first selected row counts; with no selection the click does nothing and the
         ' dialog stays open.
         AuswahlEloDoc = New ELODokumentBase(CInt(grdDokumente.SelectedRows(0).Cells("ObjectID").Value))
         DialogResult = Windows.Forms.DialogResult.OK
         Close()
      End If
   End Sub

   Private Sub btnKopieErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKopieErstellen.Click
      ' Closes without OK, so FormClosing sets Cancel and AuswahlEloDoc is left unset.
      Close()
   End Sub

   Private Sub btnDokumentVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumentVorschau.Click
      DokVorschau()
   End Sub

   Private Sub grdDokumente_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDokumente.CellDoubleClick
      DokVorschau()
   End Sub
   Private Sub DokVorschau()
      If grdDokumente.SelectedRows.Count > 0 Then
         ' Uses the same first-selected-row rule as the overwrite button, then brings the Elo
         ' window to the front in NORMAL state.
         Elo.ELO_GotoId(CInt(grdDokumente.SelectedRows(0).Cells("ObjectID").Value))
         Elo.ELO_BringToFront()
         Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.NORMAL)
      End If
   End Sub

#End Region

#Region " Eigenschaften "

#End Region

#Region " private Methods "

#End Region

#Region " Public Methods "

#End Region

End Class
