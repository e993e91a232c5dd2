' Holds one calendar appointment as a row of the per-computer table pm_GKalenderContainerTemp. The
' appointment is linked to a project task and a resource through LfdNr, ProjektID and RessourceID.
' SetTerminKeysByEventID must run before the key-dependent checks (IsTerminAktuell,
' IsTerminGelöscht, GetGoogleTexte), since it fills those keys from the stored bookings. It
' searches active bookings first, then the deleted-appointment table. Dates read from the database
' use 1/1/1900 as the "no value" marker throughout.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein

Public Class GKalenderContainerTermin

    ''' <summary>
    ''' ID -1 marks an object that is not loaded from the container table, so Löschen does nothing
    ''' for it; new entries start selected.
    ''' </summary>
    Public Sub New()
        ID = -1
        Auswahl = True
    End Sub

    ''' <summary>
    ''' Row key in pm_GKalenderContainerTemp; AnlegenInContainer does not set it.
    ''' </summary>
    Public Property ID As Integer

    Public Property Auswahl As Boolean

    Public Property EventID As String

    Public Property KalenderID As String

    Public Property LfdNr As Integer

    Public Property ProjektID As Integer

    Public Property RessourceID As Integer

    Public Property PersonalArbeitsmittel As String

    Public Property Name As String

    Public Property Beschreibung As String

    Public Property Anfang As Date

    Public Property Ende As Date

    Public Property Ort As String

    Public Property TelefonNr As String

    Public Property Geändert As Date

    Public Property AbgleichStatus As tpGKalenderAbgleichProvider.TerminAbgleichStatus

    Public Property AbgleichArt As tpGKalenderAbgleichProvider.TerminAbleichArt

    Public Property ErinnerungAktiv As Boolean

    Public Property ErinnerungMinutenVorher As Integer


    ''' <summary>
    ''' Writes the appointment under the current computer's container ID. Text values are
    ''' null-guarded and cut to column widths (255, 500, 80), except Beschreibung, which is only
    ''' null-guarded. Dates go through the SQL date format helper.
    ''' </summary>
    Public Sub AnlegenInContainer()
        'Rechneridentifikation und Zuordnen
        Dim sqlI As New SqlShortInsert("pm_GKalenderContainerTemp")
        sqlI.AddFeldWithValue("RechnerID", GKalenderContainerTerminProvider.RechnerIDContainer)
        sqlI.AddFeldWithValue("Auswahl", Auswahl)
        sqlI.AddFeldWithValue("EventID", UtilString.NZLeft(EventID, 255))
        sqlI.AddFeldWithValue("KalenderID", UtilString.NZLeft(KalenderID, 255))
        sqlI.AddFeldWithValue("LfdNr", LfdNr)
        sqlI.AddFeldWithValue("ProjektID", ProjektID)
        sqlI.AddFeldWithValue("RessourceID", RessourceID)
        sqlI.AddFeldWithValue("Personal_Arbeitsmittel", UtilString.NZLeft(PersonalArbeitsmittel, 255))
        sqlI.AddFeldWithValue("Name", UtilString.NZLeft(Name, 500))
        sqlI.AddFeldWithValue("Beschreibung", UtilString.NZ(Beschreibung))
        sqlI.AddFeldWithValue("Anfang", UtilDate.DateToSQLFormat(Anfang))
        sqlI.AddFeldWithValue("Ende", UtilDate.DateToSQLFormat(Ende))
        sqlI.AddFeldWithValue("Ort", UtilString.NZLeft(Ort, 500))
        sqlI.AddFeldWithValue("TelefonNr", UtilString.NZLeft(TelefonNr, 80))
        sqlI.AddFeldWithValue("Geändert", UtilDate.DateToSQLFormat(Geändert))
        sqlI.AddFeldWithValue("AbgleichStatus", UtilInt.NZ(AbgleichStatus))
        sqlI.AddFeldWithValue("AbgleichArt", UtilInt.NZ(AbgleichArt))
        sqlI.AddFeldWithValue("ErinnerungAktiv", ErinnerungAktiv)
        sqlI.AddFeldWithValue("ErinnerungMinutenVorher", UtilInt.NZ(ErinnerungMinutenVorher))
        sqlI.Execute()
    End Sub

    Public Sub Löschen()
        ' Guards both the constructor default of -1 and unsaved entries.
        If ID <= 0 Then Exit Sub
        Dim sqlC As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        sqlC.CommandText = "DELETE FROM pm_GKalenderContainerTemp WHERE ID=@ID"
        sqlC.Parameters.AddWithValue("@ID", ID)
        sqlC.ExecuteNonQuery()
    End Sub

    Public Sub SetTerminKeysByEventID()
        ' Keys are cleared first, so a failed lookup leaves zeros, which IsTerminGelöscht then
        ' reports as deleted.
        LfdNr = 0
        ProjektID = 0
        RessourceID = 0
        If UtilString.IsStringLeer(EventID) OrElse UtilString.IsStringLeer(KalenderID) Then Exit Sub
        'Termin Suchen in Kalenderbeleg

        Dim sqlC As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        ' The calendar ID is matched through the resource's object record, and the join to the
        ' task table drops bookings whose task no longer exists; only the first matching row is
        ' used.
        sqlC.CommandText = " SELECT tb.TeilaufgabeNr As LfdNr, tb.ProjektID, tb.RessourceID  " &
            " FROM pm_RessourcenBelegung As tb " &
            "   INNER JOIN pm_Objekte As o ON o.RessourceID=tb.RessourceID " &
            "   INNER JOIN pm_ProjektTeilaufgaben As t ON t.ProjektID=tb.ProjektID AND t.LfdNr=tb.TeilaufgabeNr  " &
            " WHERE tb.EventID=@EventID AND o.GKalenderID=@KalenderID "
        sqlC.Parameters.AddWithValue("@EventID", EventID)
        sqlC.Parameters.AddWithValue("@KalenderID", KalenderID)
        Dim dt As DataTable = tpConnect.SqlConnector.GetData(sqlC)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            LfdNr = UtilInt.NZ(dt.Rows(0)!LfdNr)
            ProjektID = UtilInt.NZ(dt.Rows(0)!ProjektID)
            RessourceID = UtilInt.NZ(dt.Rows(0)!RessourceID)
            Exit Sub
        End If
        'Termin Suchen in Kalenderbeleg gelöscht
        sqlC.CommandText = "SELECT LfdNr, ProjektID, RessourceID FROM pm_GKalenderTermineGelöscht " &
            "WHERE EventID=@EventID AND KalenderID=@KalenderID"
        ' The command object is reused, so the old parameters must be removed before adding them
        ' again.
        sqlC.Parameters.Clear()
        sqlC.Parameters.AddWithValue("@EventID", EventID)
        sqlC.Parameters.AddWithValue("@KalenderID", KalenderID)
        dt = tpConnect.SqlConnector.GetData(sqlC)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            LfdNr = UtilInt.NZ(dt.Rows(0)!LfdNr)
            ProjektID = UtilInt.NZ(dt.Rows(0)!ProjektID)
            RessourceID = UtilInt.NZ(dt.Rows(0)!RessourceID)
        End If
    End Sub

    Public Function IsTerminAktuell() As Boolean
        ' Both sides must carry a real date; a missing local or stored change date counts as not
        ' current.
        If UtilDate.NZ(Geändert) = #1/1/1900# Then Return False
        Dim es As Date = GetGeändertGoogleDatum()
        If es = #1/1/1900# Then Return False
        ' Comparison stops at whole seconds, so 10:15:30.2 and 10:15:30.9 on the same day count as
        ' equal and sub-second differences never force a resync.
        If Me.Geändert.Second = es.Second AndAlso
            Me.Geändert.Minute = es.Minute AndAlso
            Me.Geändert.Hour = es.Hour AndAlso
            Me.Geändert.Day = es.Day AndAlso
            Me.Geändert.Month = es.Month AndAlso
            Me.Geändert.Year = es.Year Then
            Return True
        End If
        Return False
    End Function

    Private Function GetGeändertGoogleDatum() As Date
        ' Needs all three keys resolved; otherwise it returns the no-date marker, which
        ' IsTerminAktuell treats as not current.
        If LfdNr <= 0 OrElse ProjektID <= 0 OrElse RessourceID <= 0 Then Return #1/1/1900#
        '1. aktive Termine
        Dim sqlC As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        ' Filters by task number and resource only; ProjektID is checked above but not used in the
        ' query.
        sqlC.CommandText = "SELECT b.GeändertGoogle FROM pm_RessourcenBelegung As b " &
            "WHERE b.TeilaufgabeNr=@LfdNr AND b.RessourceID=@RessourceID"
        sqlC.Parameters.AddWithValue("@LfdNr", LfdNr)
        sqlC.Parameters.AddWithValue("@RessourceID", RessourceID)
        Dim d As Date = UtilDate.NZ(sqlC.ExecuteScalar)
        If d = #1/1/1900# Then
            '2. gelöschte Termine
            sqlC.CommandText = "SELECT bl.GeändertGoogle FROM pm_GKalenderTermineGelöscht As bl " &
                "WHERE bl.LfdNr=@LfdNr AND bl.RessourceID=@RessourceID"
            d = UtilDate.NZ(sqlC.ExecuteScalar)
        End If
        Return d
    End Function

    Public Function GetGoogleTexte(Vorgabe_OrtText As String, Vorgabe_TerminText As String) As GKalenderTerminText
        ' RessourceID is not required here and is passed on even when zero.
        If ProjektID <= 0 OrElse LfdNr <= 0 Then Return Nothing
        Dim e As New GKalenderTerminText
        Dim dt As DataTable = GetTerminDataForExport(ProjektID, LfdNr, RessourceID)
        ' Placeholders in both templates are filled from the exported task data, with dates shown
        ' as day.month.year hours:minutes.
        Dim p As New Platzhalter(dt)
        p.DatumFormat = "dd.MM.yyyy HH:mm"
        e.Ort = p.PlatzhalterErsetzen(Vorgabe_OrtText)
        e.TerminText = p.PlatzhalterErsetzen(Vorgabe_TerminText)
        Return e
    End Function

    Public Function IsTerminGelöscht() As Boolean
        ' Unresolved keys, as left by SetTerminKeysByEventID when nothing is found, mean the
        ' appointment has no task behind it; RessourceID is not checked.
        If LfdNr <= 0 OrElse ProjektID <= 0 Then Return True
        Return False
    End Function

    Public Function IsGanztägig() As Boolean
        Return IsGanztägig(tpTermin.VorgabeGanztägigAnfang, tpTermin.VorgabeGanztägigStunden)
    End Function

    ''' <summary>
    ''' Only hour and minute are compared, so the date part and seconds are ignored. With a start of
    ''' 08:00 and 9.5 hours, an appointment from 08:00 to 17:30 on any day is all-day. If the period
    ''' crosses midnight, only the clock time of the end is matched, for example 20:00 plus 8 hours
    ''' gives 04:00.
    ''' </summary>
    Public Function IsGanztägig(nGanztägigAnfang As Date, nGanztägigStunden As Double) As Boolean
        If Me.Anfang.Hour = nGanztägigAnfang.Hour AndAlso Me.Anfang.Minute = nGanztägigAnfang.Minute Then
            Dim ende As Date = nGanztägigAnfang.AddHours(nGanztägigStunden)
            If Me.Ende.Hour = ende.Hour AndAlso Me.Ende.Minute = ende.Minute Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Strips a leading appointment-type label from the text. With type "Wartung", "Wartung -
    ''' Pumpe" becomes "Pumpe", and "WartungPumpe" also becomes "Pumpe". The longer "type - " form
    ''' is tested first so that the separator is removed with it.
    ''' </summary>
    Public Sub SetBeschreibungOhneTerminart(nBeschreibung As String)
        If ProjektID > 0 AndAlso Not UtilString.IsStringLeer(nBeschreibung) Then
            Dim n As Integer = " - ".Length
            Dim terminart As String = tpTerminart.GetBezeichnung(ProjektID)
            If UtilString.IsStringLeer(terminart) = False Then
                Dim n2 As String = terminart & " - "
                If UtilString.Left(nBeschreibung, n2.Length) = n2 Then
                    Me.Beschreibung = UtilString.Right(nBeschreibung, nBeschreibung.Length - n2.Length)
                    Exit Sub
                ElseIf UtilString.Left(nBeschreibung, terminart.Length) = terminart Then
                    Me.Beschreibung = UtilString.Right(nBeschreibung, nBeschreibung.Length - terminart.Length)
                    Exit Sub
                End If
            End If
        End If
        ' Reached when there is no project, the text is empty, the type has no label or the text
        ' does not start with the label; the text is then kept unchanged.
        Me.Beschreibung = nBeschreibung
    End Sub

End Class

''' <summary>
''' Result of GetGoogleTexte: the location and appointment text after placeholder replacement.
''' </summary>
Public Class GKalenderTerminText

    Public Sub New()
    End Sub

    Public Property Ort As String

    Public Property TerminText As String

End Class
