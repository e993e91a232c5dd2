' Fills a typed account table from dbo.Konto with one fixed query over a connection built per
' adapter from the DBConnect setting; GetData runs Fill on a fresh table and returns it.
Namespace Global.Quatero.Basis.DataSets.tblKontoTableAdapters
    ''' <summary>
    ''' Reads the ledger accounts (table Konto) into tblKonto.KontoDataTable.
    ''' </summary>
    Partial Public Class KontoTableAdapter
        Inherits System.ComponentModel.Component

        Private Const SelectText As String = "SELECT ID, Konto, Bezeichnung FROM dbo.Konto"

        ''' <summary>
        ''' The connection string is read once, when the adapter is created, so later changes to the
        ''' setting do not reach this instance.
        ''' </summary>
        Public Property Connection As System.Data.SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(Global.Quatero.Basis.DataSets.My.MySettings.Default.DBConnect)
        Public Property ClearBeforeFill As Boolean = True

        Public Overridable Function Fill(ByVal dataTable As tblKonto.KontoDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using da As New System.Data.SqlClient.SqlDataAdapter(SelectText, Connection)
                ' Returns the count of rows added or refreshed; SqlDataAdapter opens a closed
                ' connection for the fill and closes it again.
                Return da.Fill(dataTable)
            End Using
        End Function

        Public Overridable Function GetData() As tblKonto.KontoDataTable
            Dim dataTable As New tblKonto.KontoDataTable
            Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace
