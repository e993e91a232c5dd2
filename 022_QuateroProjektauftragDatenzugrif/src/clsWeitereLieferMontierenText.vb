''' <summary>
''' Reads and writes three text columns per key of TextNr and Status in the table named by
''' GetTabellenName. The constructor calls Init, which builds parameterized commands on the base
''' class's objCon and attaches them to the adapter objSQL. The public methods reuse those commands
''' and only set parameter values. SetLieferMontierenText first calls GetLieferMontierenText to
''' decide between update and insert.
''' </summary>
Public Class clsWeitereLieferMontierenText
    Inherits clsBaseSQLAssembly

    Private objCmdLoad As System.Data.SqlClient.SqlCommand
    Private objCmdInsert As System.Data.SqlClient.SqlCommand
    Private objCmdDelete As System.Data.SqlClient.SqlCommand
    Private objCmdUpdate As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Status goes into the Get method's Short parameter, so a value outside the Short range throws
    ''' before any write. An update error propagates, while an insert error is caught and reported
    ''' as False.
    ''' </summary>
    Public Function SetLieferMontierenText(strKey As String, Status As Integer, LieferMontieren As String, NurLiefern As String, NurMontieren As String) As Boolean
        Dim objDts As New DataSet(GetTabellenName)
        Dim Text As String = ""
        Dim NurMont As String = ""
        Dim NurLief As String = ""


        'Erstmal Anlegen oder aktualisieren??
        'Daher erstmal Suchen
        If GetLieferMontierenText(strKey, Status, Text, NurLief, NurMont) Then
            objCmdUpdate.Parameters("@TextNr").Value = strKey
            objCmdUpdate.Parameters("@Status").Value = Status

            objCmdUpdate.Parameters("@Status").Value = Status
            ' Each text is cut to 100 characters to match the NVarChar(100) parameters.
            objCmdUpdate.Parameters("@LieferMontierenText").Value = Left(LieferMontieren, 100)
            objCmdUpdate.Parameters("@LieferText").Value = Left(NurLiefern, 100)
            objCmdUpdate.Parameters("@MontierenText").Value = Left(NurMontieren, 100)

            objCmdUpdate.ExecuteNonQuery()
            Return True
        Else
            Try
                objCmdInsert.Parameters("@TextNr").Value = strKey
                objCmdInsert.Parameters("@Status").Value = Status

                objCmdInsert.Parameters("@Status").Value = Status
                objCmdInsert.Parameters("@LieferMontierenText").Value = Left(LieferMontieren, 100)
                objCmdInsert.Parameters("@LieferText").Value = Left(NurLiefern, 100)
                objCmdInsert.Parameters("@MontierenText").Value = Left(NurMontieren, 100)

                objCmdInsert.ExecuteNonQuery()

                Return True
            Catch
                Return False
            End Try
        End If
    End Function


    ''' <summary>
    ''' Fills a new DataSet on every call; with a row found, the first row's texts go into the ByRef
    ''' arguments, and DBNull becomes an empty string through ToString. With no row the arguments
    ''' stay unchanged and the result is False.
    ''' </summary>
    Public Function GetLieferMontierenText(strKey As String, Status As Short, ByRef LieferMontieren As String, ByRef NurLiefern As String, ByRef NurMontieren As String) As Boolean
        Dim objDts As New DataSet(GetTabellenName)

        objSQL.SelectCommand.Parameters("@TextNr").Value = strKey
        objSQL.SelectCommand.Parameters("@Status").Value = Status

        objSQL.Fill(objDts)

        If objDts.Tables(0).Rows.Count > 0 Then
            With objDts.Tables(0).Rows(0)
                LieferMontieren = .Item("LieferMontierenText").ToString
                NurLiefern = .Item("LieferText").ToString
                NurMontieren = .Item("MontierenText").ToString

            End With
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Must run before either public method, which only set values on these commands; the
    ''' constructor ensures this. TextNr is declared with length 5.
    ''' </summary>
    Overridable Sub Init()
        objSQL = New SqlClient.SqlDataAdapter
        objCmdLoad = New SqlClient.SqlCommand
        objCmdLoad.Connection = objCon
        objCmdLoad.CommandText = "SELECT * FROM " & GetTabellenName() & " WHERE TextNr=@TextNr AND Status=@Status"
        objCmdLoad.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdLoad.Parameters.Add("@Status", SqlDbType.Int)
        objSQL.SelectCommand = objCmdLoad

        '=======================================
        objCmdInsert = New SqlClient.SqlCommand
        objCmdInsert.Connection = objCon
        objCmdInsert.CommandText = "INSERT INTO " & GetTabellenName() & "(TextNr,Status,LieferMontierenText,LieferText,MontierenText) VALUES(@TextNr,@Status,@LieferMontierenText,@LieferText,@MontierenText)"

        objCmdInsert.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdInsert.Parameters.Add("@Status", SqlDbType.Int)
        objCmdInsert.Parameters.Add("@LieferMontierenText", SqlDbType.NVarChar, 100)
        objCmdInsert.Parameters.Add("@LieferText", SqlDbType.NVarChar, 100)
        objCmdInsert.Parameters.Add("@MontierenText", SqlDbType.NVarChar, 100)

        objSQL.InsertCommand = objCmdInsert
        '=======================================
        objCmdDelete = New SqlClient.SqlCommand
        objCmdDelete.Connection = objCon
        objCmdDelete.CommandText = "DELETE FROM " & GetTabellenName() & " WHERE TextNr=@TextNr AND Status=@Status"
        objCmdDelete.Parameters.Add("@TextNr", SqlDbType.NVarChar, 5)
        objCmdDelete.Parameters.Add("@Status", SqlDbType.Int)
        objSQL.DeleteCommand = objCmdDelete
        '=======================================
        objCmdUpdate = New SqlClient.SqlCommand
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
    ''' Init and GetTabellenName are overridable and called from here, so a subclass override runs
    ''' before that subclass's field initializers and constructor body.
    ''' </summary>
    Sub New(MyConn As SqlClient.SqlConnection)
        MyBase.New(MyConn)
        Init()
    End Sub

    ''' <summary>
    ''' Every command Init builds uses this name, so an override switches all of them to another
    ''' table with the same columns.
    ''' </summary>
    Friend Overridable Function GetTabellenName() As String
        Return "Auftrag_Weitere_LieferMontierenTexte"

    End Function

End Class
