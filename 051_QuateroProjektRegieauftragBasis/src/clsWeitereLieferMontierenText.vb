' Stores three short texts for each TextNr and Status pair in one database table, reading and
' writing them through parameterized commands that Init prepares once. The constructor hands the
' connection to the base class and then calls Init, which builds the select, insert, delete and
' update commands against the table named by GetTabellenName. GetLieferMontierenText reads one row
' into ByRef outputs. SetLieferMontierenText uses it as an existence check to choose between
' update and insert.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Public Class clsWeitereLieferMontierenText
    Inherits clsBaseSQLAssembly
    Private objCmdLoad As SqlCommand
    Private objCmdInsert As SqlCommand
    Private objCmdDelete As SqlCommand
    Private objCmdUpdate As SqlCommand


    Public Function SetLieferMontierenText(ByVal strKey As String, ByVal Status As Integer, ByVal LieferMontieren As String, ByVal NurLiefern As String, ByVal NurMontieren As String) As Boolean
        Dim DS As New DataSet(GetTabellenName)
        Dim LiefMont As String = "", NurLief As String = "", NurMont As String = ""
        Dim intStatus As Short
        Dim strLieferMontieren As String
        ' Assigning the Integer to a Short throws an OverflowException for values outside -32768
        ' to 32767, before any query runs.
        intStatus = Status
        strLieferMontieren = strKey

        ' Used only as an existence check; the texts it reads land in locals and are discarded. A
        ' failure here or in the update propagates to the caller, while only insert errors are
        ' turned into False.
        If GetLieferMontierenText(strLieferMontieren, intStatus, LiefMont, NurLief, NurMont) = True Then
            objCmdUpdate.Parameters("@TextNr").Value = strKey
            objCmdUpdate.Parameters("@Status").Value = Status
            objCmdUpdate.Parameters("@Status").Value = Status
            ' Left cuts each text to 100 characters to match the NVarChar(100) parameters, so a
            ' 120-character text is stored as its first 100.
            objCmdUpdate.Parameters("@LieferMontierenText").Value = Microsoft.VisualBasic.Left(LieferMontieren, 100)
            objCmdUpdate.Parameters("@LieferText").Value = Microsoft.VisualBasic.Left(NurLiefern, 100)
            objCmdUpdate.Parameters("@MontierenText").Value = Microsoft.VisualBasic.Left(NurMontieren, 100)
            ' ExecuteNonQuery needs the command's connection to be open already, unlike the
            ' adapter's Fill used for reading.
            objCmdUpdate.ExecuteNonQuery()
            Return True
        Else
            Try
                objCmdInsert.Parameters("@TextNr").Value = strKey
                objCmdInsert.Parameters("@Status").Value = Status
                objCmdInsert.Parameters("@Status").Value = Status
                objCmdInsert.Parameters("@LieferMontierenText").Value = Microsoft.VisualBasic.Left(LieferMontieren, 100)
                objCmdInsert.Parameters("@LieferText").Value = Microsoft.VisualBasic.Left(NurLiefern, 100)
                objCmdInsert.Parameters("@MontierenText").Value = Microsoft.VisualBasic.Left(NurMontieren, 100)
                objCmdInsert.ExecuteNonQuery()
                Return True
            Catch
                Return False
            End Try
        End If
    End Function
    Public Function GetLieferMontierenText(ByVal strKey As String, ByVal Status As Short, ByRef LieferMontieren As String, ByRef NurLiefern As String, ByRef NurMontieren As String) As Boolean
        Dim DS As New DataSet(GetTabellenName())
        Dim DR As DataRow
        objSQL.SelectCommand.Parameters("@TextNr").Value = strKey
        objSQL.SelectCommand.Parameters("@Status").Value = Status
        objSQL.Fill(DS)
        ' Only the first row is used. When there is no row, the ByRef arguments keep the caller's
        ' values and the function returns False.
        If DS.Tables(0).Rows.Count > 0 Then
            DR = DS.Tables(0).Rows(0)
            ' ToString turns a DBNull column into an empty string.
            LieferMontieren = DR.Item("LieferMontierenText").ToString()
            NurLiefern = DR.Item("LieferText").ToString()
            NurMontieren = DR.Item("MontierenText").ToString()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Every command is bound to objCon and to the table name returned by GetTabellenName, so a
    ''' subclass that overrides that name redirects all four statements.
    ''' </summary>
    Public Overridable Sub Init()
        objSQL = New SqlDataAdapter

        objCmdLoad = New SqlCommand
        objCmdLoad.Connection = objCon
        objCmdLoad.CommandText = "SELECT * FROM " & GetTabellenName() & " WHERE TextNr=@TextNr AND Status=@Status"
        objCmdLoad.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdLoad.Parameters.Add("@Status", SqlDbType.Int)
        objSQL.SelectCommand = objCmdLoad

        objCmdInsert = New SqlCommand
        objCmdInsert.Connection = objCon
        objCmdInsert.CommandText = "INSERT INTO " & GetTabellenName() & "(TextNr,Status,LieferMontierenText,LieferText,MontierenText) VALUES(@TextNr,@Status,@LieferMontierenText,@LieferText,@MontierenText)"
        objCmdInsert.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdInsert.Parameters.Add("@Status", SqlDbType.Int)
        objCmdInsert.Parameters.Add("@LieferMontierenText", SqlDbType.NVarChar, 100)
        objCmdInsert.Parameters.Add("@LieferText", SqlDbType.NVarChar, 100)
        objCmdInsert.Parameters.Add("@MontierenText", SqlDbType.NVarChar, 100)

        objSQL.InsertCommand = objCmdInsert

        objCmdDelete = New SqlCommand
        objCmdDelete.Connection = objCon
        objCmdDelete.CommandText = "DELETE FROM " & GetTabellenName() & " WHERE TextNr=@TextNr AND Status=@Status"
        objCmdDelete.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdDelete.Parameters.Add("@Status", SqlDbType.Int)
        objSQL.DeleteCommand = objCmdDelete

        objCmdUpdate = New SqlCommand
        objCmdUpdate.Connection = objCon
        objCmdUpdate.CommandText = "UPDATE " & GetTabellenName() & " SET LieferMontierenText=@LieferMontierenText,LieferText=@LieferText,MontierenText=@MontierenText WHERE TextNr=@TextNr AND Status=@Status"
        objCmdUpdate.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdUpdate.Parameters.Add("@Status", SqlDbType.Int)
        objCmdUpdate.Parameters.Add("@LieferMontierenText", SqlDbType.NVarChar, 100)
        objCmdUpdate.Parameters.Add("@LieferText", SqlDbType.NVarChar, 100)
        objCmdUpdate.Parameters.Add("@MontierenText", SqlDbType.NVarChar, 100)

        objSQL.UpdateCommand = objCmdUpdate

    End Sub
    ''' <summary>
    ''' Init runs during base construction, so any subclass override of Init or GetTabellenName
    ''' executes before that subclass's own constructor body and cannot rely on the subclass's
    ''' fields.
    ''' </summary>
    Sub New(ByVal MyConn As SqlConnection)
        MyBase.New(MyConn)
        Init()
    End Sub
    Friend Overridable Function GetTabellenName() As String
        Return "Auftrag_Weitere_LieferMontierenTexte"
    End Function

End Class
