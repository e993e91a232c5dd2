' Maps one row of the KD_Positionen_Kopf table, keyed by PositionsKopfID, onto public properties
' and back. Nachlesen fills the properties from the stored row, and Anlegen inserts the current
' property values, first generating an ID if none is set. Löschen, BemerkungEinmaligLöschen and
' Exists act on the row by ID and skip the database when the ID is zero or negative. The ID must
' therefore come from the constructor or from Anlegen before those calls can do anything.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient

Public Class KDPositionsKopf
    Public Property PositionsKopfID As Int32
    Public Property Bezeichnung As String
    ''' <summary>
    ''' 1 January 1900 stands for "no date"; Nachlesen and Anlegen use the same value as their
    ''' fallback.
    ''' </summary>
    Public Property Abschlußdatum As Date = DateSerial(1900, 1, 1)
    Public Property Enddatum As Date = DateSerial(1900, 1, 1)
    Public Property Vorher_anrufen As Boolean
    Public Property Bemerkung As String
    Public Property VorNummer As String
    Public Property SchlussNummer As String
    Public Property ZahlNummer As String
    ''' <summary>
    ''' A new object starts with 1 here, while Nachlesen replaces it with the stored value.
    ''' </summary>
    Public Property Rech_AdrArt As Byte = 1
    Public Property Rech_AdrGrp As Byte
    Public Property Rech_AdrNummer As Int32
    Public Property Post_AdrArt As Byte
    Public Property Post_AdrGrp As Byte
    Public Property Post_AdrNummer As Int32
    Public Property VertretenDurch As String
    Public Property MonteurNummer As Int32

    Public Sub New()

    End Sub

    Public Sub New(ByVal nPositionsKopfID As Int32)
        PositionsKopfID = nPositionsKopfID
    End Sub

    ''' <summary>
    ''' Only the first returned row is read. If no row matches, every property keeps its current
    ''' value. Unlike the other methods, this one has no guard against an ID of zero or below.
    ''' </summary>
    Public Sub Nachlesen()

        Dim dt As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM KD_Positionen_Kopf WHERE PositionsKopfID=" & PositionsKopfID)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Bezeichnung = UtilString.NZ(dt.Rows(0)("Bezeichnung"))
            Abschlußdatum = UtilDate.NZ(dt.Rows(0)("Abschlußdatum"), DateSerial(1900, 1, 1))
            Enddatum = UtilDate.NZ(dt.Rows(0)("Enddatum"), DateSerial(1900, 1, 1))
            Vorher_anrufen = UtilBool.NZ(dt.Rows(0)("Vorher_anrufen"))
            Bemerkung = UtilString.NZ(dt.Rows(0)("Bemerkung"))
            VorNummer = UtilString.NZ(dt.Rows(0)("VorNummer"))
            SchlussNummer = UtilString.NZ(dt.Rows(0)("SchlussNummer"))
            ZahlNummer = UtilString.NZ(dt.Rows(0)("ZahlNummer"))
            Rech_AdrArt = UtilByte.NZ(dt.Rows(0)("Rech_AdrArt"))
            Rech_AdrGrp = UtilByte.NZ(dt.Rows(0)("Rech_AdrGrp"))
            Rech_AdrNummer = UtilInt.NZ(dt.Rows(0)("Rech_AdrNummer"))
            Post_AdrArt = UtilByte.NZ(dt.Rows(0)("Post_AdrArt"))
            Post_AdrGrp = UtilByte.NZ(dt.Rows(0)("Post_AdrGrp"))
            Post_AdrNummer = UtilInt.NZ(dt.Rows(0)("Post_AdrNummer"))
            VertretenDurch = UtilString.NZ(dt.Rows(0)("VertretenDurch"))
            ' A null column gives -1 here rather than the default of 0. Anlegen does not write
            ' this column.
            MonteurNummer = UtilInt.NZ(dt.Rows(0)("MonteurNummer"), -1)
        End If

    End Sub

    ''' <summary>
    ''' Returns the ID actually written, which is newly generated when none was set before the call.
    ''' </summary>
    Public Function Anlegen() As Int32
        Dim cSQL As New SqlShortInsert("KD_Positionen_Kopf")
        ' The generated ID is also kept on the object, so later Löschen or Exists calls target the
        ' new row.
        If PositionsKopfID <= 0 Then PositionsKopfID = GetNeuePositionsKopfID()
        cSQL.AddFeldWithValue("PositionsKopfID", PositionsKopfID)
        cSQL.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Bezeichnung, 50))
        cSQL.AddFeldWithValue("Abschlußdatum", UtilDate.NZ(Abschlußdatum, DateSerial(1900, 1, 1)))
        cSQL.AddFeldWithValue("Enddatum", UtilDate.NZ(Enddatum, DateSerial(1900, 1, 1)))
        cSQL.AddFeldWithValue("Vorher_anrufen", Vorher_anrufen)
        cSQL.AddFeldWithValue("Bemerkung", UtilString.NZ(Bemerkung))
        cSQL.AddFeldWithValue("VorNummer", UtilString.NZLeft(VorNummer, 5))
        cSQL.AddFeldWithValue("SchlussNummer", UtilString.NZLeft(SchlussNummer, 5))
        cSQL.AddFeldWithValue("ZahlNummer", UtilString.NZLeft(ZahlNummer, 5))
        cSQL.AddFeldWithValue("Rech_AdrArt", UtilByte.NZ(Rech_AdrArt))
        cSQL.AddFeldWithValue("Rech_AdrGrp", UtilByte.NZ(Rech_AdrGrp))
        cSQL.AddFeldWithValue("Rech_AdrNummer", UtilInt.NZ(Rech_AdrNummer))
        cSQL.AddFeldWithValue("Post_AdrArt", UtilByte.NZ(Post_AdrArt))
        cSQL.AddFeldWithValue("Post_AdrGrp", UtilByte.NZ(Post_AdrGrp))
        cSQL.AddFeldWithValue("Post_AdrNummer", UtilInt.NZ(Post_AdrNummer))
        cSQL.AddFeldWithValue("VertretenDurch", UtilString.NZLeft(VertretenDurch, 250))
        cSQL.Execute()
        Return PositionsKopfID
    End Function

    Public Sub BemerkungEinmaligLöschen()

        If PositionsKopfID <= 0 Then Exit Sub

        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        ' BemerkungEinmalig has no property on this class, so the object in memory is unchanged by
        ' this update.
        cmd.CommandText = "UPDATE KD_Positionen_Kopf SET BemerkungEinmalig=NULL WHERE PositionsKopfID=@PositionsKopfID"
        cmd.Parameters.AddWithValue("@PositionsKopfID", PositionsKopfID)
        cmd.ExecuteNonQuery()

    End Sub

    Private Function GetNeuePositionsKopfID() As Int32
        ' Takes the highest stored PositionsKopfID across the whole table and adds one. For
        ' example, if the highest is 41, the new ID is 42.
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("PositionsKopfID", "KD_Positionen_Kopf", "")) + 1
    End Function

    Public Sub Löschen()

        If PositionsKopfID <= 0 Then Exit Sub

        Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "DELETE FROM KD_Positionen_Kopf WHERE PositionsKopfID=@PositionsKopfID"
        cmd.Parameters.AddWithValue("@PositionsKopfID", PositionsKopfID)
        cmd.ExecuteNonQuery()

    End Sub

    Public Function Exists() As Boolean
        If PositionsKopfID <= 0 Then Return False
        ' Counts rows with this ID instead of loading them. Any count above zero means the row
        ' exists.
        Return KDConnect.SqlConnector.DCount("PositionsKopfID", "KD_Positionen_Kopf", "PositionsKopfID=" & PositionsKopfID) > 0
    End Function

    ''' <summary>
    ''' Builds a temporary instance so that the same ID guard and count query apply.
    ''' </summary>
    Public Shared Function Exists(ByVal nPositionsKopfID As Int32) As Boolean
        Dim cPos As New KDPositionsKopf(nPositionsKopfID)
        Return cPos.Exists()
    End Function

End Class
