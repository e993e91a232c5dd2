' Loads order statuses up to 80 with a selection column gewaehlt starting at 0; GetSelectedString
' joins the texts of the selected rows.
Option Compare Text

Public Class clsTMPAuftrag_Statuswahl

    Private objDataTable As DataTable
    Public ReadOnly Property DataTable As DataTable
        Get
            Return objDataTable
        End Get
    End Property

    Public Sub New(Con As SqlClient.SqlConnection, ProgID As String)
        objDataTable = evrovanProjektauftrag.OpenDataset(Con, "SELECT 0 as gewaehlt, StatusNr, StatusText FROM Auftrag_Status WHERE StatusNr<=80").Tables(0)
    End Sub
    Public ReadOnly Property GetSelectedString As String
        Get
            Dim Str As String
            Str = ""
            For Each MyRow As DataRow In DataTable.Rows
                ' DataRow lookup falls back to a case-insensitive column match.
                If MyRow("Gewaehlt") Then
                    Str = Str & MyRow("Statustext") & ", "
                End If
            Next
            If Str <> "" Then
                ' Drops the trailing separator: selecting A and B gives A, B.
                Return Left(Str, Len(Str) - 2)
            Else
                Return ""
            End If

        End Get
    End Property
    Public Overridable Sub PropertyChanged(Name As String)

    End Sub
End Class
