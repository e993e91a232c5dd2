' Manages reminder rows in pm_TeilaufgabenMeldungen. Each row is tied to a project task through
' ProjektId and LfdNr and falls due Zeitabstand hours after the task's start. An instance can
' delete its row or move the reminder by rewriting Zeitabstand, but only once an ID is set. A
' shared check tells whether any reminder is due right now.
Imports Quatero.Terminplaner.Allgemein
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Math
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis

Public Class tpErinnerung
    Inherits tpErinnerungBase

    ' New Db client ID
    Sub New()
    End Sub

    ' Existing db client ID
    Sub New(ID As Integer)
        m_ID = ID
    End Sub

    ' create
    Sub New(ProjektId As Integer, LfdNr As Integer, _
            Zeitabstand As Double, Meldung As String, UserId As Integer)

        m_ProjektId = ProjektId
        m_LfdNr = LfdNr
        m_Zeitabstand = Zeitabstand
        m_Meldung = Meldung
        m_UserId = UserId
    End Sub

    ''' <summary>
    ''' Returns False without touching the database when ID is zero or below, which means the object
    ''' has no row yet.
    ''' </summary>
    Public Function Löschen() As Boolean
        Dim cmd As SqlCommand

        If m_ID <= 0 Then
            Return False
        End If

        cmd = New SqlCommand
        cmd.Connection = tpConnect.SqlConnector.GetSqlCon
        cmd.CommandText = "DELETE FROM pm_TeilaufgabenMeldungen WHERE ID=" & m_ID
        cmd.ExecuteNonQuery()

        Return True
    End Function

    Public Function ErneutErinnern(ByVal TerminAnfang As DateTime, ByVal MinutenAbJetzt As Integer) As Boolean
        Dim Minuten As Integer
        Dim neuerAbstand As Integer
        Dim neuerZeitabstand As Double

        ' The value is negative when the task has not started yet.
        Minuten = CInt(DateDiff(DateInterval.Minute, TerminAnfang, Date.Now))

        ' Welche Minute nach Anfang?
        neuerAbstand = Minuten + MinutenAbJetzt
        ' Converts minutes to hours, the unit the due check multiplies by 60. A task that started
        ' 90 minutes ago plus MinutenAbJetzt 15 gives 105 minutes, or 1.75 hours, so the reminder
        ' comes due 15 minutes from now.
        neuerZeitabstand = 1.6666666666666667 * neuerAbstand / 100
        ' Rounds to two decimals: 100 minutes gives 1.67, which the due check reads back as 100.2
        ' minutes.
        neuerZeitabstand = Round(neuerZeitabstand, 2)

        ' Neuen Zeitabstand speichern
        If Me.ID > 0 Then
            Dim c As SqlCommand
            c = tpConnect.SqlConnector.CreateSqlCommand
            c.CommandText = "UPDATE pm_TeilaufgabenMeldungen SET Zeitabstand=@Zeitabstand WHERE ID=@ID"
            c.Parameters.AddWithValue("@Zeitabstand", neuerZeitabstand)
            c.Parameters.AddWithValue("@ID", Me.ID)
            c.ExecuteNonQuery()
        Else
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True once any reminder is due, meaning the task start plus Zeitabstand hours has
    ''' passed and the task has at least one resource booking. A null result counts as no reminder.
    ''' </summary>
    Public Overloads Shared Function CheckFälligeErinnerungen() As Boolean
        Dim sql As String
        Dim dt As DataTable

        sql = " SELECT m.ID " & _
              " FROM pm_TeilaufgabenMeldungen As m  " & _
              " INNER JOIN pm_ProjektTeilaufgaben As t ON t.ProjektId=m.ProjektId AND t.LfdNr=m.LfdNr " & _
              " LEFT OUTER JOIN TpAdressenView As kv ON kv.ProjektID=m.ProjektID AND kv.LfdNr=m.LfdNr  " & _
              " WHERE DATEADD(minute, (m.Zeitabstand * 60), t.Anfang) <= GETDATE()  " & _
              " AND EXISTS (SELECT * FROM pm_RessourcenBelegung WHERE pm_RessourcenBelegung.ProjektID=m.ProjektID AND pm_RessourcenBelegung.TeilaufgabeNr=m.LfdNr) "
        ' With the setting off, only the current user's reminders are checked.
        If VorgabeBool.GetVorgabewert("TerminErinnerungFürAlle", False) = False Then
            sql &= " AND m.UserId=" & UtilInt.NZ(ZugriffRecht.GetCurrentUserID, 0)
        End If

        dt = tpConnect.SqlConnector.GetData(sql)
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                Return True
            End If

        End If
        Return False
    End Function
End Class

Public Class tpErinnerungProvider
    Inherits tpErinnerungBaseProvider

End Class
