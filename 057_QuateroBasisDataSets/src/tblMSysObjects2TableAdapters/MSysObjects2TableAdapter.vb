' Wraps one SqlDataAdapter whose select, insert and update commands are built in the constructor
' and share one connection. GetDataByFeldname sets the select parameter and fills a new table, and
' Update writes a table's added rows through the insert and its changed rows through the update.
Imports System.Data.SqlClient

Namespace tblMSysObjects2TableAdapters

    ''' <summary>
    ''' Reads the MSysObjects2 row of one Feldname and saves the rows of tblMSysObjects2 (new rows
    ''' inserted, changed ones updated by Feldname), on the connection of setting DBConnect.
    ''' </summary>
    Public Class MSysObjects2TableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.TableMappings.Add("Table", "MSysObjects2")
            m_Adapter.SelectCommand = New SqlCommand("SELECT Feldname, Wert FROM MSysObjects2 WHERE Feldname = @Feldname", con)
            ' Declared without a value; each GetDataByFeldname call sets it on this shared command
            ' before filling.
            m_Adapter.SelectCommand.Parameters.Add("@Feldname", SqlDbType.NVarChar)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO MSysObjects2 (Feldname, Wert) VALUES (@Feldname, @Wert)", con)
            m_Adapter.InsertCommand.Parameters.Add("@Feldname", SqlDbType.NVarChar, 0, "Feldname")
            m_Adapter.InsertCommand.Parameters.Add("@Wert", SqlDbType.NVarChar, 0, "Wert")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE MSysObjects2 SET Wert = @Wert WHERE Feldname = @Original_Feldname", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Wert", SqlDbType.NVarChar, 0, "Wert")
            ' The WHERE value is the row's original Feldname, so an edited key column still finds
            ' its stored record, while this command changes only Wert.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Feldname", SqlDbType.NVarChar, 0, "Feldname").SourceVersion = DataRowVersion.Original
        End Sub

        Public Function GetDataByFeldname(ByVal Feldname As String) As tblMSysObjects2.MSysObjects2DataTable
            m_Adapter.SelectCommand.Parameters("@Feldname").Value = Feldname
            Dim table As New tblMSysObjects2.MSysObjects2DataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function Update(ByVal dataTable As tblMSysObjects2.MSysObjects2DataTable) As Integer
            ' Returns the number of rows written, matching each parameter to its source column by
            ' the names given in the constructor.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The adapter is released only on an explicit Dispose, not from finalization.
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
