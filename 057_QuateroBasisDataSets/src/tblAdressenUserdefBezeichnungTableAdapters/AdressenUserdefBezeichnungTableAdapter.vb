' Keeps one SqlDataAdapter for the component's lifetime, with all four commands prepared in the
' constructor on a single connection. Query rewrites the select text on each read, and Update
' sends a table's pending inserts, changes and deletions back through the same adapter. The
' adapter opens and closes that connection around each Fill or Update, and it is released when the
' component is disposed.
Imports System.Data.SqlClient

Namespace tblAdressenUserdefBezeichnungTableAdapters

    ''' <summary>
    ''' Reads the labels of the user-defined address fields (all, or those of one address group) and saves the rows of tblAdressenUserdefBezeichnung (by Gruppe and Nummer), on the connection of setting DBConnect.
    ''' </summary>
    Public Class AdressenUserdefBezeichnungTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("", con)
            ' Only @Gruppe is declared on the select, and Query sets its value on every call. When
            ' the text has no WHERE, the parameter is still sent but is not referenced.
            m_Adapter.SelectCommand.Parameters.Add("@Gruppe", SqlDbType.TinyInt)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO AdressenUserdefBezeichnung (Gruppe, Nummer, Bezeichnung) VALUES (@Gruppe, @Nummer, @Bezeichnung)", con)
            ' Size 0 lets each parameter take its length from the row value. The source column
            ' names bind the parameters to the row's current values.
            m_Adapter.InsertCommand.Parameters.Add("@Gruppe", SqlDbType.TinyInt, 0, "Gruppe")
            m_Adapter.InsertCommand.Parameters.Add("@Nummer", SqlDbType.Int, 0, "Nummer")
            m_Adapter.InsertCommand.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 0, "Bezeichnung")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE AdressenUserdefBezeichnung SET Gruppe = @Gruppe, Nummer = @Nummer, Bezeichnung = @Bezeichnung WHERE Gruppe = @Original_Gruppe AND Nummer = @Original_Nummer", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Gruppe", SqlDbType.TinyInt, 0, "Gruppe")
            m_Adapter.UpdateCommand.Parameters.Add("@Nummer", SqlDbType.Int, 0, "Nummer")
            m_Adapter.UpdateCommand.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 0, "Bezeichnung")
            ' Original-version parameters find the row by its key as loaded, so a row whose Gruppe
            ' or Nummer was edited still updates the record it came from. An update or delete that
            ' matches no record raises a DBConcurrencyException.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Gruppe", SqlDbType.TinyInt, 0, "Gruppe").SourceVersion = DataRowVersion.Original
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Nummer", SqlDbType.Int, 0, "Nummer").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM AdressenUserdefBezeichnung WHERE Gruppe = @Original_Gruppe AND Nummer = @Original_Nummer", con)
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Gruppe", SqlDbType.TinyInt, 0, "Gruppe").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Nummer", SqlDbType.Int, 0, "Nummer").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal where As String, ByVal Gruppe As Object) As tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable
            m_Adapter.SelectCommand.CommandText = "SELECT Gruppe, Nummer, Bezeichnung FROM AdressenUserdefBezeichnung" & where
            m_Adapter.SelectCommand.Parameters("@Gruppe").Value = If(Gruppe, DBNull.Value)
            Dim table As New tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetData() As tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable
            Return Query("", Nothing)
        End Function

        Public Function GetDataByGruppe(ByVal Gruppe As Byte) As tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable
            Return Query(" WHERE Gruppe = @Gruppe", Gruppe)
        End Function

        Public Function Update(ByVal dataTable As tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable) As Integer
            ' Rows go through the insert, update or delete command according to their RowState.
            ' Each row that is written is then marked unchanged, and the result counts those rows.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
