' Wraps one scheduler appointment keyed by ProjektID and LfdNr. TerminNachlesen reads its row,
' builds the tpTermin and copies the start and description back onto this object's own properties.
' Both reminder methods work on that tpTermin and return an empty string until it exists or when
' it has no reminder. ShowTermin hands the same two keys to the scheduler's connector.
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein

''' <summary>
''' An appointment of the scheduler (pm_ProjektTeilaufgaben) shown in the customer tree; Termin
''' holds the scheduler's own object once TerminNachlesen has read it.
''' </summary>
Public Class KISTermin

    Public Property LfdNr As Integer
    Public Property ProjektID As Integer
    Public Property Anfang As Date
    Public Property Beschreibung As String = ""
    Public Property Termin As tpTermin

    Public Sub New(ByVal LfdNr As Integer, ByVal ProjektID As Integer)
        Me.LfdNr = LfdNr
        Me.ProjektID = ProjektID
    End Sub

    Public Sub TerminNachlesen()
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        ' The sub-select adds at most one linked small-order number per appointment, or NULL when
        ' no link exists. Beschreibung is cast to NVARCHAR(MAX) so it is read as a string column.
        cmd.CommandText = "SELECT Anfang, Ende, CAST(Beschreibung AS NVARCHAR(MAX)) AS Beschreibung, ProjektNr, SerienID, Sachbearbeiter, " &
                          "(SELECT TOP 1 VorgangNr_Regie FROM pm_Termin_Regie_Verknüpfung v WHERE v.ProjektID=t.ProjektID AND v.LfdNr=t.LfdNr) AS VorgangNr " &
                          "FROM pm_ProjektTeilaufgaben t WHERE ProjektID=@ProjektID AND LfdNr=@LfdNr"
        cmd.Parameters.AddWithValue("@ProjektID", ProjektID)
        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        Dim dt As DataTable = KISConnect.SqlConnector.GetData(cmd)
        ' Without a row, Termin and the copied properties keep whatever they held before.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return
        Dim rw As DataRow = dt.Rows(0)
        Termin = New tpTermin(ProjektID, LfdNr)
        Termin.Anfang = UtilDate.NZ(rw("Anfang"))
        Termin.Ende = UtilDate.NZ(rw("Ende"))
        Termin.Beschreibung = UtilString.NZ(rw("Beschreibung"))
        Termin.ProjektNr = UtilString.NZ(rw("ProjektNr"))
        Termin.VorgangNr = UtilString.NZ(rw("VorgangNr"))
        Termin.SerienId = UtilInt.NZ(rw("SerienID"))
        Termin.Sachbearbeiter = UtilString.NZ(rw("Sachbearbeiter"))
        ' Anfang and Beschreibung mirror the loaded appointment, so callers need not go through
        ' Termin.
        Anfang = Termin.Anfang
        Beschreibung = Termin.Beschreibung
    End Sub

    ''' <summary>
    ''' The kind of appointment is the scheduler project the appointment belongs to.
    ''' </summary>
    Public Function GetTerminartBezeichnung() As String
        Return tpTerminart.GetBezeichnung(ProjektID)
    End Function

    ''' <summary>
    ''' The reminder's offset is kept in hours before the start, e.g. -0.5 gives "30 Minuten vorher".
    ''' </summary>
    Public Function GetErinnerungText() As String
        If Termin Is Nothing Then Return ""
        Dim Erinnerung As tpErinnerungBase = Termin.GetErinnerungBase
        If Erinnerung Is Nothing Then Return ""
        ' The negative offset in hours is turned into positive minutes and rounded: -1.25 gives
        ' 75, and -0.01 gives 0.6, which rounds to 1.
        Return String.Format("{0} Minuten vorher", Math.Round(Erinnerung.Zeitabstand * -60))
    End Function

    Public Function GetErinnerungFürBenutzerName() As String
        If Termin Is Nothing Then Return ""
        Dim Erinnerung As tpErinnerungBase = Termin.GetErinnerungBase
        If Erinnerung Is Nothing Then Return ""
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        ' The reminder's UserId is matched against a row of pm_Ressourcen, and that row's
        ' Bezeichnung is returned as the user's name.
        cmd.CommandText = "SELECT Bezeichnung FROM pm_Ressourcen WHERE RessourceId=@UserId"
        cmd.Parameters.AddWithValue("@UserId", Erinnerung.UserId)
        Return UtilString.NZ(KISConnect.SqlConnector.GetOneValue(cmd))
    End Function

    ''' <summary>
    ''' Opens the scheduler at this appointment through its connector (101), loaded by name.
    ''' </summary>
    Public Sub ShowTermin()
        ' The scheduler assembly is loaded at run time from a fixed path. Its tpConnect instance
        ' is cast with DirectCast, which throws InvalidCastException if the object does not
        ' implement ItpConnectProvider.
        Dim Loader As New ClassLoader("Quatero.Terminplaner, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                      "C:\quatero.net\DLLs\Quatero.Terminplaner.dll", "Quatero.Terminplaner.tpConnect")
        Dim Provider As ItpConnectProvider = DirectCast(Loader.GetInctance(), ItpConnectProvider)
        Provider.OpenTerminplanerShowTermin(ProjektID, LfdNr)
    End Sub

End Class
