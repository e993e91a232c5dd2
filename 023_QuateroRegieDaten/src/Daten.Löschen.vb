Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

''' <summary>
''' Deleting the appointments and hours of an order, as TerminDaten.Löschen and
''' Stunden.StundenLöschen call it: VorgangsNummer names the order, LfdNr the appointment.
''' </summary>
Partial Public Class Daten

    Public Sub New()
    End Sub

    Public Property VorgangsNummer As String
        Get
            Return m_VorgangsNummer
        End Get
        Set(value As String)
            m_VorgangsNummer = value
        End Set
    End Property

    Public Property LfdNr As String
        Get
            Return m_LfdNr_Termin
        End Get
        Set(value As String)
            m_LfdNr_Termin = value
        End Set
    End Property

    ''' <summary>Deletes the order's appointments: all of them, or only appointment LfdNr.</summary>
    Public Sub TermineLöschen(ByVal AlleTermine As Boolean)
        Löschen("KT_ABA_Termin", "Nummer", "LfdNr", AlleTermine)
    End Sub

    ''' <summary>Deletes the order's hours: of all appointments, or only of appointment LfdNr.</summary>
    Public Sub StundenLöschen(ByVal AlleTermine As Boolean)
        Löschen("KT_ABA_Online_Stunden", "KopfNummer", "LfdNr_Termin", AlleTermine)
    End Sub

    Private Sub Löschen(ByVal Tabelle As String, ByVal NummerFeld As String, ByVal TerminFeld As String, ByVal AlleTermine As Boolean)
        Using con As SqlConnection = RegieAuftrag.SqlConnector.GetSqlConNeu()
            Dim cmd As New SqlCommand("DELETE FROM " & Tabelle & " WHERE " & NummerFeld & "=@Nummer", con)
            cmd.Parameters.AddWithValue("@Nummer", UtilString.NZ(m_VorgangsNummer))
            If Not AlleTermine Then
                cmd.CommandText &= " AND " & TerminFeld & "=@LfdNr"
                cmd.Parameters.AddWithValue("@LfdNr", UtilString.NZ(m_LfdNr_Termin))
            End If
            If con.State <> ConnectionState.Open Then con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
