' Runs SQL text entered by a user against the shared DBConnect connector. Execute first classifies
' the text via CheckSqlStr: SELECT passes directly, everything else needs a Yes in a warning
' dialog, and a refusal returns at once with a cancel message. SELECT results are filled into a
' DataTable. Other commands run through ExecuteNonQuery, while InfoMessageHandler collects server
' info messages into a field that Execute merges into the message text.
Imports Quatero.Basis
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms

Public Class SQLCodeProvider

    ''' <summary>
    ''' Written by InfoMessageHandler, read by Execute after ExecuteNonQuery succeeds or throws.
    ''' </summary>
    Private m_CurrentInfoMsgText As String = ""

    Public Function Execute(strSql As String) As ExecuteResult
        Dim result As New ExecuteResult

        Dim check As CheckSqlResult = CheckSqlStr(strSql)

        If check.IsCheckOK = False Then
            result.IsMeldungsTextWichtig = True
            result.MeldungsText = "Abfrage wurde abgebrochen."
            Return result
        End If

        ' Non-SELECT output is flagged as important; SELECT output is not.
        result.IsMeldungsTextWichtig = Not check.IsSELECT

        Dim cmd As SqlCommand = DBConnect.SqlConnector.CreateSqlCommand
        ' Timeout in seconds comes from DataClient_CommandTimeout, defaulting to 300.
        cmd.CommandTimeout = Vorgaben.VorgabeInt.GetVorgabewert("DataClient_CommandTimeout", 300)
        cmd.CommandText = strSql
        If check.IsSELECT = True Then
            result.DataTableErgebins = New DataTable
            Try
                Dim dataAdapter As New SqlDataAdapter(cmd)
                dataAdapter.Fill(result.DataTableErgebins)
            Catch ex As Exception
                ' On a failed fill the table is discarded, so the caller gets Nothing plus
                ' IsFehlermeldung and the exception text.
                result.DataTableErgebins = Nothing
                result.IsFehlermeldung = True
                result.MeldungsText = ex.Message
            End Try
        Else
            Try
                ' Attached before execution so informational server messages reach the message
                ' text.
                AddHandler cmd.Connection.InfoMessage, AddressOf InfoMessageHandler
                Dim RowsAffected As Integer = cmd.ExecuteNonQuery()
                ' With 3 rows changed, the text ends with "{3} row(s) affected." followed by the
                ' success line.
                result.MeldungsText = m_CurrentInfoMsgText & vbCrLf & vbCrLf & "{" & RowsAffected & "} row(s) affected." & vbCrLf & vbCrLf & "Abfrage erfolgreich."
            Catch ex As Exception
                result.IsFehlermeldung = True
                result.MeldungsText = m_CurrentInfoMsgText & vbCrLf & vbCrLf & ex.Message
            End Try

        End If

        Return result

    End Function

    Private Sub InfoMessageHandler(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs)

        ' Each event replaces the collected text, so only the latest event's errors are kept, one
        ' line per error with its line number.
        m_CurrentInfoMsgText = ""

        If e IsNot Nothing Then
            For Each sErr As System.Data.SqlClient.SqlError In e.Errors
                m_CurrentInfoMsgText &= vbCrLf & "Zeile: " & sErr.LineNumber & "   Meldung: " & sErr.Message
            Next
        End If

    End Sub

    Private Function CheckSqlStr(strSql As String) As CheckSqlResult
        Dim result As New CheckSqlResult

        Dim checkwhat As String = ""
        Dim info As String = ""

        ' Classification is a plain substring search on the upper-cased text, and the first
        ' matching keyword in the order below wins. For example, "SELECT UpdatedAt FROM T"
        ' contains UPDATE and therefore needs confirmation, while text without any keyword falls
        ' into the unknown case.
        Dim strgrossbuchstaben As String = strSql.ToUpper()

        If strgrossbuchstaben.IndexOf("DELETE") <> -1 Then
            checkwhat = "DELETE"
            info = "Der Befehl hat Auswirkungen auf Ihren Datenbestand!"
        ElseIf strgrossbuchstaben.IndexOf("UPDATE") <> -1 Then
            checkwhat = "UPDATE"
            info = "Der Befehl hat Auswirkungen auf Ihren Datenbestand!"
        ElseIf strgrossbuchstaben.IndexOf("INSERT") <> -1 Then
            checkwhat = "INSERT"
            info = "Der Befehl hat Auswirkungen auf Ihren Datenbestand!"
        ElseIf strgrossbuchstaben.IndexOf("DROP") <> -1 Then
            checkwhat = "DROP"
            info = "Der Befehl hat Auswirkungen auf Ihre Datenbankstruktur!"
        ElseIf strgrossbuchstaben.IndexOf("ALTER") <> -1 Then
            checkwhat = "ALTER"
            info = "Der Befehl hat Auswirkungen auf Ihre Datenbankstruktur!"
        ElseIf strgrossbuchstaben.IndexOf("CREATE") <> -1 Then
            checkwhat = "CREATE"
            info = "Der Befehl hat Auswirkungen auf Ihre Datenbankstruktur!"
        ElseIf strgrossbuchstaben.IndexOf("EXEC") <> -1 OrElse strgrossbuchstaben.IndexOf("EXECUTE") <> -1 Then
            checkwhat = "EXECUTE"
            info = "Der Befehl hat unbekannte Auswirkungen!"
        ElseIf strgrossbuchstaben.IndexOf("SELECT") <> -1 Then
            checkwhat = "SELECT"
        Else
            checkwhat = "unbekannten"
            info = "Der Befehl hat unbekannte Auswirkungen!"
        End If

        If checkwhat = "SELECT" Then
            result.IsSELECT = True
            result.IsCheckOK = True
            Return result
        End If

        ' Only an explicit Yes sets IsCheckOK; any other answer leaves it False, so Execute
        ' cancels.
        If EvrovanMsgBox.Show(info + vbCrLf + "Möchen Sie sicher den " + checkwhat + " Befehl ausführen?", EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureCritical, "Ausführen", "Nicht ausführen", "Vorsicht") = EvrovanMsgBoxResult.EvrovanYes Then
            result.IsCheckOK = True
            Return result
        End If

        Return result

    End Function

    ''' <summary>
    ''' DataTableErgebins is non-Nothing only after a successful SELECT.
    ''' </summary>
    Public Class ExecuteResult
        Public Property DataTableErgebins As DataTable = Nothing
        Public Property MeldungsText As String = ""
        Public Property IsFehlermeldung As Boolean = False
        Public Property IsMeldungsTextWichtig As Boolean = False
    End Class

    ''' <summary>
    ''' IsSELECT is True only together with IsCheckOK, since SELECT returns before the dialog.
    ''' </summary>
    Private Class CheckSqlResult
        Public Property IsCheckOK As Boolean = False
        Public Property IsSELECT As Boolean = False
    End Class

End Class
