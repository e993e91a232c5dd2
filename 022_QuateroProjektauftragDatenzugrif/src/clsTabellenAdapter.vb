Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Common part of the TableAdapters written for the order tables that had none (Auftrag_Texte,
''' Auftrag_Bemerkung, ...): one table, its key columns and its columns, on the connection of
''' setting DBConnect. Fill reads with a WHERE clause whose @parameters take the given values in
''' order; Update writes the changed rows of a table (insert, update and delete by key).
''' </summary>
Public MustInherit Class clsTabellenAdapter
    Inherits System.ComponentModel.Component

    Private ReadOnly strTabelle As String
    Private ReadOnly strSchluessel As String()
    Private ReadOnly strSpalten As String()

    Public Property ClearBeforeFill As Boolean = True

    Protected Sub New(Tabelle As String, Schluessel As String(), Spalten As String())
        strTabelle = Tabelle
        strSchluessel = Schluessel
        strSpalten = Spalten
    End Sub

    Protected Function NeueVerbindung() As SqlConnection
        Return New SqlConnection(My.MySettings.Default.DBConnect)
    End Function

    Private Shared Function Q(Spalte As String) As String
        Return "[" & Spalte & "]"
    End Function

    Private Function SpaltenListe() As String
        Return String.Join(", ", strSpalten.Select(Function(s) Q(s)))
    End Function

    Private Shared Sub SetzeParameter(Cmd As SqlCommand, Werte As Object())
        Dim Namen = Regex.Matches(Cmd.CommandText, "@\w+").Cast(Of Match)().Select(Function(m) m.Value).Distinct().ToList()
        For i As Integer = 0 To Namen.Count - 1
            Cmd.Parameters.AddWithValue(Namen(i), If(Werte(i), DBNull.Value))
        Next
    End Sub

    ''' <summary>
    ''' Fills Tabelle with the rows that match Bedingung (all rows when it is empty).
    ''' </summary>
    Protected Function FillWhere(Tabelle As DataTable, Bedingung As String, ParamArray Werte As Object()) As Integer
        If ClearBeforeFill Then Tabelle.Clear()
        Using Con = NeueVerbindung(), Cmd As New SqlCommand("SELECT " & SpaltenListe() & " FROM " & Q(strTabelle) &
                                                            If(Bedingung = "", "", " WHERE " & Bedingung), Con)
            SetzeParameter(Cmd, Werte)
            Using Da As New SqlDataAdapter(Cmd)
                Return Da.Fill(Tabelle)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs a statement whose @parameters take the given values in order; returns the rows hit.
    ''' </summary>
    Protected Function Ausfuehren(Sql As String, ParamArray Werte As Object()) As Integer
        Using Con = NeueVerbindung(), Cmd As New SqlCommand(Sql, Con)
            SetzeParameter(Cmd, Werte)
            Con.Open()
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    Protected Function InsertWerte(ParamArray Werte As Object()) As Integer
        Return Ausfuehren("INSERT INTO " & Q(strTabelle) & " (" & SpaltenListe() & ") VALUES (" &
                          String.Join(", ", Enumerable.Range(0, strSpalten.Length).Select(Function(i) "@p" & i)) & ")", Werte)
    End Function

    Private Shared Sub ParameterAnfuegen(Cmd As SqlCommand, Spalten As IEnumerable(Of String), Version As DataRowVersion, Praefix As String)
        Dim i As Integer = 0
        For Each s In Spalten
            Cmd.Parameters.Add(New SqlParameter With {.ParameterName = "@" & Praefix & i, .SourceColumn = s, .SourceVersion = Version})
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Writes the added, changed and deleted rows; a changed or deleted row is found by the
    ''' original values of its key columns.
    ''' </summary>
    Public Overridable Function Update(Zeilen As DataRow()) As Integer
        Dim Wo = String.Join(" AND ", strSchluessel.Select(Function(s, i) Q(s) & " = @k" & i))
        Using Con = NeueVerbindung(), Da As New SqlDataAdapter()
            Da.InsertCommand = New SqlCommand("INSERT INTO " & Q(strTabelle) & " (" & SpaltenListe() & ") VALUES (" &
                                              String.Join(", ", strSpalten.Select(Function(s, i) "@p" & i)) & ")", Con)
            ParameterAnfuegen(Da.InsertCommand, strSpalten, DataRowVersion.Current, "p")
            Da.UpdateCommand = New SqlCommand("UPDATE " & Q(strTabelle) & " SET " &
                                              String.Join(", ", strSpalten.Select(Function(s, i) Q(s) & " = @p" & i)) & " WHERE " & Wo, Con)
            ParameterAnfuegen(Da.UpdateCommand, strSpalten, DataRowVersion.Current, "p")
            ParameterAnfuegen(Da.UpdateCommand, strSchluessel, DataRowVersion.Original, "k")
            Da.DeleteCommand = New SqlCommand("DELETE FROM " & Q(strTabelle) & " WHERE " & Wo, Con)
            ParameterAnfuegen(Da.DeleteCommand, strSchluessel, DataRowVersion.Original, "k")
            Return Da.Update(Zeilen)
        End Using
    End Function

    Public Function Update(Zeile As DataRow) As Integer
        Return Update(New DataRow() {Zeile})
    End Function

    Public Function Update(Tabelle As DataTable) As Integer
        Return Update(Tabelle.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
    End Function
End Class
