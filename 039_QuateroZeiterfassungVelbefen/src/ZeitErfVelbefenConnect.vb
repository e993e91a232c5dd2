Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class ZeitErfVelbefenConnect
    ' The customer database of the cloud service; the local setting VelbefenDB_Connect points it at another server.
    Dim connectString As String = Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "VelbefenDB_Connect", "Server=tcp:203.0.113.10\SQLEXPRESS;Database=VELBEFENKUNDB;user id=sa;pwd=<PASSWORD>")
    Dim connection As SqlConnection = New SqlConnection(connectString)
    Dim Login As VelbefenService.Login
    Dim Service As VelbefenService.ServiceSoapClient

    Public Function GetConnection() As SqlConnection
        Try
            Dim tmpVelbefen As New VelbefenMain
            connection = New SqlConnection(IIf(VelbefenMain.ConnString Is Nothing, tmpVelbefen.ConnectionStringAccess, VelbefenMain.ConnString))
        Catch ex As Exception
            EvrovanMsgBox.Show("Es konnte kein ConnectionString ermittelt werden. Bitte überprüfen Sie Ihre Einstellungen.", EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try
        Return connection
    End Function

    Public Function GetStartConnection() As SqlConnection
        Return connection
    End Function

    ''' <summary>
    ''' Liefert die Anzahl der Datensätze
    ''' </summary>
    ''' <param name="Feld">Prüfungsfeld, welches häufig im Count steht, z.B. "*" oder eine ID</param>
    ''' <param name="Tabelle">Datenbanktabelle, dies geprüft werden soll</param>
    ''' <param name="WhereKlausel">OptionaleAufzählung der Filter</param>
    ''' <remarks>Verwenden Sie das Feld "*" für eine allgemeine Anzahl der Datensätze oder ein Feld, nachdem gezält werden soll wie [IDMapArt]</remarks>
    Public Function DCount(Feld As String, Tabelle As String, Optional WhereKlausel As String = "") As Integer
        Dim sSql As String = ""
        Try
            sSql = "SELECT Count([" & Feld & "]) AS Anzahl FROM " & Tabelle
            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(WhereKlausel) Then
                sSql = sSql & " WHERE " & WhereKlausel
            End If
            Dim dt As DataTable = Me.GetData(sSql)
            If dt.Rows.Count > 0 Then
                Return UtilInt.NZ(dt.Rows(0).Item("Anzahl"), 0)
            Else
                Return 0
            End If

        Catch ex As Exception
            MsgBox("#SqlConnector:DCount#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & sSql, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "!!! Achtung !!!")
            Return -1
        End Try
    End Function


    Public Function GetData(ByVal SelecteCommandText As String) As DataTable
        Dim command As New SqlCommand(SelecteCommandText, connection)
        Dim adapter As SqlDataAdapter
        Dim tbl As New DataTable
        Try
            adapter = New SqlDataAdapter(command)
            adapter.Fill(tbl)
        Catch ex As Exception
            ' Sofern es einen Verbindungsfehler gibt, erfolgt genau ein weiterer Versuch,
            ' denn es kann sein, dass die Connection veraltet ist.
            If TypeOf ex Is InvalidOperationException Then
                command.Connection = GetConnection()
                adapter = New SqlDataAdapter(command)
                adapter.Fill(tbl)
                Return tbl
            End If
            Dim cmdparams As String = ""
            Dim para As SqlClient.SqlParameter
            For Each para In command.Parameters
                cmdparams &= para.ParameterName & "=" & para.Value & ";"
            Next
            MsgBox("#SqlConnect:GetData#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & command.CommandText & vbNewLine & "Parameters: " & cmdparams, _
                   MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
                   "Quatero Meldung")
            Throw ex
        End Try
        Return tbl
    End Function

End Class
