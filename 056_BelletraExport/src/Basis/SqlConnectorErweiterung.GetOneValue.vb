Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Quatero.Basis.Datenbank

Namespace Global.Belletra.Basis
    Partial Public Module SqlConnectorErweiterung
        ''' <summary>The first value of the query; on an error the box is shown when asked and the error rethrown.</summary>
        <Extension()>
        Public Function GetOneValue(con As SqlConnector, selectCommandText As String, ShowErrorMsgBox As Boolean) As Object
            Try
                Return SqlConnect.GetOneValue(selectCommandText)
            Catch ex As Exception
                If ShowErrorMsgBox Then MsgBox("#SqlConnector:GetOneValue# " & vbNewLine & ex.Message & vbNewLine & vbNewLine & selectCommandText, MsgBoxStyle.Critical)
                Throw
            End Try
        End Function
    End Module
End Namespace
