' Opens the time-tracking windows and manages session temp tables through one shared SqlConnector.
' The first form becomes the root of a new FormManager, and later forms are shown inside it. When
' the manager's message loop ends, the field is reset so the next form starts a new manager. Each
' temp-table helper builds one T-SQL batch that checks tempdb for the name, then creates, drops or
' truncates the table.
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung.ZeitErfMain
Imports Quatero.Zeiterfassung.MobileZeiten
Imports Quatero.Basis.Datenbank

Public Class ZeitErfConnect
    Public Shared Property SqlConnector As New SqlConnector
    Private Shared WithEvents frmManagerZeitErfMain As FormManager

#Region "Objekte anlegen"
    Private Shared Sub OpenZeitErfMainForm(ByVal frm As Form)
        'Die Leere Form abbrechen
        If frm Is Nothing Then Return

        'Der FormManager noch leer?
        If frmManagerZeitErfMain Is Nothing Then
            frmManagerZeitErfMain = New FormManager(frm)
        Else
            'Hat jetzt einen Inhalt, weitere Form in die leere Form laden.
            frmManagerZeitErfMain.ShowForm(frm)
        End If

    End Sub
    ''' <summary>
    ''' Clearing the field here makes a later OpenZeitErfMainForm build a new manager instead of
    ''' reusing one whose loop has ended.
    ''' </summary>
    Private Shared Sub frmManagerZeitErfMain_MessageLoopExit() Handles frmManagerZeitErfMain.MessageLoopExit
        frmManagerZeitErfMain = Nothing
    End Sub
    Public Shared Sub OpenZeiterf(ByVal lizenz_Anz)

        OpenZeitErfMainForm(CreateZeiterfMain(lizenz_Anz))

    End Sub

    Public Shared Sub OpenMobileZeiten()

        CreateMobileZeiten()

    End Sub

#End Region

#Region "Temptabellen Funktionen"

    Public Shared Sub CreateTempTable(ByVal TableName As String, ByVal Parameters As Dictionary(Of String, String))
        Try
            Dim sqlcmd = SqlConnector.CreateSqlCommand
            ' The trailing % is needed because SQL Server stores local temp table names in tempdb
            ' padded and suffixed. Quotes are doubled for the literal, and brackets for the
            ' identifier.
            sqlcmd.CommandText = "IF NOT EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & Replace(TableName, "'", "''") & "%' AND type='U') " &
                                 "BEGIN " &
                                     "     CREATE TABLE [#" & Replace(TableName, "]", "]]") & "](ID int NOT NULL IDENTITY(1,1) Primary Key"
            ' Each key becomes a column name and its value the type text, after ID. For example,
            ' "Zeit" with {"Datum","date"} yields CREATE TABLE [#Zeit](ID ... Primary Key, Datum
            ' date)END.
            For Each param In Parameters
                sqlcmd.CommandText &= ", " & param.Key & " " & param.Value
            Next
            sqlcmd.CommandText &= ")END "
            sqlcmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub DropTempTable(ByVal TableName As String)
        Try
            Dim sqlcmd = SqlConnector.CreateSqlCommand
            sqlcmd.CommandText = "IF EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & Replace(TableName, "'", "''") & "%' AND type = 'U') " &
                                 "BEGIN " &
                                    "     DROP TABLE [#" & Replace(TableName, "]", "]]") & "] " &
                                 "END "
            sqlcmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub ClearTempTable(ByVal TableName As String)
        Try
            Dim sqlcmd = SqlConnector.CreateSqlCommand
            sqlcmd.CommandText = "IF EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & Replace(TableName, "'", "''") & "%' AND type = 'U') " &
                                 "BEGIN " &
                                    "     TRUNCATE TABLE [#" & Replace(TableName, "]", "]]") & "]" &
                                 "End "
            sqlcmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
