Option Strict On
Imports System.Data
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Enthälte alle Details zu einem KDVertrag
''' </summary>
Public Class KDVertrag

#Region "Properties"

    ''' <summary>
    ''' ID der KDVertrag
    ''' </summary>
    ''' <returns>ID der KDVertrag</returns>
    Public Property VertragsID() As Integer

    ''' <summary>
    ''' Bezeichnung des Vertrags
    ''' </summary>
    ''' <returns>Bezeichnung des Vertrags</returns>
    Public Property Bezeichnung() As String

    ''' <summary>
    ''' Abschlussdatum des Vertrag
    ''' </summary>
    ''' <returns>Abschlussdatum des Vertrag</returns>
    Public Property Abschlußdatum() As Date = #1/2/1900#

    ''' <summary>
    ''' Endatum des Vertrag
    ''' </summary>
    ''' <returns>Endatum des Vertrag</returns>
    Public Property Enddatum() As Date = #1/2/1900#

    ''' <summary>
    ''' Vorher anrufen
    ''' </summary>
    ''' <returns>Vorher anrufen</returns>
    Public Property Vorher_anrufen() As Boolean

    ''' <summary>
    ''' Bemerkung
    ''' </summary>
    ''' <returns>Bemerkung</returns>
    Public Property Bemerkung() As String

    ''' <summary>
    ''' Dateiname des Worddokuments
    ''' </summary>
    ''' <returns>Dateiname des Worddokuments</returns>
    Public Property WordDokument() As String

#End Region 'Properties


#Region "Konstruktoren"

    ''' <summary>
    ''' Erzeugt eine leere KDVertragInstanz 
    ''' </summary>
    Public Sub New()
        ' Ohne Implementierung

    End Sub

    ''' <summary>
    ''' Erzeugt eine neue KDVertragInstanz mit der angegebenen VertragsID
    ''' </summary>
    ''' <param name="nVertragsID">Die ID des Vertrags</param>
    Public Sub New(ByVal nVertragsID As Integer)
        VertragsID = nVertragsID
    End Sub

#End Region 'Konstruktoren

#Region "Methoden"

    ''' <summary>
    ''' Lade einen Datensatz
    ''' </summary>
    Public Sub Nachlesen()
        ' Unlike KDAnlage.Nachlesen, there is no check on VertragsID. With no matching row,
        ' the properties keep their current values.
        Dim tbl As System.Data.DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM KD_Vertraege WHERE VertragsID=" & VertragsID)


        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            Bezeichnung = UtilString.NZ(tbl.Rows(0)("Bezeichnung"))
            ' In this class #1/2/1900# stands for "no date". It is the property default, the
            ' read fallback for NULL, and the value Anlegen turns back into NULL.
            Abschlußdatum = UtilDate.NZ(tbl.Rows(0)("Abschlußdatum"), #1/2/1900#)
            Enddatum = UtilDate.NZ(tbl.Rows(0)("Enddatum"), #1/2/1900#)
            Vorher_anrufen = UtilBool.NZ(tbl.Rows(0)("Vorher_anrufen"))
            Bemerkung = UtilString.NZ(tbl.Rows(0)("Bemerkung"))
            WordDokument = UtilString.NZ(tbl.Rows(0)("WordDokument"))
        End If
    End Sub

    ''' <summary>
    ''' Einfügender Daten in die Datenbank (es wird die entsprechende Connection aus den QuateRo-Vorgaben gezogen)
    ''' </summary>
    ''' <returns>neue VertragsID</returns>
    Public Function Anlegen() As Integer
        Dim sqlInsert As New SqlShortInsert("KD_Vertraege")

        ' A VertragsID set before the call is kept. Only 0 or a negative ID is replaced.
        If VertragsID <= 0 Then VertragsID = GetNeueVertragsID()
        sqlInsert.AddFeldWithValue("VertragsID", VertragsID)
        sqlInsert.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Bezeichnung, 50))

        ' A date equal to the marker is stored as NULL. Reading it back gives the marker
        ' again, so an empty date survives a round trip. Example: a contract without Enddatum
        ' is inserted with Enddatum NULL.
        If UtilDate.NZ(Abschlußdatum, #1/2/1900#) = #1/2/1900# Then
            sqlInsert.AddFeldWithValue("Abschlußdatum", DBNull.Value)
        Else
            sqlInsert.AddFeldWithValue("Abschlußdatum", Abschlußdatum)
        End If

        If UtilDate.NZ(Enddatum, #1/2/1900#) = #1/2/1900# Then
            sqlInsert.AddFeldWithValue("Enddatum", DBNull.Value)
        Else
            sqlInsert.AddFeldWithValue("Enddatum", Enddatum)
        End If

        sqlInsert.AddFeldWithValue("Vorher_anrufen", Vorher_anrufen)
        ' Bemerkung is stored without a length limit, unlike Bezeichnung at 50 and
        ' WordDokument at 80.
        sqlInsert.AddFeldWithValue("Bemerkung", UtilString.NZ(Bemerkung))
        sqlInsert.AddFeldWithValue("WordDokument", UtilString.NZLeft(WordDokument, 80))

        sqlInsert.Execute()
        Return VertragsID
    End Function

    ''' <summary>
    ''' Bestimmt eine VertragsID 
    ''' </summary>
    ''' <returns>aktueller hoechster Key + 1</returns>
    Private Function GetNeueVertragsID() As Integer
        ' Example: a highest VertragsID of 17 gives 18. This is read separately from the
        ' insert.
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("VertragsID", "KD_Vertraege", "")) + 1
    End Function

    ''' <summary>
    ''' Löschen des Datensatz
    ''' </summary>
    Public Sub Löschen()
        If VertragsID <= 0 Then Exit Sub

        Dim aSqlCommand As SqlClient.SqlCommand
        aSqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        aSqlCommand.CommandText = "DELETE FROM KD_Vertraege WHERE VertragsID=@VertragsID"
        aSqlCommand.Parameters.AddWithValue("@VertragsID", VertragsID)
        aSqlCommand.ExecuteNonQuery()
    End Sub



#End Region 'Methoden

End Class

''' <summary>
''' Stellt allgemeingue Funktionen zur Arbeitzt mit KDVertrag zur Verfügung
''' </summary>
Public Class KDVertragProvider

    ''' <summary>
    ''' Prüft ob der Vertrag bereite existiert
    ''' </summary>
    ''' <returns>True= Existiert</returns>
    Public Shared Function ExistsVertrag(ByVal VertragsID As Integer) As Boolean
        ' This counts matching rows, so any duplicate VertragsID still yields True.
        Return KDConnect.SqlConnector.DCount("VertragsID", "KD_Vertraege", "VertragsID=" & VertragsID) > 0
    End Function

    ''' <summary>
    ''' Liefert die Bezeichnung zu einer VertragsID
    ''' </summary>
    ''' <returns>Bezeichnung des Vertrags</returns>
    Public Shared Function GetBezeichnungToVertragID(ByVal VertragsID As Integer) As String
        Return UtilString.NZ(KDConnect.SqlConnector.DLookUp("Bezeichnung", "KD_Vertraege", "VertragsID=" & VertragsID))
    End Function


    ''' <summary>
    ''' Löscht den Vertrage
    ''' </summary>
    Public Shared Sub VertragLöschen(ByVal VertragsID As Integer)
        If VertragsID <= 0 Then Exit Sub

        ' The instance only carries the ID for Löschen. No Nachlesen is needed, because the
        ' delete uses nothing else.
        Dim TmpVertrag As New KDVertrag(VertragsID)
        TmpVertrag.Löschen()

    End Sub

End Class
