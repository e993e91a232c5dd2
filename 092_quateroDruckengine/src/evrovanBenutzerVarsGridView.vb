' Shows and edits user-defined print variables (name, type, value) for one form number and
' template number, backed by the Druck_Formulartypen_VarUserDef table. LoadDruckForm stores both
' keys in fields that SaveDruckForm reuses, so it must run before any save. It also attaches
' handlers that set Dirty when the user adds or deletes a row or finishes a cell edit.
' SaveDruckForm does nothing unless Dirty is set; otherwise it replaces every stored row for the
' key pair with the current grid rows. Option Compare Text makes the type-name matches in Select
' Case case-insensitive, so "zahl" maps the same as "Zahl".
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class evrovanBenutzerVarsGridView
    Inherits System.Windows.Forms.DataGridView
    Implements IFormGestaltungLoadSave

    Public Sub New()
        InitializeComponent()
    End Sub

    Private intFormNummer As Integer
    Private intVorlageNr As Integer
    Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
    Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty

    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    ''' <summary>
    ''' Converts a type name shown in the grid into the integer code written to the Datentyp column.
    ''' Any name not listed gets the same code as "Text".
    ''' </summary>
    Private Function GetLLType(UserType As String) As Integer
        Select Case UserType
            Case "Zahl"
                Return 134217728
            Case "Text"
                Return 268435456
            Case "Datum"
                Return 67108864
            Case "Ja/Nein"
                Return 33554432
            Case Else
                Return 268435456
        End Select
    End Function

    ''' <summary>
    ''' Reverses GetLLType. A stored code it does not know is shown as "Text", so the next save
    ''' writes the Text code back in its place.
    ''' </summary>
    Private Function GetEvrovanType(LLType As Integer) As String
        Select Case LLType
            Case 134217728
                Return "Zahl"
            Case 268435456
                Return "Text"
            Case 67108864
                Return "Datum"
            Case 33554432
                Return "Ja/Nein"
            Case Else
                Return "Text"
        End Select
    End Function

    Public Sub LoadDruckForm(RechnerName As String, FormNummer As Integer, VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
        intFormNummer = FormNummer
        intVorlageNr = VorlageNr

        Dim ds As DataSet = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=" & intFormNummer & " AND VorlageNr=" & intVorlageNr)

        ' Clears the rows first so that calling it again for another key pair does not add to the
        ' old rows.
        Me.Rows.Clear()

        For Each row As DataRow In ds.Tables(0).Rows

            ' Cells are filled in the order name, type, value, which is the Cells(0..2) order
            ' SaveDruckForm reads back.
            Me.Rows.Add(row("Variablenname"), GetEvrovanType(CInt(row("Datentyp"))), row("Wert"))
        Next

        ' Handlers are attached only after the grid is filled, so the rows added by the loop above
        ' do not set Dirty.
        AddHandler UserAddedRow, AddressOf SetDirty
        AddHandler UserDeletedRow, AddressOf SetDirty
        AddHandler Me.CellEndEdit, AddressOf SetDirty
    End Sub

    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler UserAddedRow, AddressOf SetDirty
        RemoveHandler UserDeletedRow, AddressOf SetDirty
        RemoveHandler Me.CellEndEdit, AddressOf SetDirty
    End Sub

    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        Dim intCntr As Integer
        Dim cmdComm As SqlCommand = New SqlCommand

        If Dirty Then
            cmdComm.Connection = SqlConnect.GetSqlConNeu
            cmdComm.CommandType = CommandType.Text
            ' Deletes everything for the key pair and then inserts one row per grid row. Rows the
            ' user deleted therefore disappear from the table without any separate delete step.
            cmdComm.CommandText = "DELETE FROM Druck_Formulartypen_VarUserDef WHERE FormStatus=" & intFormNummer & " AND VorlageNr=" & intVorlageNr
            cmdComm.ExecuteNonQuery()
            cmdComm.CommandText = "INSERT INTO Druck_Formulartypen_VarUserDef(FormStatus,VorlageNr,VariablenName,Datentyp,Wert)VALUES(" & intFormNummer & "," & intVorlageNr & ",@VName,@Typ,@Wert)"

            With cmdComm.Parameters
                .Add("@VName", SqlDbType.VarChar, 100)
                .Add("@Typ", SqlDbType.Int)
                .Add("@Wert", SqlDbType.VarChar, 250)
            End With

            For intCntr = 0 To Me.Rows.Count - 1
                ' Leaves out the empty new-row line at the bottom. For example, with three entered
                ' rows and NewRowIndex 3, only indices 0 to 2 are inserted.
                If intCntr < Me.NewRowIndex Then
                    cmdComm.Parameters("@VName").Value = Me.Rows(intCntr).Cells(0).Value
                    cmdComm.Parameters("@Typ").Value = GetLLType(CStr(Me.Rows(intCntr).Cells(1).Value))
                    ' An empty value cell is stored as an empty string instead of a null.
                    cmdComm.Parameters("@Wert").Value = IIf(Me.Rows(intCntr).Cells(2).Value Is Nothing, "", Me.Rows(intCntr).Cells(2).Value)
                    cmdComm.ExecuteNonQuery()
                End If
            Next
            ' Dirty is cleared only after all inserts have run. If an insert throws, the flag
            ' stays set.
            Dirty = False
        End If
    End Sub

    'Auf geändert setzen
    Private Sub SetDirty(Sender As Object, e As Object)
        ' Declaring e as Object lets this one handler serve all three events through relaxed
        ' delegate conversion.
        Dirty = True
    End Sub

#Region " Eigenschaften, welche das Steuerelement IFormGestaltungLoadSave implementieren muss "

    ''% Inteliisense
    Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox

    ''% Die aktuellen Einstellungen des Schachts, auf welchem das Formular zu drucken ist
    Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

#End Region

End Class
