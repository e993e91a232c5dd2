' Writes timestamped entries to a text file and records cash-drawer openings in a database table,
' falling back to the file when the database insert cannot be made. Write swallows every error, so
' callers never see a file failure. SchubladeLoggen uses the shared connection and returns whether
' the row was inserted.
Imports System.IO
Public Class Log

    Public Shared Sub Write(LogFile As String, Content As String, Mode As FileMode)
        ' An empty path selects a default file in a Kasse\Logs folder under the data path, and the
        ' folder is created if it is missing.
        If LogFile.Equals(String.Empty) Then
            LogFile = Path.Combine(Quatero.Basis.App.ProgPfad.DatenPfad, "Kasse", "Logs")
            If Not Directory.Exists(LogFile) Then
                Directory.CreateDirectory(LogFile)
            End If
            LogFile = Path.Combine(LogFile, "SchubladeLog.txt")
        End If


        Dim objFS As Stream = Nothing
        Dim objSW As StreamWriter = Nothing


        Try
            ' Nothing is written when the folder is missing or the content is empty.
            If Directory.Exists(Path.GetDirectoryName(LogFile)) And Not Content = "" Then


                ' Any mode other than Append starts from scratch by deleting the old file.
                If Not Mode = FileMode.Append Then
                    If File.Exists(LogFile) Then
                        File.Delete(LogFile)
                    End If
                End If


                objFS = New FileStream(LogFile, Mode)

                objSW = New StreamWriter(objFS)
                ' WriteLine adds its own line break after the two vbNewLine, so entries are
                ' separated by blank lines.
                objSW.WriteLine(Date.Now.ToString & " - " & Content & vbNewLine & vbNewLine)
            End If
        Catch ex As Exception
        Finally
            ' Each close has its own guard, because either object is Nothing when nothing was
            ' written. Closing the writer first flushes its buffered text.
            Try
                objSW.Close()
            Catch ex As Exception
            End Try
            Try
                objFS.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Public Shared Function SchubladeLoggen(Reason As CashDrawer.CashOpenReason, LogFilePath As String) As Boolean
        Try
            ' Without a connection string, the method returns False and nothing is written to the
            ' file.
            If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Quatero.Basis.Datenbank.SQLConnect.ConnectionString) Then Return False

            With Basis.ObjectHandler.Ressources
                If .SQLConnection IsNot Nothing Then
                    If .SQLConnection.Connection IsNot Nothing AndAlso
                        .SQLConnection.Connection.State = ConnectionState.Open Then
                        Try
                            Dim cmd = .SQLConnection.Connection.CreateCommand
                            cmd.CommandText = "INSERT INTO Kasse_Schublade_Log(Datum,Reason) VALUES(@Datum,@Reason)"
                            cmd.Parameters.Add("@Datum", SqlDbType.DateTime).Value = Date.Now
                            ' The reason is stored as TinyInt, so its numeric value must fit in 0
                            ' to 255.
                            cmd.Parameters.Add("@Reason", SqlDbType.TinyInt).Value = Reason
                            cmd.ExecuteNonQuery()
                            Return True
                        Catch ex As Exception
                            ' Every failure path writes to LogFilePath, and an empty path falls
                            ' back to the default file.
                            Write(LogFilePath, "LOG Kassenschublade konnte nicht geschrieben werden", FileMode.Append)
                            Return False
                        End Try

                    Else
                        Write(LogFilePath, "LOG Kassenschublade konnte nicht geschrieben werden. Keine Verbindung", FileMode.Append)
                        Return False
                    End If
                Else
                    Write(LogFilePath, "LOG Kassenschublade konnte nicht geschrieben werden. Keine Verbindung", FileMode.Append)
                    Return False
                End If
            End With

        Catch ex As Exception
            Write(LogFilePath, "LOG Kassenschublade konnte nicht geschrieben werden", FileMode.Append)
            Return False
        End Try
    End Function
End Class
