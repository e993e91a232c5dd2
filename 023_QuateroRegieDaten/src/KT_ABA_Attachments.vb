' Stores attachment records in the KT_ABA_Attachments table, each linked to an order GUID and a
' number, and tracks whether each one has been sent. Schreiben decides between insert and update
' by looking up the ID. ZuSendendt lists the unsent rows for the current ProgID. GesendetSetzen
' marks one row as sent, matching on ProgID and ID.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient


Public Class KT_ABA_Attachments
#Region "Variablen"
    Public ID As Integer
    ''' <summary>
    ''' Filled from AllgemeineFunktionen.GetProgId when the object is created, so the queries below
    ''' are scoped to that value unless it is overwritten.
    ''' </summary>
    Public ProgID As String = AllgemeineFunktionen.GetProgId
    Public Nummer As String = ""
    Public AuftragGUID As String = ""
    Public Gesendet As Boolean = False

#End Region
#Region "Methoden"
    Private Sub Init()
        ID = 0
        ProgID = AllgemeineFunktionen.GetProgId
        Nummer = ""
        AuftragGUID = ""
        Gesendet = False
    End Sub

    Public Sub GesendetSetzen()
        ' The row is matched on ProgID and ID together; single quotes in ProgID are doubled so the
        ' SQL literal stays intact.
        RegieAuftrag.SqlConnector.RunSql("UPDATE KT_ABA_Attachments SET Gesendet=1 WHERE ProgID='" & Replace(ProgID, "'", "''") & "' and ID=" & ID)
    End Sub

    ''' <summary>
    ''' gibt die noch zu senden Attachments zurück (Gesendet=0)
    ''' </summary>
    Public Function ZuSendendt() As DataTable
        Dim dtAttachments As DataTable = RegieAuftrag.SqlConnector.GetData("Select * FROM KT_ABA_Attachments WHERE ProgID='" & Replace(ProgID, "'", "''") & "' and Gesendet=0")
        Return dtAttachments
    End Function

    Public Sub Schreiben()
        Dim SQLData

        ' An empty lookup result marks a new record, so the same ID gives an insert the first time
        ' and an update afterwards.
        Dim IstNeuerDatensatz As Boolean = UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("ID", "KT_ABA_Attachments", "ID=" & ID))
        If IstNeuerDatensatz = True Then
            SQLData = New SqlShortInsert("KT_ABA_Attachments")
        Else
            SQLData = New SqlShortUpdate("KT_ABA_Attachments", "ID=" & ID)
        End If

        SQLData.AddFeldWithValue("ProgID", ProgID)
        SQLData.AddFeldWithValue("Nummer", UtilString.NZ(Nummer))
        SQLData.AddFeldWithValue("AuftragGUID", UtilString.NZ(AuftragGUID))
        SQLData.AddFeldWithValue("Gesendet", UtilBool.NZ(Gesendet))

        SQLData.Execute()
    End Sub
#End Region
End Class
