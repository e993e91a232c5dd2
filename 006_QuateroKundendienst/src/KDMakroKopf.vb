' Creates and removes a macro header together with the records that hang on it: the KD_MakrosKopf
' row, a per-macro table named by KDAusstattungProvider, and rows in KD_MakrosSpalten and
' KD_MakrosZeilen. Every internal step except the insert does nothing while MakroID is not
' positive.
Imports Quatero.Kundendienst.Allgemein

Public Class KDMakroKopf
    Inherits KDMakroKopfBase

    Public Const DEFAULT_ICON As String = "Heizung"

    Public Sub New()
    End Sub

    Public Sub New(nMakroID As Int32)
        MakroID = nMakroID
    End Sub

    Public Sub Anlegen()
        ' Runs first because it may replace MakroID, and the table and default columns must be
        ' created under the final value.
        Me.AnlegenDatensatz()
        Me.StrukturAnlegen()
        Me.DefaultSpaltenZuKopfAnlegen()
    End Sub

    Public Sub Löschen()
        Me.Löschen(True)
    End Sub

    ''' <summary>
    ''' Passing False keeps the per-macro table, while the header, columns and rows are still
    ''' removed.
    ''' </summary>
    Public Sub Löschen(AuchStrukturLöschen As Boolean)
        Me.LöschenDatensatz()
        If AuchStrukturLöschen Then Me.StrukturLöschen()
        Me.SpaltenUndZeilenZuKopfLöschen()
    End Sub

#Region "Intern"

    Private Function AnlegenDatensatz() As Int32
        ' An ID that is not positive, or that already exists, is replaced by a fresh one from the
        ' provider, so an ID given to the constructor is used only when it is free.
        If MakroID <= 0 OrElse KDMakroKopfProvider.CheckMakroIDExists(MakroID) Then
            MakroID = KDMakroKopfProvider.GetNeueMakroID
        End If

        Dim sql As New Basis.Datenbank.SqlShortInsert("KD_MakrosKopf")
        sql.AddFeldWithValue("MakroID", MakroID)
        sql.AddFeldWithValue("Bezeichnung", Basis.Datentypen.UtilString.NZLeft(Bezeichnung, 50))
        sql.Execute()
        Return MakroID
    End Function

    Private Sub StrukturAnlegen()
        If Not MakroID > 0 Then Exit Sub

        Dim Tabelle As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)

        Dim Command As SqlClient.SqlCommand = Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.CreateSqlCommand

        ' Each row is a numbered line (ZeilenNr) for one AnlageID, with a label and four short
        ' text fields; ID is an identity counter but is not the key.
        Command.CommandText = "CREATE TABLE " & Tabelle & "(  " & _
    "[ID] [int] IDENTITY(1,1) NOT NULL,  " & _
    "[AnlageID] [int] NOT NULL,  " & _
    "[ZeilenNr] [smallint] NOT NULL,  " & _
    "[Bezeichnung] [nvarchar](30) NULL,  " & _
    "[Feld1] [nvarchar](10) NULL,  " & _
    "[Feld2] [nvarchar](20) NULL,  [Feld3] [nvarchar](15) NULL,  " & _
    "[Feld4] [nvarchar](15) NULL,  ) "
        Command.ExecuteNonQuery()

        ' The key on (AnlageID, ZeilenNr) rejects a second row with the same line number for the
        ' same AnlageID.
        Command.CommandText = "ALTER TABLE " & Tabelle & " ADD CONSTRAINT " & Tabelle & "_PK PRIMARY KEY (AnlageID, ZeilenNr)"
        Command.ExecuteNonQuery()
    End Sub

    Private Sub DefaultSpaltenZuKopfAnlegen()
        ' Adds columns 1 to 4 in order, all with Breite -1, under this header's MakroID.
        If Not MakroID > 0 Then Exit Sub

        'Spalte 1
        Dim Spalte1 As New KDMakroSpalte
        Spalte1.MakroID = MakroID
        Spalte1.SpaltenNr = 1
        Spalte1.Bezeichnung = "Fabrikat"
        Spalte1.Breite = -1
        Spalte1.Anlegen()

        'Spalte 2
        Dim Spalte2 As New KDMakroSpalte
        Spalte2.MakroID = MakroID
        Spalte2.SpaltenNr = 2
        Spalte2.Bezeichnung = "Typ"
        Spalte2.Breite = -1
        Spalte2.Anlegen()

        'Spalte 3
        Dim Spalte3 As New KDMakroSpalte
        Spalte3.MakroID = MakroID
        Spalte3.SpaltenNr = 3
        Spalte3.Bezeichnung = "Leistung"
        Spalte3.Breite = -1
        Spalte3.Anlegen()

        'Spalte 4
        Dim Spalte4 As New KDMakroSpalte
        Spalte4.MakroID = MakroID
        Spalte4.SpaltenNr = 4
        Spalte4.Bezeichnung = "Bemerkung"
        Spalte4.Breite = -1
        Spalte4.Anlegen()
    End Sub

    Private Sub LöschenDatensatz()
        If Not MakroID > 0 Then Exit Sub

        Dim Command As SqlClient.SqlCommand = Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.CreateSqlCommand

        Command.CommandText = "DELETE FROM KD_MakrosKopf WHERE MakroID=@MakroID"
        Command.Parameters.AddWithValue("@MakroID", MakroID)
        Command.ExecuteNonQuery()
    End Sub

    Private Sub StrukturLöschen()
        If Not MakroID > 0 Then Exit Sub

        Dim Tabelle As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)
        Dim Command As SqlClient.SqlCommand = Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.CreateSqlCommand
        ' If this command throws, Löschen stops with the header row already deleted and the
        ' columns and rows untouched.
        Command.CommandText = "DROP TABLE " & Tabelle
        Command.ExecuteNonQuery()
    End Sub

    Private Sub SpaltenUndZeilenZuKopfLöschen()
        If Not MakroID > 0 Then Exit Sub

        Dim Command As SqlClient.SqlCommand = Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.CreateSqlCommand

        'Spalten
        Command.CommandText = "DELETE FROM KD_MakrosSpalten WHERE MakroID=@MakroID"
        Command.Parameters.AddWithValue("@MakroID", MakroID)
        Command.ExecuteNonQuery()

        'Zeilen
        Command.CommandText = "DELETE FROM KD_MakrosZeilen WHERE MakroID=@MakroID"
        Command.ExecuteNonQuery()
    End Sub

#End Region

End Class
