' Keeps one SqlDataAdapter whose select, insert, update and delete commands share one connection.
' The select text is left empty in the constructor and set by Query on each read;
' GetDataByFeldname and GetDataByFeldnameLike differ only in the comparison they pass. Update
' sends a table's added, changed and deleted rows through the matching command.
Imports System.Data.SqlClient

Namespace tblVorgabenTableAdapters

    ''' <summary>
    ''' Reads settings (table Vorgaben) by Feldname or a LIKE pattern of it and saves the rows of
    ''' tblVorgaben (new rows inserted, changed ones updated, deleted ones removed, by Feldname), on
    ''' the connection of setting DBConnect.
    ''' </summary>
    Public Class VorgabenTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            ' Text is filled in by Query; the single @Feldname parameter is declared here and
            ' reused by both comparisons.
            m_Adapter.SelectCommand = New SqlCommand("", con)
            m_Adapter.SelectCommand.Parameters.Add("@Feldname", SqlDbType.NVarChar)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Vorgaben (Feldname, Wert) VALUES (@Feldname, @Wert)", con)
            m_Adapter.InsertCommand.Parameters.Add("@Feldname", SqlDbType.NVarChar, 0, "Feldname")
            ' Wert goes as NText, unlike the NVarChar key.
            m_Adapter.InsertCommand.Parameters.Add("@Wert", SqlDbType.NText, 0, "Wert")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE Vorgaben SET Feldname = @Feldname, Wert = @Wert WHERE Feldname = @Original_Feldname", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Feldname", SqlDbType.NVarChar, 0, "Feldname")
            m_Adapter.UpdateCommand.Parameters.Add("@Wert", SqlDbType.NText, 0, "Wert")
            ' The original row version lets a renamed key find its old record: original 'A'
            ' renamed to 'B' runs SET Feldname='B' WHERE Feldname='A'.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Feldname", SqlDbType.NVarChar, 0, "Feldname").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM Vorgaben WHERE Feldname = @Original_Feldname", con)
            ' Deletion also matches on the original key, the version a deleted row still offers.
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Feldname", SqlDbType.NVarChar, 0, "Feldname").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal where As String, ByVal Feldname As String) As tblVorgaben.VorgabenDataTable
            ' Only the two fixed fragments from the public methods are appended here; the searched
            ' value always stays in the parameter.
            m_Adapter.SelectCommand.CommandText = "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname " & where
            m_Adapter.SelectCommand.Parameters("@Feldname").Value = Feldname
            Dim table As New tblVorgaben.VorgabenDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetDataByFeldname(ByVal Feldname As String) As tblVorgaben.VorgabenDataTable
            Return Query("= @Feldname", Feldname)
        End Function

        ''' <summary>Feldname is a LIKE pattern, e.g. "Farbe%".</summary>
        Public Function GetDataByFeldnameLike(ByVal Feldname As String) As tblVorgaben.VorgabenDataTable
            Return Query("LIKE @Feldname", Feldname)
        End Function

        Public Function Update(ByVal dataTable As tblVorgaben.VorgabenDataTable) As Integer
            ' Returns the number of rows affected across inserts, updates and deletes.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
