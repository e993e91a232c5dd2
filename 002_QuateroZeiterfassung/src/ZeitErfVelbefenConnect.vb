' Holds one SqlConnection to the Velbefen database, built in the constructor from a fixed
' connection string. GetConnection hands out that single object, so callers open and close it
' themselves. ExportBaustellen writes one fixed test row through the same object.
Imports System.Data.SqlClient

Public Class ZeitErfVelbefenConnect

  Private connectString As String
  Private connection As SqlConnection


  Public Sub New()

    connectString = "Server=203.0.113.10\SQLEXPRESS;Database=db1005;Network=dbmssocn;user id=<user>;pwd=<password>"
    connection = New SqlConnection(connectString)

  End Sub

  Public Function GetConnection() As SqlConnection

    Return connection

  End Function

  Public Function ExportBaustellen() As Boolean

    connection.Open()

    Dim cmd = New SqlCommand
    cmd.Connection = connection
    cmd.CommandText = "INSERT INTO Import_Baustellendaten (VorgangsArt,VorgangsNr,Straße,PLZ,Ort,Projektname) VALUES ('P',1234,'Straße',97070,'Würzburg','test')"

    cmd.ExecuteNonQuery()
    connection.Close()

    Return True

  End Function

End Class
