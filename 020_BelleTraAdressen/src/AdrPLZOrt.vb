' A lookup dialog searches the AdressenPLZ table for postal code, place and dialing code entries
' and lets the user pick one. The constructor can prefill the PLZ or Ort box and seed
' AuswahlOrtschaft, and Load then runs the first query with those boxes as filters. The search
' button or Enter in a search box reruns the query through ShowData. A double click, Enter in the
' grid or OK copies the selected row into AuswahlOrtschaft and closes with OK, and any other close
' yields Cancel.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Belletra.Adressen.Allgemein.AdrConnect

Public Class AdrPLZOrt

	Public Sub New()
		MyClass.New(Nothing, "")
	End Sub

	Public Sub New(nPLZ As String, Optional nOrt As String = "")
		Me.InitializeComponent()
		' PLZ takes precedence, so when both values are given only PLZ is used and txtOrt stays
		' empty.
		If IsStringLeer(nPLZ) = False Then
			Me.AuswahlOrtschaft = New AdressePLZ(nPLZ)
			Me.txtPLZ.Text = nPLZ
		Else
			If IsStringLeer(nOrt) = False Then
				Me.AuswahlOrtschaft = New AdressePLZ With {.Ort = nOrt}
				Me.txtOrt.Text = nOrt
			End If
		End If
	End Sub

	Private Sub AdrPLZOrt_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
		ShowData()
	End Sub

	Private Sub AdrPLZOrt_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
		' Closing by the Abbrechen button or the window box leaves DialogResult unset, and forcing
		' Cancel lets callers check only for OK.
		If Me.DialogResult <> DialogResult.OK Then Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
		AdresseÜbernehmen()
	End Sub

	Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
		Me.Close()
	End Sub

	Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
		Suchen()
		Me.grdPLZ.Focus()
	End Sub

	Private Sub txtSuchfelder_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPLZ.KeyDown, txtOrt.KeyDown, txtVorwahl.KeyDown
		If e.KeyCode = Keys.Enter Then
			Suchen()
		End If
	End Sub

	Private Sub grdPLZ_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPLZ.CellDoubleClick
		AdresseÜbernehmen()
	End Sub

	Private Sub grdPLZ_KeyDown(sender As Object, e As KeyEventArgs) Handles grdPLZ.KeyDown
		If e.KeyCode = Keys.Enter Then
			AdresseÜbernehmen()
		End If
	End Sub

	Private Sub AdresseÜbernehmen()
		' With no selected row nothing happens and the dialog stays open, so AuswahlOrtschaft
		' keeps its earlier value.
		If Me.grdPLZ.SelectedRows.Count > 0 Then
			Me.AuswahlOrtschaft = New AdressePLZ
			Me.AuswahlOrtschaft.PLZ = NZ(Me.grdPLZ.SelectedRows(0).Cells.Item("PLZ").Value)
			Me.AuswahlOrtschaft.Ort = NZ(Me.grdPLZ.SelectedRows(0).Cells.Item("Ort").Value)
			Me.AuswahlOrtschaft.Vorwahl = NZ(Me.grdPLZ.SelectedRows(0).Cells.Item("Vorwahl").Value)
			Me.DialogResult = DialogResult.OK
			Me.Close()
		End If
	End Sub

	Private Sub ShowData()
		Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
		cmd.CommandText = " SELECT PLZ, Ort, Vorwahl FROM AdressenPLZ " & _
			" WHERE PLZ LIKE @PLZ" & _
			" AND Ort LIKE @Ort" & _
			" AND Vorwahl LIKE @Vorwahl" & _
			" ORDER BY PLZ, Ort "

		' An empty box yields "%", which in SQL LIKE matches any non-null value, so rows with NULL
		' in that column are still left out.
		cmd.Parameters.AddWithValue("@PLZ", GetPLZFilter())
		cmd.Parameters.AddWithValue("@Ort", GetOrtFilter())
		cmd.Parameters.AddWithValue("@Vorwahl",  GetVorwahlFilter())
		Me.grdPLZ.DataSource = SqlConnector.GetData(cmd, False)
	End Sub

	Private Function GetPLZFilter() As String
		If IsStringLeer(Me.txtPLZ.Text) Then
			Return "%"
		Else
			Return Me.txtPLZ.Text & "%"
		End If
	End Function

	''' <summary>
	''' Ort matches anywhere in the name ("berg" gives "%berg%"), while PLZ and Vorwahl match only
	''' as prefixes ("80" gives "80%").
	''' </summary>
	Private Function GetOrtFilter() As String
		If IsStringLeer(Me.txtOrt.Text) Then
			Return "%"
		Else
			Return "%" & Me.txtOrt.Text & "%"
		End If
	End Function

	Private Function GetVorwahlFilter() As String
		If IsStringLeer(Me.txtVorwahl.Text) Then
			Return "%"
		Else
			Return Me.txtVorwahl.Text & "%"
		End If
	End Function

	Private Sub Suchen()
		Me.ShowData()
		' Focus moves to the grid only when rows came back, so a second Enter can take the first
		' row.
		If Me.grdPLZ.Rows.Count > 0 Then Me.grdPLZ.Focus()
	End Sub

	Public Property AuswahlOrtschaft As AdressePLZ

End Class
