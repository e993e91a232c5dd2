' Each adapter pairs its queries with a KasseTabelle that names its table and the columns it may
' write. Reads fill a new typed table, and writes hand only added, changed and deleted rows to
' KasseTabelle.Update. KasseTabelle opens a fresh connection for every statement and writes row by
' row, so there is no transaction: when one row fails, the rows before it stay written and
' accepted.
Imports System.Data.SqlClient

' The TableAdapters of the closing remarks and of the quick-access articles that no file holds: the
' queries their callers use, on the connection of the register tables (My.Settings.DBConnect).
Namespace Kasse_AbschlussBemerkungTableAdapters
    Public Class Kasse_AbschlussBemerkungTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Text is the only column written; ID is left to the database and read back after an
        ''' insert.
        ''' </summary>
        Private ReadOnly Tabelle As New KasseTabelle("Kasse_AbschlussBemerkung", "Text")

        Public Function GetData() As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungDataTable
            Return Tabelle.Fill(New SqlCommand("SELECT ID, Text FROM Kasse_AbschlussBemerkung ORDER BY Text"), New Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungDataTable)
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            ' The state filter is needed to reach deleted rows, which Select skips by default; the
            ' result counts the rows written.
            Return Tabelle.Update(dataTable.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(dataRow As DataRow) As Integer
            Return Tabelle.Update({dataRow})
        End Function
    End Class
End Namespace

Namespace Artikel_Kasse_SchnellZugriffTableAdapters
    Public Class Artikel_Kasse_SchnellZugriffTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly Tabelle As New KasseTabelle("Artikel_Kasse_SchnellZugriff", "KassenNr", "ArtikelIdent", "HKZ", "BestellNr", "Sortierung")
        Private Const Auswahl As String = "SELECT ID, KassenNr, ArtikelIdent, HKZ, BestellNr, Sortierung FROM Artikel_Kasse_SchnellZugriff"

        Public Function GetData() As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffDataTable
            Return Tabelle.Fill(New SqlCommand(Auswahl & " ORDER BY KassenNr, Sortierung"), New Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffDataTable)
        End Function

        ''' <summary>The articles of one register in their order.</summary>
        Public Function GetDataBy_KassenNr(KassenNr As Integer) As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffDataTable
            Dim cmd As New SqlCommand(Auswahl & " WHERE KassenNr = @KassenNr ORDER BY Sortierung")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            Return Tabelle.Fill(cmd, New Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffDataTable)
        End Function

        ''' <summary>How often the article stands in the register's list.</summary>
        Public Function IstInListeVorhanden_ArtikelIdent(KassenNr As Integer, ArtikelIdent As Integer) As Integer?
            ' Gives the count, so 0 when the article is not in that register's list.
            Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Artikel_Kasse_SchnellZugriff WHERE KassenNr = @KassenNr AND ArtikelIdent = @ArtikelIdent")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            cmd.Parameters.Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
            Return CInt(Tabelle.Ausführen(cmd, True))
        End Function

        ''' <summary>
        ''' Removes every entry of the article in that register, duplicates included, and gives how
        ''' many were removed.
        ''' </summary>
        Public Function AusListeEnfernen_ArtikelIdent(KassenNr As Integer, ArtikelIdent As Integer) As Integer
            Dim cmd As New SqlCommand("DELETE FROM Artikel_Kasse_SchnellZugriff WHERE KassenNr = @KassenNr AND ArtikelIdent = @ArtikelIdent")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            cmd.Parameters.Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
            Return CInt(Tabelle.Ausführen(cmd, False))
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            Return Tabelle.Update(dataTable.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(dataRow As DataRow) As Integer
            Return Tabelle.Update({dataRow})
        End Function
    End Class
End Namespace

''' <summary>Reads and writes one table with an identity column ID on the register connection.</summary>
Friend Class KasseTabelle
    Private ReadOnly Name As String
    Private ReadOnly Spalten As String()

    Public Sub New(Name As String, ParamArray Spalten As String())
        Me.Name = Name
        Me.Spalten = Spalten
    End Sub

    ''' <summary>
    ''' The adapter opens and closes the connection itself; the same table that was passed in comes
    ''' back, typed as the caller's.
    ''' </summary>
    Public Function Fill(Of T As DataTable)(cmd As SqlCommand, table As T) As T
        Using con As New SqlConnection(My.Settings.DBConnect)
            cmd.Connection = con
            Using da As New SqlDataAdapter(cmd)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Public Function Ausführen(cmd As SqlCommand, Wert As Boolean) As Object
        Using con As New SqlConnection(My.Settings.DBConnect)
            con.Open()
            cmd.Connection = con
            ' Wert True gives the first cell of the result, used for counts and new IDs; False
            ' gives the number of rows affected.
            Return If(Wert, cmd.ExecuteScalar(), cmd.ExecuteNonQuery())
        End Using
    End Function

    ''' <summary>Writes added, changed and deleted rows; an added row gets the ID the database gave it.</summary>
    Public Function Update(Rows As IEnumerable(Of DataRow)) As Integer
        Dim n As Integer = 0
        ' The rows are taken as an array first, since accepting a deleted row removes it from its
        ' table.
        For Each r As DataRow In Rows.ToArray()
            Dim cmd As SqlCommand
            Select Case r.RowState
                Case DataRowState.Added
                    ' For Kasse_AbschlussBemerkung this reads INSERT INTO
                    ' [Kasse_AbschlussBemerkung] ([Text]) VALUES (@Text); SELECT
                    ' CAST(SCOPE_IDENTITY() AS INT), whose result is the new ID.
                    cmd = New SqlCommand("INSERT INTO [" & Name & "] ([" & String.Join("], [", Spalten) & "]) VALUES (@" & String.Join(", @", Spalten) & "); SELECT CAST(SCOPE_IDENTITY() AS INT)")
                Case DataRowState.Modified
                    cmd = New SqlCommand("UPDATE [" & Name & "] SET " & String.Join(", ", Spalten.Select(Function(s) "[" & s & "] = @" & s)) & " WHERE ID = @ID")
                Case DataRowState.Deleted
                    cmd = New SqlCommand("DELETE FROM [" & Name & "] WHERE ID = @ID")
                ' Unchanged and detached rows are skipped and not counted.
                Case Else
                    Continue For
            End Select
            ' A deleted row has only its original values left; reading its current version would
            ' throw.
            Dim v As DataRowVersion = If(r.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)
            If r.RowState <> DataRowState.Added Then cmd.Parameters.AddWithValue("@ID", r("ID", v))
            For Each s In Spalten
                ' Deleted rows need only @ID; the others bind every written column from the
                ' current values.
                If r.RowState <> DataRowState.Deleted Then cmd.Parameters.AddWithValue("@" & s, r(s))
            Next
            Dim id As Object = Ausführen(cmd, r.RowState = DataRowState.Added)
            If r.RowState = DataRowState.Added Then
                ' The ID column is made writable just for this assignment.
                r.Table.Columns("ID").ReadOnly = False
                r("ID") = id
                r.Table.Columns("ID").ReadOnly = True
            End If
            ' Marks the row unchanged, so a second Update does not write it again; a deleted row
            ' leaves the table.
            r.AcceptChanges()
            n += 1
        Next
        Return n
    End Function
End Class
