' Writes the SQL connect string into the application settings and writes order log lines through
' ProgLog, with one family for project orders and one for Regie orders. Each log method compares
' its Level with a shared threshold. When the Level passes, it builds a prefixed text and hands it
' to ProgLog.Anlegen with the module that family belongs to.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Public Class DBConnect
#Region "Com-Server-Einstellungen"

    Public Shared Sub SetDBConnectString(SQLConnectString As String)
        With My.MySettings.Default
            Try
                .Item("DBConnect") = SQLConnectString
            Catch ex As Exception
                ' A failing settings write is only reported in a message box, and the caller gets
                ' no exception.
                MsgBox("Fehler bei DBConnect setzen: " & ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End With
    End Sub

#End Region

    ''' <summary>
    ''' These are the thresholds for the two log families: a message is written only when its Level
    ''' is at least this value. Both start at 0, so the default Level of 0 passes.
    ''' </summary>
    Private Shared intAusgabeLevelProjekt As Integer
    Private Shared intAusgabeLevelRegie As Integer

#Region "Log"

#Region "ProgLog Log"

    Public Shared Sub LogProjekt2(T As String, Optional Level As Integer = 0)
        If Level >= intAusgabeLevelProjekt Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Auftrag, T)
        End If
    End Sub

    Public Shared Sub LogProjekt(AuftragNr As String, T As String, Optional Level As Integer = 0)
        If Level >= intAusgabeLevelProjekt Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Auftrag, "PJ '" & AuftragNr & "':" & T)
        End If
    End Sub

    Public Shared Sub LogProjekt(AuftragNr As String, AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, T As String, Optional Level As Integer = 0)
        If Level >= intAusgabeLevelProjekt Then
            ' The text looks like PJ '<AuftragNr>',<status>,'<SonstKey>':<T>. Regie lines use the
            ' same layout with KT and the Kleinteile module.
            ProgLog.Anlegen(ProgLog.EvrovanModul.Auftrag, "PJ '" & AuftragNr & "'," & AuftragStatus & ",'" & SonstKey & "':" & T)
        End If
    End Sub

    Public Shared Sub LogRegie(AuftragNr As String, T As String, Optional Level As Integer = 0)
        If Level >= intAusgabeLevelRegie Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "KT '" & AuftragNr & "':" & T)
        End If
    End Sub

    Public Shared Sub LogRegie(AuftragNr As String, AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, T As String, Optional Level As Integer = 0)
        If Level >= intAusgabeLevelRegie Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "KT '" & AuftragNr & "'," & AuftragStatus & ",'" & SonstKey & "':" & T)
        End If
    End Sub

#End Region

#End Region

End Class
