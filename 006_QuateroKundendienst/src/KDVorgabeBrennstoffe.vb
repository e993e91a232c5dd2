''' <summary>
''' Edits the Brennstoffe table in a grid. On load it fetches all rows into an editable table and
''' binds the grid and navigator through one binding source. On close it writes changes back when
''' the base form's save flag is set. New rows get numbers that continue after the current database
''' maximum.
''' </summary>
Public Class KDVorgabeBrennstoffe
	Inherits Basis.Vorgaben.VorgabeForm

#Region "Felder"
	''' <summary>
	''' Set by ShowData. Stays Nothing until the form loads, in which case Speichern does nothing.
	''' </summary>
	Private _SqlReBrennstoffe As Basis.Datenbank.SqlConnectResult
#End Region


#Region "Konstruktor"
	
#End Region


#Region "Initialisierung"
	Private Sub KDVorgabeBrennstoffe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call ShowData()
	End Sub

	Private Sub KDVorgabeBrennstoffe_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		Call Basis.Forms.UtilForm.CorrectControlScaleSmallerOrBigger(Me, Me.grpBrennstoffe, Me.Width - 30,
				Me.Height - 30)
	End Sub

	Private Sub KDVorgabeBrennstoffe_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) _
		Handles Me.FormClosed
		If Me.VorgabeFormSaveValues Then
			Call Speichern()
		End If
	End Sub

	Private Sub ShowData()
		_SqlReBrennstoffe = Allgemein.KDConnect.SqlConnector.GetDataEdit( _
			"SELECT * FROM Brennstoffe ORDER BY Nummer")
		_SqlReBrennstoffe.DataTable.Columns("Nummer").AutoIncrement = True
		' If the stored maximum is 7, new rows get 8, 9 and so on. NZ turns an empty table's
		' missing maximum into 0, so the first row gets 1.
		_SqlReBrennstoffe.DataTable.Columns("Nummer").AutoIncrementSeed = Basis.Datentypen.UtilInt.NZ( _
				Allgemein.KDConnect.SqlConnector.DMax("Nummer", "Brennstoffe", ""), 0) + 1
		_SqlReBrennstoffe.DataTable.Columns("Nummer").AutoIncrementStep = 1
		'----------------------------
		Me.bsBrennstoffe.DataSource = Me._SqlReBrennstoffe.DataTable
		Me.bNavBrennstoffe.BindingSource = Me.bsBrennstoffe
		'----------------------------
		Me.grdBrennstoffe.EvrovanDGVColsNotInvisible = New String() {"Nummer"}
		' Clearing first makes the grid rebuild its columns from the binding source.
		Me.grdBrennstoffe.DataSource = Nothing
		Me.grdBrennstoffe.DataSource = Me.bsBrennstoffe
		Me.grdBrennstoffe.Columns("Nummer").Visible = False
	End Sub

	Private Sub grdBrennstoffe_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdBrennstoffe.DataError
		MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
		e.Cancel = True
	End Sub

	Private Sub Speichern()
		If Not Me._SqlReBrennstoffe Is Nothing Then
			' Commits the row still being edited into the table, so SaveChanges includes it.
			Me.bsBrennstoffe.EndEdit()
			Me._SqlReBrennstoffe.SaveChanges()
		End If
	End Sub

#End Region

End Class
