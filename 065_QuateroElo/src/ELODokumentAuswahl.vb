''' <summary>
''' Shows a dialog that lists ELO documents in a grid, so the user can pick one to overwrite or
''' close the dialog to make a copy instead. The two-argument constructor stores the document list
''' and the ELO connection, and Load fills the grid from that list. The overwrite button sets
''' AuswahlEloDoc from the hidden ObjectID of the selected row and closes with OK. Every other way
''' of closing ends as Cancel. Preview, by button or double-click, moves the ELO client to the
''' selected ID.
''' </summary>
Public Class ELODokumentAuswahl
	Inherits Quatero.Basis.Forms.EvrovanForm


#Region "Variablen"

	Dim _AuswahlEloDoc As Quatero.Elo.ELODokumentBase
	Public Property AuswahlEloDoc() As Quatero.Elo.ELODokumentBase
		Get
			Return _AuswahlEloDoc
		End Get
		Set(ByVal Value As ELODokumentBase)
			_AuswahlEloDoc = Value
		End Set
	End Property
	Dim _ELODocs As List(Of ELODokumentBase)
	Dim _ELO As Quatero.Elo.ELO

#End Region

#Region "Funktionen"

	Public Sub New()
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

	End Sub

	Public Sub New(ByVal nEloDocs As List(Of ELODokumentBase), ByVal nELO As Quatero.Elo.ELO)
		' MyClass.New runs InitializeComponent first, so the grid exists before Load uses it.
		MyClass.New()

		_ELODocs = nEloDocs
		_ELO = nELO

	End Sub

#End Region

#Region "Functions"

	Private Sub frmELODokumentAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' A form built with the parameterless constructor has no list and shows an empty grid.
		If _ELODocs IsNot Nothing Then
			ShowData(_ELODocs)
		End If
	End Sub

	Private Sub frmELODokumentAuswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Only btnDokÜberschreiben sets OK, so btnKopieErstellen and the window's close box both
		' yield Cancel.
		If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
			Me.DialogResult = Windows.Forms.DialogResult.Cancel
		End If

	End Sub

	Private Sub ShowData(ByVal nEloDocs As List(Of ELODokumentBase))
		' Datagrid Source anlegen
		Dim dt As New DataTable
		' Columns added by name alone are typed String, so ObjectID is stored as text and later
		' read back with CInt.
		dt.Columns.Add("ObjectID")
		dt.Columns.Add("Kurzbezeichnung")
		dt.Columns.Add("Datum")
		dt.Columns.Add("ArchivPfad")

		For Each eloDoc As ELODokumentBase In nEloDocs
			Dim dr As DataRow = dt.NewRow
			dr("ObjectID") = eloDoc.ObjectID
			dr("Kurzbezeichnung") = eloDoc.Kurzbezeichnung
			dr("Datum") = eloDoc.Datum
			dr("ArchivPfad") = eloDoc.TreePath
			dt.Rows.Add(dr)
		Next

		Me.grdDokumente.DataSource = dt
		' ObjectID and ArchivPfad stay in each row but are hidden, so the buttons can still read
		' the ID from the selected row.
		Me.grdDokumente.Columns("ObjectID").Visible = False
		Me.grdDokumente.Columns("ArchivPfad").Visible = False
	End Sub

#End Region

#Region "Events"

	Private Sub btnDokÜberschreiben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokÜberschreiben.Click

		' With no row selected, the click does nothing and the dialog stays open.
		If Me.grdDokumente.SelectedRows.Count > 0 Then

			' A new ELODokumentBase is built from the first selected row's ID alone, not taken
			' from the passed list.
			AuswahlEloDoc = New ELODokumentBase(CInt(Me.grdDokumente.SelectedRows.Item(0).Cells("ObjectID").Value))

			Me.DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		End If
	End Sub

	Private Sub btnKopieErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKopieErstellen.Click
		Me.Close()

	End Sub

	Private Sub btnDokumentVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumentVorschau.Click
		DokVorschau()
	End Sub

	Private Sub grdDokumente_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDokumente.CellDoubleClick
		DokVorschau()
	End Sub

	Private Sub DokVorschau()
		' Without a selection or a live ELO object, preview does nothing.
		If Me.grdDokumente.SelectedRows.Count > 0 Then
			' In ELO springen
			If _ELO IsNot Nothing AndAlso _ELO.ELOObject IsNot Nothing Then
				' The client jumps to the document, comes to the front, then its window is
				' restored to normal.
				_ELO.ELOObject.GotoId(CInt(Me.grdDokumente.SelectedRows.Item(0).Cells("ObjectID").Value))
				_ELO.ELOObject.BringToFront()
				_ELO.ELOObject.EloWindow(ELO.WindowState.NORMAL)
			End If
		End If

	End Sub

#End Region

End Class
