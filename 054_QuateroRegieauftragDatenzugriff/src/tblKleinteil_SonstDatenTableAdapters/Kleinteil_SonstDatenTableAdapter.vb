' Reads and writes table Kleinteil_SonstDaten with hand-written SQL. Every query is the column
' list in SelectText plus a WHERE clause, whose parameters are given to Query as name/value pairs.
' Delete and Update match rows on the four columns of KeyText. Each call builds its own adapter or
' command on the Connection property and disposes it afterwards.
Namespace tblKleinteil_SonstDatenTableAdapters

    ''' <summary>
    ''' Reads and writes an order's further values (table Kleinteil_SonstDaten): one row per order,
    ''' status, key and value kind (WertID).
    ''' </summary>
    Partial Public Class Kleinteil_SonstDatenTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Fill matches the result columns to the data table's columns by name, so this list must
        ''' stay in step with the table.
        ''' </summary>
        Private Const SelectText As String = "SELECT AuftragNr, Status, SonstKey, WertID, Wert FROM dbo.Kleinteil_SonstDaten"
        ''' <summary>
        ''' Starts with a space so it can be appended directly to SelectText, the DELETE text or the
        ''' UPDATE text.
        ''' </summary>
        Private Const KeyText As String = " WHERE AuftragNr = @AuftragNr AND Status = @Status AND SonstKey = @SonstKey AND WertID = @WertID"

        ''' <summary>
        ''' Each adapter instance creates its own connection from the DBConnect setting; the
        ''' connection is opened only for the length of a call.
        ''' </summary>
        Public Property Connection As System.Data.SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(My.MySettings.Default.DBConnect)
        Public Property ClearBeforeFill As Boolean = True

        Private Function Query(ByVal where As String, ByVal ParamArray values() As Object) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Dim dataTable As New tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Using da As New System.Data.SqlClient.SqlDataAdapter(SelectText & where, Connection)
                ' values holds name/value pairs, so the count must be even: ("@AuftragNr", "A1",
                ' "@WertID", 3) adds @AuftragNr = "A1" and @WertID = 3.
                For i As Integer = 0 To values.Length - 1 Step 2
                    da.SelectCommand.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
                Next
                ' Fill opens the closed connection itself and closes it again; when no row
                ' matches, it leaves the table empty.
                da.Fill(dataTable)
            End Using
            Return dataTable
        End Function

        Public Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Return Query(" WHERE AuftragNr = @AuftragNr", "@AuftragNr", AuftragNr)
        End Function

        Public Overridable Function GetDataByAuftragNrWertID(ByVal AuftragNr As String, ByVal WertID As Integer) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Return Query(" WHERE AuftragNr = @AuftragNr AND WertID = @WertID", "@AuftragNr", AuftragNr, "@WertID", WertID)
        End Function

        Public Overridable Function GetDataByAuftragNr_Status_SonstKey(ByVal AuftragNr As String, ByVal Status As Integer, ByVal SonstKey As String) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Return Query(" WHERE AuftragNr = @AuftragNr AND Status = @Status AND SonstKey = @SonstKey", "@AuftragNr", AuftragNr, "@Status", Status, "@SonstKey", SonstKey)
        End Function

        Public Overridable Function GetDataByPK(ByVal AuftragNr As String, ByVal Status As Integer, ByVal SonstKey As String, ByVal WertID As Integer) As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
            Return Query(KeyText, "@AuftragNr", AuftragNr, "@Status", Status, "@SonstKey", SonstKey, "@WertID", WertID)
        End Function

        Public Overridable Function Delete(ByVal AuftragNr As String, ByVal Status As Integer, ByVal SonstKey As String, ByVal WertID As Integer) As Integer
            Using cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM dbo.Kleinteil_SonstDaten" & KeyText, Connection)
                cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
                cmd.Parameters.AddWithValue("@Status", Status)
                cmd.Parameters.AddWithValue("@SonstKey", SonstKey)
                cmd.Parameters.AddWithValue("@WertID", WertID)
                ' ExecuteNonQuery needs an open connection, and the Finally closes it even when
                ' the command fails. The result is the number of rows deleted, which is 0 when
                ' nothing matches.
                Connection.Open()
                Try
                    Return cmd.ExecuteNonQuery()
                Finally
                    Connection.Close()
                End Try
            End Using
        End Function

        ''' <summary>Writes the table's added, changed and deleted rows, matched on the key.</summary>
        Public Overridable Function Update(ByVal dataTable As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable) As Integer
            Using da As New System.Data.SqlClient.SqlDataAdapter(SelectText, Connection)
                da.InsertCommand = KeyCommand("INSERT INTO dbo.Kleinteil_SonstDaten (AuftragNr, Status, SonstKey, WertID, Wert) VALUES (@AuftragNr, @Status, @SonstKey, @WertID, @Wert)", DataRowVersion.Current)
                ' Update and Delete find rows by their original key values, so a row whose key was
                ' edited in memory is matched under its old key. Only Wert is written.
                da.UpdateCommand = KeyCommand("UPDATE dbo.Kleinteil_SonstDaten SET Wert = @Wert" & KeyText, DataRowVersion.Original)
                da.DeleteCommand = KeyCommand("DELETE FROM dbo.Kleinteil_SonstDaten" & KeyText, DataRowVersion.Original)
                ' Sends one command per added, modified or deleted row and returns how many were
                ' written. A command that affects no row raises a DBConcurrencyException.
                Return da.Update(dataTable)
            End Using
        End Function

        Private Function KeyCommand(ByVal text As String, ByVal keyVersion As DataRowVersion) As System.Data.SqlClient.SqlCommand
            Dim cmd As New System.Data.SqlClient.SqlCommand(text, Connection)
            ' Key parameters read the version given by keyVersion, while @Wert keeps the default
            ' Current version, so the edited value is written. Size -1 means nvarchar(max).
            cmd.Parameters.Add("@AuftragNr", SqlDbType.NVarChar, 20, "AuftragNr").SourceVersion = keyVersion
            cmd.Parameters.Add("@Status", SqlDbType.Int, 0, "Status").SourceVersion = keyVersion
            cmd.Parameters.Add("@SonstKey", SqlDbType.NVarChar, 50, "SonstKey").SourceVersion = keyVersion
            cmd.Parameters.Add("@WertID", SqlDbType.Int, 0, "WertID").SourceVersion = keyVersion
            cmd.Parameters.Add("@Wert", SqlDbType.NVarChar, -1, "Wert")
            Return cmd
        End Function
    End Class
End Namespace
