' Loads, creates, updates and deletes a parked appointment, which lives in one of two tables
' chosen by Herkunft: pm_Parkplatz for Terminplaner entries and KT_AuftragsAnnahme_Park for
' Auftragsannahme entries. Nachlesen fills the properties by ID, and for Auftragsannahme it reads
' a nested AuftragsAnnahmeTermin and maps its values onto the outer properties. Anlegen and
' Speichern write only Terminplaner entries, while Löschen deletes from whichever table Herkunft
' selects. Both constructors set Herkunft to Terminplaner, so callers must change it before
' Nachlesen or Löschen to reach the other table.
Option Explicit On
Option Strict Off

Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient


Public Class ParkplatzTermin
    ''' <summary>
    ''' Decides which table Nachlesen, Anlegen, Speichern and Löschen work on.
    ''' </summary>
    Public Enum HerkunftArt
        Terminplaner
        Auftragsannahme
    End Enum
    Public Property ID As Integer
    Public Property Anlagedatum As DateTime
    Public Property Beschreibung As String
    Public Property RessourceID As Integer
    Public Property ProjektID As Integer
    Public Property KundenNr As Integer
    Public Property ProjektNr As String
    Public Property VorgangNr As String
    Public Property Sachbearbeiter As String
    Public Property Anfang As DateTime
    Public Property Ende As DateTime
    Public Property Ganztägig As Boolean
    Public Property ZeitraumAktiv As Boolean
    Public Property Zuständiger As String
    Public Property Herkunft As ParkplatzTermin.HerkunftArt
    ''' <summary>
    ''' Stays Nothing until Nachlesen runs with Herkunft Auftragsannahme, and each such call
    ''' replaces it with a fresh instance.
    ''' </summary>
    Public Property AnnahmeTermin As AuftragsAnnahmeTermin

    ''' <summary>
    ''' Holds one row of KT_AuftragsAnnahme_Park; Termin, Zeit and Zeitspanne stay strings exactly
    ''' as read from the table and are not turned into dates.
    ''' </summary>
    Public Class AuftragsAnnahmeTermin
        Public Property ID As Integer
        Public Property Anlagedatum As DateTime
        Public Property Beschreibung As String
        Public Property KundenNummer As Integer
        Public Property AusstattungsNummer As Integer
        Public Property Termin As String
        Public Property Zeit As String
        Public Property Zeitspanne As String
        Public Property Erteilt_Durch As String
        Public Property Erteilt_Am As DateTime
        Public Property Erteilt_Wie As String
        Public Property B_KundenNummer As Integer
        Public Property B_Suchname As String
        Public Property B_Anrede As String
        Public Property B_Name1 As String
        Public Property B_Name2 As String
        Public Property B_zuHänden As String
        Public Property B_Strasse As String
        Public Property B_PLZ As String
        Public Property B_Ort As String
        Public Property B_Land As String
        Public Property B_Telefon As String
        Public Property B_Mobil As String
        Public Sub New(ID As Integer)
            Me.ID = ID
        End Sub
        ''' <summary>
        ''' Does nothing for ID &lt;= 0 or when no row matches, so the previous property values
        ''' remain; otherwise only the first returned row is used.
        ''' </summary>
        Public Sub Nachlesen()
            If Me.ID <= 0 Then Return

            Dim t As DataTable = tpConnect.SqlConnector.GetData("SELECT * FROM KT_AuftragsAnnahme_Park WHERE ID=" & Me.ID)
            If t IsNot Nothing AndAlso t.Rows.Count > 0 Then
                Anlagedatum = UtilDate.NZ(t.Rows(0)("Anlage"))
                Beschreibung = UtilString.NZ(t.Rows(0)("ArbeitsauftragBemerkung"))
                KundenNummer = UtilInt.NZ(t.Rows(0)("KundenNummer"))
                AusstattungsNummer = UtilInt.NZ(t.Rows(0)("AusstattungsNummer"))
                Termin = UtilString.NZ(t.Rows(0)("Termin"))
                Zeit = UtilString.NZ(t.Rows(0)("Zeit"))
                Zeitspanne = UtilString.NZ(t.Rows(0)("Zeitspanne"))
                Erteilt_Durch = UtilString.NZ(t.Rows(0)("Erteilt_Durch"))
                Erteilt_Am = UtilDate.NZ(t.Rows(0)("Erteilt_Am"))
                Erteilt_Wie = UtilString.NZ(t.Rows(0)("Erteilt_Wie"))
                B_KundenNummer = UtilInt.NZ(t.Rows(0)("B_KundenNummer"))
                B_Suchname = UtilString.NZ(t.Rows(0)("B_Suchname"))
                B_Anrede = UtilString.NZ(t.Rows(0)("B_Anrede"))
                B_Name1 = UtilString.NZ(t.Rows(0)("B_Name1"))
                B_Name2 = UtilString.NZ(t.Rows(0)("B_Name2"))
                ' These property names differ from their columns: B_zuHänden is read from B_Name3,
                ' and B_Mobil below from B_Handy.
                B_zuHänden = UtilString.NZ(t.Rows(0)("B_Name3"))
                B_Strasse = UtilString.NZ(t.Rows(0)("B_Strasse"))
                B_PLZ = UtilString.NZ(t.Rows(0)("B_PLZ"))
                B_Ort = UtilString.NZ(t.Rows(0)("B_Ort"))
                B_Land = UtilString.NZ(t.Rows(0)("B_Land"))
                B_Telefon = UtilString.NZ(t.Rows(0)("B_Telefon"))
                B_Mobil = UtilString.NZ(t.Rows(0)("B_Handy"))
            End If
        End Sub
    End Class

    Public Sub New()
        Me.Herkunft = ParkplatzTermin.HerkunftArt.Terminplaner
        Me.AnnahmeTermin = Nothing
    End Sub
    Public Sub New(ID As Integer)
        Me.Herkunft = ParkplatzTermin.HerkunftArt.Terminplaner
        Me.AnnahmeTermin = Nothing
        Me.ID = ID
    End Sub

    ''' <summary>
    ''' Returns early for ID &lt;= 0; an unmatched ID in the Terminplaner branch also leaves every
    ''' property unchanged.
    ''' </summary>
    Public Sub Nachlesen()
        If Me.ID <= 0 Then Return

        If Me.Herkunft = HerkunftArt.Terminplaner Then
            Dim ds As DataTable = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Parkplatz WHERE ID=" & ID)
            If ds IsNot Nothing AndAlso ds.Rows.Count > 0 Then
                Anlagedatum = UtilDate.NZ(ds.Rows(0)("Anlagedatum"))
                Beschreibung = UtilString.NZ(ds.Rows(0)("Beschreibung"))
                RessourceID = UtilInt.NZ(ds.Rows(0)("RessourceID"))
                ProjektID = UtilInt.NZ(ds.Rows(0)("ProjektID"))
                KundenNr = UtilInt.NZ(ds.Rows(0)("KundenNr"))
                ProjektNr = UtilString.NZ(ds.Rows(0)("ProjektNr"))
                VorgangNr = UtilString.NZ(ds.Rows(0)("VorgangNr"))
                Sachbearbeiter = UtilString.NZ(ds.Rows(0)("Sachbearbeiter"))
                Anfang = UtilDate.NZ(ds.Rows(0)("Anfang"))
                Ende = UtilDate.NZ(ds.Rows(0)("Ende"))
                Ganztägig = UtilBool.NZ(ds.Rows(0)("Ganztägig"))
                ZeitraumAktiv = UtilBool.NZ(ds.Rows(0)("ZeitraumAktiv"))
                Zuständiger = UtilString.NZ(ds.Rows(0)("Zuständiger"))
            End If
        ElseIf Me.Herkunft = ParkplatzTermin.HerkunftArt.Auftragsannahme Then
            ' The same ID is used as a KT_AuftragsAnnahme_Park key here, so an ID only has meaning
            ' together with the Herkunft it was set with.
            Me.AnnahmeTermin = New ParkplatzTermin.AuftragsAnnahmeTermin(Me.ID)
            Me.AnnahmeTermin.Nachlesen()
            Anlagedatum = AnnahmeTermin.Anlagedatum
            Beschreibung = AnnahmeTermin.Beschreibung
            ' Annahme rows have no resource or project, so both are set to -1; the 12/31/1899
            ' dates below are the same value Anlegen and Speichern treat as "no date".
            RessourceID = -1
            ProjektID = -1
            ' Prefers the billing customer number and falls back to the order customer number,
            ' e.g. B_KundenNummer 0 and KundenNummer 4711 give KundenNr 4711.
            KundenNr = AnnahmeTermin.B_KundenNummer
            If Me.KundenNr <= 0 Then Me.KundenNr = Me.AnnahmeTermin.KundenNummer
            ProjektNr = ""
            Sachbearbeiter = ""
            Anfang = #12/31/1899#
            Ende = #12/31/1899#
            Ganztägig = False
            ZeitraumAktiv = False
            Zuständiger = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts only for Herkunft Terminplaner, and nothing here stores the new row's ID in Me.ID,
    ''' so Speichern and Löschen on this object still return early until ID is set.
    ''' </summary>
    Public Sub Anlegen()
        If Me.Herkunft = HerkunftArt.Terminplaner Then


            Dim cmd As New SqlShortInsert("pm_Parkplatz")
            cmd.AddFeldWithValue("Beschreibung", UtilString.NZ(Beschreibung))
            cmd.AddFeldWithValue("RessourceID", UtilInt.NZ(Me.RessourceID))
            cmd.AddFeldWithValue("ProjektID", UtilInt.NZ(Me.ProjektID))
            Dim _KdNr As Integer = UtilInt.NZ(Me.KundenNr)
            ' With no positive customer number the column is left out of the insert entirely
            ' rather than written as NULL.
            If _KdNr > 0 Then
                cmd.AddFeldWithValue("KundenNr", _KdNr)
            End If
            ' The string fields go through NZLeft with limits of 12, 15 and 50 characters.
            cmd.AddFeldWithValue("ProjektNr", UtilString.NZLeft(ProjektNr, 12))
            cmd.AddFeldWithValue("VorgangNr", UtilString.NZLeft(Me.VorgangNr, 15))
            cmd.AddFeldWithValue("Sachbearbeiter", UtilString.NZLeft(Me.Sachbearbeiter, 50))
            ' Dates are written only as a complete, active range; e.g. ZeitraumAktiv True with
            ' Ende still 12/31/1899 writes neither Anfang nor Ende.
            If Me.ZeitraumAktiv AndAlso UtilDate.NZ(Me.Anfang, #12/31/1899#) <> #12/31/1899# AndAlso UtilDate.NZ(Me.Ende, #12/31/1899#) <> #12/31/1899# Then
                cmd.AddFeldWithValue("Anfang", Me.Anfang)
                cmd.AddFeldWithValue("Ende", Me.Ende)
            End If
            cmd.AddFeldWithValue("Ganztägig", Me.Ganztägig)
            cmd.AddFeldWithValue("ZeitraumAktiv", Me.ZeitraumAktiv)
            cmd.AddFeldWithValue("Zuständiger", UtilString.NZLeft(Me.Zuständiger, 50))
            cmd.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Updates only Terminplaner rows by ID; unlike Anlegen, it writes DBNull for missing values,
    ''' so clearing a property also clears the stored column.
    ''' </summary>
    Public Sub Speichern()
        If Me.ID <= 0 Then Return

        If Me.Herkunft = HerkunftArt.Terminplaner Then
            Dim cmd As New SqlShortUpdate("pm_Parkplatz", "ID=" & ID)
            cmd.AddFeldWithValue("Beschreibung", UtilString.NZ(Beschreibung))
            cmd.AddFeldWithValue("RessourceID", UtilInt.NZ(Me.RessourceID))
            cmd.AddFeldWithValue("ProjektID", UtilInt.NZ(Me.ProjektID))
            Dim _KdNr As Integer = UtilInt.NZ(Me.KundenNr)
            If _KdNr <= 0 Then
                cmd.AddFeldWithValue("KundenNr", DBNull.Value)
            Else
                cmd.AddFeldWithValue("KundenNr", _KdNr)
            End If
            cmd.AddFeldWithValue("ProjektNr", UtilString.NZLeft(ProjektNr, 12))
            cmd.AddFeldWithValue("VorgangNr", UtilString.NZLeft(Me.VorgangNr, 15))
            cmd.AddFeldWithValue("Sachbearbeiter", UtilString.NZLeft(Me.Sachbearbeiter, 50))
            ' The reverse of the Anlegen condition: an inactive range or either date at 12/31/1899
            ' stores NULL in both Anfang and Ende, so a half range is never saved.
            If Me.ZeitraumAktiv = False OrElse
                UtilDate.NZ(Me.Anfang, #12/31/1899#) = #12/31/1899# OrElse UtilDate.NZ(Me.Ende, #12/31/1899#) = #12/31/1899# Then
                cmd.AddFeldWithValue("Anfang", DBNull.Value)
                cmd.AddFeldWithValue("Ende", DBNull.Value)
            Else
                cmd.AddFeldWithValue("Anfang", Me.Anfang)
                cmd.AddFeldWithValue("Ende", Me.Ende)
            End If
            cmd.AddFeldWithValue("Ganztägig", Me.Ganztägig)
            cmd.AddFeldWithValue("ZeitraumAktiv", Me.ZeitraumAktiv)
            cmd.AddFeldWithValue("Zuständiger", UtilString.NZLeft(Me.Zuständiger, 50))
            cmd.Execute()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing for ID &lt;= 0; the Herkunft set on the object decides which table the row is
    ''' deleted from.
    ''' </summary>
    Public Sub Löschen()
        If ID <= 0 Then Return

        ' The row is read before it is deleted, so the log entry below can show its stored Anfang,
        ' KundenNr and Beschreibung.
        Nachlesen()
        If Me.Herkunft = HerkunftArt.Terminplaner Then
            Dim cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand()
            cmd.CommandText = "DELETE FROM pm_Parkplatz WHERE ID=@ID"
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.ExecuteNonQuery()
        ElseIf Me.Herkunft = HerkunftArt.Auftragsannahme Then
            Dim cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand()
            cmd.CommandText = "DELETE FROM KT_AuftragsAnnahme_Park WHERE ID=@ID"
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.ExecuteNonQuery()
        End If

        ' For Auftragsannahme entries Nachlesen has set RessourceID to -1, so this lookup uses -1
        ' and the Monteur part of the log depends on what GetObjekt returns for it.
        Dim objekt As tpObjekt = tpObjekt.GetObjekt(Me.RessourceID)

        ' Written after the delete with an unkritisch level; Beschreibung is cut to 100
        ' characters, and Monteur stays empty when no object was found.
        ProgLog.Anlegen(ProgLog.EvrovanModul.Terminplaner, "Termin (über Parkplatz) gelöscht" &
                    " AnfangDatum:" & Me.Anfang.ToShortDateString & " " & Me.Anfang.ToShortTimeString &
                    " KdNr: " & Me.KundenNr & " Beschr.:" & UtilString.NZLeft(Beschreibung, 100) &
                    " Monteur:" & If(objekt IsNot Nothing, CStr(objekt.AngestelltenNr), Nothing) & " ID:" & Me.ID,
                    ProgLog.Wichtigkeit.unkritisch)
    End Sub

    ''' <summary>
    ''' Always reads from pm_Parkplatz whatever the Herkunft, and returns Nothing for ID &lt;= 0
    ''' instead of querying.
    ''' </summary>
    Public Function GetZeitstempel() As Byte()
        If Me.ID <= 0 Then Return Nothing
        Return tpConnect.SqlConnector.DLookUpResultObject("Zeitstempel", "pm_Parkplatz",
                                                "ID=" & Me.ID)
    End Function

End Class
