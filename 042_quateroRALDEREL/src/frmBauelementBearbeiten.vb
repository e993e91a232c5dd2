' Edits or creates one Bauelement record, identified by chapter and Baugruppe, and its grid of
' qualifications. A caller first calls CreateNew or SetBauelement, which fill the fields, remember
' the starting keys and set blnAddNew. SaveData then inserts or updates according to that flag.
' Load attaches SetDirty to the number and name controls so edits enable the save button, and
' FormClosing writes the grid back before detaching those handlers.
Imports Quatero.Basis.Datenbank

Public Class frmBauelementBearbeiten
  Private blnDirty As Boolean
  Private blnAddNew As Boolean
  ''' <summary>
  ''' Keys captured by CreateNew or SetBauelement. SaveData passes the chapter and Baugruppe values,
  ''' and the validator compares the number field against the Bauelement value.
  ''' </summary>
  Private intUrKapitelID As Integer
  Private intUrBaugruppeID As Integer
  Private intUrBauelementID As Integer

#Region " Public interface"

  ''' <summary>
  ''' Inserts when CreateNew prepared the form, otherwise updates. Both paths then clear the dirty
  ''' flag and disable the button, so the next edit re-enables it.
  ''' </summary>
  Public Sub SaveData()

    If blnAddNew Then
      clsRALDERELDatenzugriff.AddBauelement(SqlConnect.GetSqlCon, True, intUrKapitelID, intUrBaugruppeID, BauelementID.Value, EvrovanTextBox1.Text)
    Else
      Dim clsRALDEREL As New clsRALDERELDatenzugriff
      clsRALDEREL.UpdateBauelement(intUrKapitelID, intUrBaugruppeID, BauelementID.Value, EvrovanTextBox1.Text)
    End If

    blnDirty = False
    cmdSpeichern.Enabled = False

  End Sub

  Public Sub CreateNew(ByVal KapitelID As Integer, ByVal BaugruppeID As Integer)
    Dim mDS As DataSet
    ' Proposes the highest existing number in this chapter and Baugruppe plus one. For example, a
    ' maximum of 4 gives 5, and with no rows MAX is NULL, so the number starts at 1.
    mDS = SqlConnect.OpenDataset("SELECT MAX(BauelementID) AS MID FROM RALDEREL_tabBauelement WHERE FID_KapitelID=" & KapitelID & " AND FID_BaugruppeID=" & BaugruppeID)
    If mDS.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(mDS.Tables(0).Rows(0)("MID")) Then
      BauelementID.Value = mDS.Tables(0).Rows(0)("MID") + 1
    Else
      BauelementID.Value = 1
    End If
    intUrKapitelID = KapitelID
    intUrBaugruppeID = BaugruppeID
    ' Remembering the proposed number lets the validator skip its lookup while the user keeps that
    ' number.
    intUrBauelementID = BauelementID.Value
    EvrovanTextBox1.Text = ""
    cmdSpeichern.Text = "Anlegen"
    cmdSpeichern.Enabled = False
    blnAddNew = True
  End Sub

  Public Sub SetBauelement(ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal BauelementTeilID As Integer)
    ' When no row matches, nothing is changed and the form keeps its previous contents and mode.
    Dim mDS As DataSet = SqlConnect.OpenDataset("SELECT * FROM RALDEREL_tabBauelement WHERE FID_KapitelID=" & KapitelID & " AND FID_BaugruppeID=" & BaugruppeID & " AND BauelementID=" & BauelementID)
    If mDS.Tables(0).Rows.Count > 0 Then
      intUrKapitelID = KapitelID
      intUrBaugruppeID = BaugruppeID
      intUrBauelementID = BauelementID
      cmdSpeichern.Text = "Speichern"
      cmdSpeichern.Enabled = False
      blnAddNew = False
      Me.BauelementID.Value = mDS.Tables(0).Rows(0)("BauelementID")
      Me.EvrovanTextBox1.Text = mDS.Tables(0).Rows(0)("BauelementName").ToString
      ' Fills the grid from the part ID passed in, not from the Bauelement keys.
      LoadQualifikationen(BauelementTeilID)
    End If
  End Sub

#End Region

  Private Sub BauelementID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    ' The lookup runs only when the user changed the number. Setting e.Cancel keeps focus in the
    ' field until another value is entered.
    If New Decimal(intUrBauelementID) <> BauelementID.Value Then
      Dim mDS As DataSet
      mDS = SqlConnect.OpenDataset("SELECT BauelementID FROM RALDEREL_tabBaugruppe WHERE FID_KapitelID=" & intUrKapitelID & " AND FID_Baugruppe=" & intUrBauelementID & " AND BauelementID=" & BauelementID.Value)
      If mDS.Tables(0).Rows.Count > 0 Then
        MsgBox("Diese Bauelement Nummer wird bereits verwendet!")
        e.Cancel = True
      End If
    End If
  End Sub

  Private Sub SetDirty(ByVal sender As Object, ByVal e As Object)
    If Not cmdSpeichern.Enabled Then cmdSpeichern.Enabled = True
    blnDirty = True
  End Sub

  Private Function CheckForSave() As Boolean
    Dim DoSave As MsgBoxResult
    ' Returns False only for Cancel, which keeps the form open. Any other answer clears the dirty
    ' flag so closing goes ahead.
    If blnDirty Then
      DoSave = MsgBox("Sollen ihre Änderungen gespeichert werden?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore)
      If DoSave = MsgBoxResult.Cancel Then Return False
      If DoSave = MsgBoxResult.Yes Then SaveData()
      blnDirty = False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Qualifications are written on every close, whatever the dirty flag says.
  ''' </summary>
  Private Sub frmBauelementBearbeiten_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    'Werte evtl. speichern....
    SaveQualifikationen()
    'Dirty-Tracking deaktivieren
    RemoveHandler BauelementID.ValueChanged, AddressOf SetDirty
    RemoveHandler EvrovanTextBox1.TextChanged, AddressOf SetDirty
  End Sub

  Private Sub frmBauelementBearbeiten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Dirty-Tracking aktivieren
    AddHandler BauelementID.ValueChanged, AddressOf SetDirty
    AddHandler EvrovanTextBox1.TextChanged, AddressOf SetDirty
  End Sub

  Private Sub cmdFertig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    If CheckForSave() Then
      Me.Close()
    End If
  End Sub

  Private Sub cmdSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
    SaveData()
  End Sub

  Private Sub LoadQualifikationen(ByVal BauelementTeilID As Integer)
    Dim mDS As DataSet
    mDS = SqlConnect.OpenDataset("SELECT * FROM SVDMA_BauelementQualifikation WHERE BauelementTeilID=" & BauelementTeilID & " ORDER BY Bezeichnung")

    For Each mRow As System.Data.DataRow In mDS.Tables(0).Rows
      With QualiDGV
        ' The argument order must match the grid's column order, because Rows.Add fills cells by
        ' position.
        .Rows.Add(mRow("QualiID"), mRow("BauelementTeilID"), mRow("benötigt"), mRow("Bezeichnung"), mRow("PreisProLohnminute"), mRow("PreisProLohnminuteAbsolut"), mRow("PreisProLohnminuteMulti"))
      End With
    Next

  End Sub

  Private Sub SaveQualifikationen()
    ' With an empty grid nothing is deleted, so stored qualifications stay untouched.
    If QualiDGV.Rows.Count <= 0 Then
      Exit Sub
    End If

    ' The first row's part ID decides which stored qualifications get replaced.
    Dim intBauelementTeilID As Integer = QualiDGV.Rows(0).Cells("BauelementTeilID").Value
    Dim clsData As New clsRALDERELDatenzugriff

    ' Commits any cell still being edited so its value is read below.
    QualiDGV.EndEdit()
    ' Deletes first and then reinserts only the rows marked as needed, so an unticked row
    ' disappears from storage.
    SqlConnect.RunSql("DELETE FROM RALDEREL_tabBauelementQualifikation WHERE BauelementTeilID=" & intBauelementTeilID)

    Dim i As Integer
    For i = 0 To QualiDGV.Rows.Count - 1
      Dim dgr As DataGridViewRow = QualiDGV.Rows(i)

      If dgr.Cells("benötigt").Value Then
        clsData.AddBauelementQualifikation(dgr.Cells("BauelementTeilID").Value, dgr.Cells("QualiID").Value, dgr.Cells("PreisProLohnminute").Value, dgr.Cells("PreisProLohnminuteAbsolut").Value, dgr.Cells("PreisProLohnminuteMulti").Value, dgr.Cells("IstGrundWert").Value)
      End If
      dgr = Nothing
    Next
  End Sub

End Class
