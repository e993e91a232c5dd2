' Declares members for naming a table, adding field/value pairs and executing a command.
Imports System.Data.SqlClient

Public Interface ISqlShortCommand
    Sub AddFeldWithValue(FeldName As String, Value As Object)
    Sub Execute()
    Property TableName() As String
End Interface
