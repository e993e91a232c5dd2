' Loads and saves address groups through one SqlDataAdapter. Its select, insert, update and delete
' commands are all built once in the constructor on a single connection. The reading methods only
' swap the select text and its @Nummer value before filling a fresh table. Update lets the adapter
' choose the insert, update or delete command from each row's state.
Imports System.Data.SqlClient

Namespace tblAdrGruppeTableAdapters

    ''' <summary>
    ''' Reads the address subgroups (all, or the one of a Nummer) and saves the rows of tblAdrGruppe (new rows inserted, changed ones updated, deleted ones removed, by Nummer), on the connection of setting DBConnect.
    ''' </summary>
    Public Class AdrGruppeTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            ' DBConnect is read only here, so it must be set before the adapter is created; a
            ' later SetDBConnectString does not reach an instance that already exists.
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("", con)
            ' @Nummer is declared once and kept for both queries; GetData leaves it on the command
            ' with a DBNull value although its text does not use it.
            m_Adapter.SelectCommand.Parameters.Add("@Nummer", SqlDbType.SmallInt)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO AdrGruppe (Nummer, Gruppe, Aktiv, NeueAdrNummer) VALUES (@Nummer, @Gruppe, @Aktiv, @NeueAdrNummer)", con)
            m_Adapter.InsertCommand.Parameters.Add("@Nummer", SqlDbType.SmallInt, 0, "Nummer")
            m_Adapter.InsertCommand.Parameters.Add("@Gruppe", SqlDbType.NVarChar, 0, "Gruppe")
            m_Adapter.InsertCommand.Parameters.Add("@Aktiv", SqlDbType.Bit, 0, "Aktiv")
            m_Adapter.InsertCommand.Parameters.Add("@NeueAdrNummer", SqlDbType.Int, 0, "NeueAdrNummer")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE AdrGruppe SET Nummer = @Nummer, Gruppe = @Gruppe, Aktiv = @Aktiv, NeueAdrNummer = @NeueAdrNummer WHERE Nummer = @Original_Nummer", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Nummer", SqlDbType.SmallInt, 0, "Nummer")
            m_Adapter.UpdateCommand.Parameters.Add("@Gruppe", SqlDbType.NVarChar, 0, "Gruppe")
            m_Adapter.UpdateCommand.Parameters.Add("@Aktiv", SqlDbType.Bit, 0, "Aktiv")
            m_Adapter.UpdateCommand.Parameters.Add("@NeueAdrNummer", SqlDbType.Int, 0, "NeueAdrNummer")
            ' Taking @Original_Nummer from the row's original version lets Nummer itself be
            ' changed: a row loaded as 3 and edited to 5 is sent as UPDATE … SET Nummer = 5 WHERE
            ' Nummer = 3.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Nummer", SqlDbType.SmallInt, 0, "Nummer").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM AdrGruppe WHERE Nummer = @Original_Nummer", con)
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Nummer", SqlDbType.SmallInt, 0, "Nummer").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal where As String, ByVal Nummer As Object) As tblAdrGruppe.AdrGruppeDataTable
            ' Only the two fixed conditions from GetData and GetDataByNummer are appended here;
            ' every call rewrites the text of the one shared select command.
            m_Adapter.SelectCommand.CommandText = "SELECT Nummer, Gruppe, Aktiv, NeueAdrNummer FROM AdrGruppe" & where
            m_Adapter.SelectCommand.Parameters("@Nummer").Value = If(Nummer, DBNull.Value)
            Dim table As New tblAdrGruppe.AdrGruppeDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetData() As tblAdrGruppe.AdrGruppeDataTable
            Return Query("", Nothing)
        End Function

        Public Function GetDataByNummer(ByVal Nummer As Short) As tblAdrGruppe.AdrGruppeDataTable
            Return Query(" WHERE Nummer = @Nummer", Nummer)
        End Function

        Public Function Update(ByVal dataTable As tblAdrGruppe.AdrGruppeDataTable) As Integer
            ' Returns the number of rows affected; the adapter raises a DBConcurrencyException if
            ' an update or delete affects no row, for example when the original Nummer no longer
            ' exists.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The adapter belongs to this component, so it is released together with it.
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
