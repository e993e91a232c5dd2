Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis
    ''' <summary>Database backup as the settings program starts it.</summary>
    Public NotInheritable Class DbFunktionen
        Private Sub New()
        End Sub

        ''' <summary>Backs the database up; the time of a backup that worked is kept (SQLBackup_LetzteSicherung).</summary>
        Public Shared Function SQLBackup(ByVal Stumm As Boolean) As Boolean
            If Not SQLConnect.DoSqlUtilBackup() Then Return False
            VorgabeStr.SaveVorgabewert("SQLBackup_LetzteSicherung", Now.ToString("dd.MM.yyyy HH:mm"))
            If Not Stumm Then MsgBox("Die Datensicherung wurde erstellt.", MsgBoxStyle.Information)
            Return True
        End Function

        ''' <summary>Date and time of the last backup made here, or "" when none is known.</summary>
        Public Shared Function SQLBackup_GetLetzteSicherung() As String
            Return VorgabeStr.GetVorgabewert("SQLBackup_LetzteSicherung", "")
        End Function
    End Class
End Namespace
