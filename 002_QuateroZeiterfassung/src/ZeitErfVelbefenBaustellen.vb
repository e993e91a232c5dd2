' Collects construction-site records and sends them to the Import_Baustellendaten table of a
' separate database in one statement. The connection comes from a ZeitErfVelbefenConnect instance
' owned by the collection; it is opened before the insert and closed after it.
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Public Class ZeitErfVelbefenBaustellenCollection
  Inherits Collection(Of ZeitErfVelbefenBaustellenDaten)

  Private VelbefenConnection As New ZeitErfVelbefenConnect

  ''' <summary>
  ''' Daten ins Velbefen Programm übertragen.
  ''' </summary>
  Public Function ExportBaustellenDaten() As Boolean

    ' This is the same SqlConnection object that the connect instance holds, so opening and
    ' closing it here changes that object's state.
    Dim VelbefenCon As SqlClient.SqlConnection = VelbefenConnection.GetConnection

    Dim Sql As String = "INSERT INTO Import_Baustellendaten (VorgangsArt,VorgangsNr,Straße,PLZ,Ort,Projektname,RechAdr) VALUES "

    ' Trenner is empty for the first item and a comma afterwards, so the items form a
    ' comma-separated list of VALUES tuples. Apostrophes in every field are doubled before
    ' quoting.
    Dim Trenner As String = ""
    For Each Item As ZeitErfVelbefenBaustellenDaten In Me.Items
      Sql += Trenner & "('" & Replace(Item.VorgangsArt, "'", "''") & "','" & Replace(Item.VorgangsNr, "'", "''") & "','" & Replace(Item.Straße, "'", "''") & "','" & Replace(Item.PLZ, "'", "''") & "','" & Replace(Item.Ort, "'", "''") & "','" & Replace(Item.Projektname, "'", "''") & "','" & Replace(Item.RechAdr, "'", "''") & "')"
      Trenner = ","
    Next

    VelbefenCon.Open()

    Dim cmd = New SqlCommand
    cmd.Connection = VelbefenCon
    cmd.CommandText = Sql

    cmd.ExecuteNonQuery()

    VelbefenCon.Close()

    Return True

  End Function

End Class

Public Class ZeitErfVelbefenBaustellenDaten
  Public Property VorgangsArt As String
  Public Property VorgangsNr As String
  Public Property Straße As String
  Public Property PLZ As String
  Public Property Ort As String
  Public Property Projektname As String
  Public Property RechAdr As String

End Class
