' Links every file of an address's document folder to one address. Files already in Dokumente get
' their Dokumente_Adressen row at once, each on its own connection. Files not yet filed are
' gathered into a single Buchen that carries the address, and that Buchen is filed at the end. A
' file counts as filed when its path matches a stored path, either as written or in its $Daten$
' form.
Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis.Datenbank

Namespace Daten

    ''' <summary>
    ''' Brings the filing of an address up to date after its number changed (Adresse.NummerÄndern):
    ''' every file of the address's document folder is linked to the address under that number; a
    ''' file not yet filed becomes a document of the program part Adressen.
    ''' </summary>
    Public Class Verarbeitung

        ''' <summary>
        ''' Customer folders are linked with address group 1.
        ''' </summary>
        Public Sub KundenReorgStarten(ByVal Pfad As String, ByVal Nummer As Integer)
            ReorgStarten(Pfad, 1, Nummer)
        End Sub

        ''' <summary>
        ''' Personnel folders are linked with address group 4.
        ''' </summary>
        Public Sub PersonalReorgStarten(ByVal Pfad As String, ByVal Nummer As Integer)
            ReorgStarten(Pfad, 4, Nummer)
        End Sub

        ''' <summary>
        ''' An empty path or a missing folder returns without touching the database. Only files
        ''' directly in the folder are read; subfolders are not searched.
        ''' </summary>
        Private Sub ReorgStarten(ByVal Pfad As String, ByVal Gruppe As Integer, ByVal Nummer As Integer)
            If String.IsNullOrEmpty(Pfad) OrElse Not Directory.Exists(Pfad) Then Return
            ' The address is added once, and EinzelneDokumenteBuchen later links it to every new
            ' document in colDokumente.
            Dim Neu As New Sätze.Buchen
            Neu.colAdressen.Add(New Sätze.Dokumente_Adressen With {.AdressGrp = Gruppe, .AdressNr = Nummer})
            For Each Datei In Directory.GetFiles(Pfad)
                ' Stored paths may hold the plain path or the $Daten$ form, so the query checks
                ' both.
                Dim cmd As New SqlCommand("SELECT ID FROM Dokumente WHERE PfadMitDatei=@Pfad OR PfadMitDatei=@DollarPfad")
                cmd.Parameters.AddWithValue("@Pfad", Datei)
                cmd.Parameters.AddWithValue("@DollarPfad", Tools.SetPfad_ToDollarDaten(Datei))
                Dim dt As DataTable = SqlConnect.GetData(cmd)
                If dt.Rows.Count = 0 Then
                    Neu.colDokumente.Add(New Sätze.Dokumente_Verarbeiten With {.Programmteil = Sätze.Dokumente.Programmteile.Adressen, .PfadMitDatei = Datei})
                Else
                    ' This link is written on its own connection, outside any transaction, so it
                    ' is saved before the new documents are filed. IF NOT EXISTS lets a second run
                    ' over the same folder add nothing. The literal AdressTyp 1 is
                    ' AdressTypen.Kunde.
                    Using con As SqlConnection = SqlConnect.GetSqlConNeu
                        Dim Link As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM Dokumente_Adressen WHERE DokumentID=@ID AND AdressGrp=@Grp AND AdressNr=@Nr) " &
                                                   "INSERT INTO Dokumente_Adressen (DokumentID, AdressGrp, AdressNr, AdressTyp) VALUES (@ID, @Grp, @Nr, 1)", con)
                        ' If several rows match the path, only the first row's ID is linked.
                        Link.Parameters.AddWithValue("@ID", CInt(dt.Rows(0)("ID")))
                        Link.Parameters.AddWithValue("@Grp", Gruppe)
                        Link.Parameters.AddWithValue("@Nr", Nummer)
                        Link.ExecuteNonQuery()
                    End Using
                End If
            Next
            ' An empty ZielVerzeichnis files each new file where it lies, without copying it.
            ' Nothing is filed when every file was already known.
            If Neu.colDokumente.Count > 0 Then Neu.EinzelneDokumenteBuchen("")
        End Sub

    End Class

End Namespace
