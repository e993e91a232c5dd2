' Lets the user choose which lines of an installation's macro are active equipment, then writes
' that choice back. ShowAnlage must run first: it stores the installation, resolves its equipment
' table name and fills the grid with every macro line plus an Aktiv flag. Speichern later compares
' the grid with that same table, deleting unchecked rows and creating newly checked ones. The
' context menu and the close handlers only change the flags or the dialog result.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class KDAnlageBearbeiten

  ''' <summary>
  ''' Equipment table name for the installation's macro, set in ShowAnlage and reused by Speichern.
  ''' </summary>
  Private _TabName As String
  Private _Anlage As KDAnlage

  Public Sub New()
    ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
    InitializeComponent()
  End Sub

  Private Sub KDAnlageBearbeiten_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Any close that has not already set OK is reported to the caller as Cancel, including the
    ' window's close box and the cancel button.
    If Not (Me.DialogResult = System.Windows.Forms.DialogResult.OK) Then
      Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End If
  End Sub

  Public Sub ShowAnlage(ByVal Anlage As KDAnlage)
    ' A null installation leaves the form and its fields unchanged.
    If Anlage Is Nothing Then
      Exit Sub
    End If
    _Anlage = Anlage
    Me.Text = "Anlage '" & UtilString.NZ(Anlage.Bezeichnung) & "' bearbeiten"
    _TabName = KDAusstattungProvider.GetAusstattungsTableName(_Anlage.MakroID)

    Dim Con As System.Data.SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
    Con.CommandText = _
    " SELECT  CASE WHEN " & _
    "(SELECT COUNT(*) FROM [" & _TabName & "] AS Ausstatt " & _
    " WHERE Ausstatt.AnlageID=@AnlageID AND Ausstatt.ZeilenNr=KD_MakrosZeilen.ZeilenNr) > 0 " & _
    " THEN 1 ELSE 0 END AS Aktiv, ZeilenNr, Bezeichnung, Feld1 " & _
    "  FROM KD_MakrosZeilen " & _
    " WHERE MakroID=@MakroID "
    Con.Parameters.AddWithValue("@AnlageID", _Anlage.AnlageID)
    Con.Parameters.AddWithValue("@MakroID", _Anlage.MakroID)

    bsAnlage.DataSource = KDConnect.SqlConnector.GetData(Con)
    bNavAnlage.BindingSource = bsAnlage

    grdAnlage.AutoGenerateColumns = False
    grdAnlage.DataSource = Nothing
    grdAnlage.DataSource = bsAnlage
    ' All columns become read-only first, then only the Aktiv checkbox is reopened for editing.
    grdAnlage.SetColumnsReadOnly()
    grdAnlage.SetColumnFormat("Aktiv", EvrovanDataGridViewColumnFormat.AuswahlFeld)
    grdAnlage.Columns("Aktiv").ReadOnly = False
    grdAnlage.EvrovanDGVEditColumns = New String() {"Aktiv"}

  End Sub

  Private Sub Speichern()
    ' Pending edits are committed first so that a checkbox just clicked counts when the cells are
    ' read below.
    grdAnlage.EndEdit()
    bsAnlage.EndEdit()


    ' These stored rows decide, line by line, whether to delete or to create.
    Dim Ausst As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [" & _TabName & "] WHERE AnlageID=" & _Anlage.AnlageID)

    For Each Row As DataGridViewRow In grdAnlage.Rows
      Dim Aktiv As Boolean = UtilBool.NZ(Row.Cells("Aktiv").Value)
      Dim Nummer As Integer = UtilInt.NZ(Row.Cells("Nummer").Value)
      ' Rows without a positive line number are skipped, and checked rows that are already stored
      ' or unchecked rows that are absent are left as they are.
      If Nummer > 0 Then
        If Ausst.Select("ZeilenNr=" & Nummer).Count > 0 Then
          If Aktiv = False Then
            Dim AusstDel As New KDAusstattung
            AusstDel.AnlageID = _Anlage.AnlageID
            AusstDel.ZeilenNr = Nummer
            AusstDel.Löschen(_Anlage.MakroID)
          End If
        Else
          If Aktiv = True Then
            Dim Ausstatt As New KDAusstattung
            Ausstatt.AnlageID = _Anlage.AnlageID
            Ausstatt.ZeilenNr = Nummer
            Ausstatt.Bezeichnung = UtilString.NZ(Row.Cells("Bezeichnung").Value)
            Dim Feld1 As String = UtilString.NZ(Row.Cells("Feld1").Value)
            ' Feld1 is saved only when the table has more than four columns and the text is not
            ' empty.
            If Ausst.Columns.Count > 4 AndAlso Not UtilString.IsStringLeer(Feld1) Then
              Dim Feld As New KDAusstattungFeld
              Feld.DBFeldName = KDAusstattungProvider.GetAusstattungsFeldName(1)
              Feld.FeldNummer = 1
              Feld.Wert = Feld1
              Ausstatt.Felder.Add(Feld)
            End If
            Ausstatt.Anlegen(_Anlage.MakroID)
          End If
        End If
      End If
    Next

  End Sub

  Private Sub grdAnlage_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAnlage.CellMouseDown
    ' A right-click on a data row, not the header, offers checking or unchecking all lines.
    If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
      Dim Pop As New Basis.Forms.PopUp(Me)
      Pop.AddItem("Alle aktivieren", "Haeckchen", Sub() AlleHackchenSetzen(True))
      Pop.AddItem("Alle deaktivieren", "HaeckchenOff", Sub() AlleHackchenSetzen(False))
      Pop.Show()
    End If
  End Sub

  Private Sub AlleHackchenSetzen(ByVal Aktiv As Boolean)
    ' Flags change only in the bound table, and nothing is stored until Speichern runs.
    Dim DT As DataTable = TryCast(bsAnlage.DataSource, DataTable)
    If Not DT Is Nothing Then
      For Each Row As DataRow In DT.Rows
        Row.Item("Aktiv") = Aktiv
      Next
    End If
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
    ' Saving before setting OK means FormClosing keeps OK instead of turning it into Cancel.
    Speichern()
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
    Me.Close()
  End Sub

End Class
