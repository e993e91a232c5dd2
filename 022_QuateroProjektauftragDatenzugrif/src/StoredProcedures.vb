' Creates a fixed set of stored procedures on the SQL Server database by passing each procedure or
' table name, in a set order, to the inherited CreateStoredProcedures_Versions. Every call gets
' the same target version, company-versus-system flag and connection data. Progress is reported
' through RaiseFortschrittMeldung before each of the first three calls only.
Imports Quatero.Projektauftrag.Basis
Imports Quatero.Vorgaben
Imports System.Data.SqlClient

Partial Public Class StoredProcedures
    Inherits Quatero.SqlServerDB.SKSqlDbAccess

    ''' <summary>
    ''' The connection collection goes straight to the base data-access class; the shown code keeps
    ''' no state of its own.
    ''' </summary>
    Public Sub New(ByVal Connections As Quatero.SkDbConnectionCollection)
        MyBase.New(Connections)
    End Sub

    

    ''' <summary>
    ''' Erzeugt die Stoached Procedures un die angegebenen Tabellen auf der SQL-Server-Datenbank
    ''' </summary>
    ''' <param name="TargetVersion">Zielversion der Tabelle</param>
    ''' <param name="Firmendateien">Gibt an, ob Firmen- oder Systemdateien erzeugt werden sollen.</param>
    Public Sub CreateStoredProcedures(ByVal TargetVersion As Short, ByVal Firmendateien As Boolean, ByVal ConnectionData As SkDbConnectionData)
        Dim ProgressUpdate As PfeilUpdateEventArgs

        ' A fresh event-args object is built for each message, so a listener holding an earlier
        ' instance keeps its original text.
        ProgressUpdate = New PfeilUpdateEventArgs
        ProgressUpdate.Text = "Erzeuge Stored Procedure tblKopfdaten..."
        Me.RaiseFortschrittMeldung(ProgressUpdate)
        ' The first three names come from the TableName members of the Vorgaben types rather than
        ' from literals, so they follow whatever those types define.
        Me.CreateStoredProcedures_Versions(Quatero.ProjektRegieauftrag.Basis.Vorgaben.sp_tblAuftrag.TableName, TargetVersion, Firmendateien, ConnectionData)

        ProgressUpdate = New PfeilUpdateEventArgs
        ProgressUpdate.Text = "Erzeuge Stored Procedure tblZeile..."
        Me.RaiseFortschrittMeldung(ProgressUpdate)
        Me.CreateStoredProcedures_Versions(Quatero.ProjektRegieauftrag.Basis.Vorgaben.sp_tblAuftrag_UPos.TableName, TargetVersion, Firmendateien, ConnectionData)

        ProgressUpdate = New PfeilUpdateEventArgs
        ProgressUpdate.Text = "Erzeuge Stored Procedure tblPosition..."
        Me.RaiseFortschrittMeldung(ProgressUpdate)
        Me.CreateStoredProcedures_Versions(Quatero.ProjektRegieauftrag.Basis.Vorgaben.sp_tblAuftrag_Pos.TableName, TargetVersion, Firmendateien, ConnectionData)

        ' The remaining eight names are literals and raise no progress message, so while they run
        ' the last reported text is still the tblPosition message.
        Me.CreateStoredProcedures_Versions("sp_tblAuftrag_Pos_Artikel_Ex", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_InsertAuftrag_Pos_Artikel_Ex", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_UpdateMSVDMAPos_Artikel_Ex", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_DeleteAuftrag_Pos_Artikel_Ex", TargetVersion, Firmendateien, ConnectionData)

        ' This group of four follows the same select, update, insert and delete pattern as the
        ' article group above.
        Me.CreateStoredProcedures_Versions("sp_tblAuftrag_Pos_RALDERELPos_UPos_2", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_UpdateMSVDMAPos_UPos_2", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_InsertAuftrag_Pos_RALDERELPos_UPos_2", TargetVersion, Firmendateien, ConnectionData)
        Me.CreateStoredProcedures_Versions("sp_DeleteAuftrag_Pos_RALDERELPos_UPos_2", TargetVersion, Firmendateien, ConnectionData)

    End Sub

End Class
