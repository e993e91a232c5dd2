' Models one calendar appointment, keyed by ProjektId and LfdNr, which the SQL matches against
' pm_ProjektTeilaufgaben.LfdNr and pm_RessourcenBelegung.TeilaufgabeNr. A second class loads the
' name and colour of a pm_Projekte row. The query methods of tpTermin (other bookings, other
' series members, OutlookID, linked Vorgang and its status, reminder, booked objects) each run
' their own database lookup from the key fields, so those fields must be set first. TerminLoeschen
' builds on these queries: it may walk the user through dialogs, may remove a linked Vorgang and
' the entry referenced by the OutlookID, and then calls one of two stored procedures. The shared
' all-day settings are read from Vorgabe on every access and feed IsGanztägig.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Controls

' -- Hier finden sich alle Klassen der Terminplaner-Kalender.

#Region " Termin "
Public Class tpTermin

    'Properties:
    Protected m_ProjektId As Integer
    Protected m_LfdNr As Integer
    Protected m_Beschreibung As String
    Protected m_KdNr As Integer
    Protected m_KdName As String
    Protected m_KdName1 As String
    Protected m_KdName2 As String
    Protected m_KdStrasse As String
    Protected m_KdOrt As String
    Protected m_KdTel As String
    Protected m_Anfang As Date
    Protected m_Ende As Date
    ''' <summary>
    ''' Stored value only; GetDauer computes the span from Anfang and Ende on its own and never
    ''' writes this field.
    ''' </summary>
    Protected m_Dauer As Double
    Protected m_RessourceId As Integer
    Protected m_ProjektNr As String
    Protected m_VorgangNr As String
    ''' <summary>
    ''' Values above zero mark a series appointment for TerminLoeschen and
    ''' ExistsOtherTermineToSerie; zero or less is treated as a single appointment.
    ''' </summary>
    Protected m_SerienId As Integer
    Protected m_Sachbearbeiter As String ' nur zur Anzeige
    Protected m_Zuständiger As String ' nur zur Anzeige


    '#### Konstruktoren ####
    Public Sub New()
        ' -- nothing
    End Sub

    ''' <summary>
    ''' Sets only the key. The other fields keep their defaults until the caller fills them, and
    ''' most query methods need just these two values.
    ''' </summary>
    Public Sub New(ProjektId As Integer, LfdNr As Integer)
        Me.ProjektId = ProjektId
        Me.LfdNr = LfdNr
    End Sub

    ''' <summary>
    ''' Same as passing Me as t, with -1 as the resource id.
    ''' </summary>
    Public Function TerminLoeschen(Optional ShowMessages As Boolean = False) As Boolean
        Return TerminLoeschen(Me, ShowMessages)
    End Function

    ''' <summary>
    ''' Runs without dialogs. The given resource id is passed on only when ExistsOtherRessources
    ''' finds more than one booking; otherwise the procedure gets -1, as on the default path.
    ''' </summary>
    Public Function TerminLoeschen(RessIdToDelete As Integer) As Boolean
        Return TerminLoeschen(Me, RessIdToDelete, False)
    End Function

    ''' <summary>
    ''' -1 means that no single resource is singled out for the deletion.
    ''' </summary>
    Public Function TerminLoeschen(t As tpTermin, Optional ShowMessages As Boolean = False) As Boolean
        Return TerminLoeschen(t, -1, ShowMessages)
    End Function

    ''' <summary>
    ''' Chooses between two stored procedures: TP_TerminLoeschen for one appointment (ProjektId,
    ''' LfdNr and a resource id, -1 for none) and TP_SerienterminLoeschen for a whole SerienId.
    ''' selTerminSeriehauptsatz starts True, which selects the single-appointment procedure; a
    ''' dialog answer or the series check in step 3 can switch it. Returns True only after the
    ''' procedure ran without throwing.
    ''' </summary>
    Public Function TerminLoeschen(t As tpTermin, RessIdToDelete As Integer, Optional ShowMessages As Boolean = False) As Boolean
        Dim cmdTermin As New SqlCommand()
        Dim selTerminSeriehauptsatz As Boolean = True
        Dim excRessId As Integer = -1
        Dim oBC As OutlookCon
        Dim delTermin As tpTermin

        Try

            ' A null t falls back to this instance. Step 3 still tests t itself, so with a null t
            ' the series check there is skipped.
            If t Is Nothing Then
                delTermin = Me
            Else
                delTermin = t
            End If

            ' On the dialog path each dialog can return False before anything is deleted.
            If ShowMessages Then

                ' 1. Serientermin prüfen
                If delTermin.SerienId > 0 Then
                    ' Yes keeps the single-appointment procedure, No switches to the series
                    ' procedure, and any other answer aborts.
                    Dim dr As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Der Termin ist ein Serientermin!",
                                                                 EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureExclamation,
                                                                 "Termin löschen", "Serie löschen",
                                                                 "TerminKalender", "SerieLöschen")
                    Select Case dr
                        Case EvrovanMsgBoxResult.EvrovanYes
                            ' -- Delete serie
                            selTerminSeriehauptsatz = True
                        Case EvrovanMsgBoxResult.EvrovanNo
                            ' -- Delete just termin, which is clicked
                            selTerminSeriehauptsatz = False
                        Case Else
                            ' -- nothing
                            Return False
                    End Select
                End If

                ' 2. Andere Ressourcen an Termin beteiligt?
                '    Wenn im Kalender externe Termine reinkopiert werden, dann nur
                '    den externen Termin rauskopieren, um andere Monteure nicht noch zu belästigen ;-)
                If selTerminSeriehauptsatz AndAlso ExistsOtherRessources() Then
                    ' Yes passes this instance's RessourceId as excRessId, Cancel aborts, and any
                    ' other answer leaves excRessId at -1.
                    Dim dr As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Andere Monteure/Ressourcen sind an diesem Termin beteiligt!",
                                                                 EvrovanMsgBoxStyle.ButtonYesNoCustum,
                                                                 "Belegung löschen", "Termin löschen",
                                                                 "TerminKalender", "AndererMonteur")
                    Select Case dr
                        Case EvrovanMsgBoxResult.EvrovanYes
                            ' -- delete only this monteur and not the whole appointment 
                            excRessId = RessourceId
                        Case EvrovanMsgBoxResult.EvrovanCancel
                            ' -- nothing
                            Return False
                    End Select
                Else
                    ' Only non-series appointments get this plain confirmation, because a series
                    ' appointment was already asked in step 1. Anything but Yes aborts.
                    If delTermin.SerienId <= 0 Then
                        If EvrovanMsgBox.Show("Ausgewählten Termin",
                                           EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.PictureExclamation,
                                           "Löschen", "Nicht löschen",
                                           "TerminKalender", "TerminLöschen") <> EvrovanMsgBoxResult.EvrovanYes Then
                            Return False
                        End If
                    End If
                End If

                ' 4. Vorgang prüfen:
                If Not UtilString.IsStringLeer(delTermin.VorgangNr) Then
                    ' Number part of VorgangNr without its two-character suffix, e.g. "123401"
                    ' gives "1234". It is used both in the message and as the key for the Vorgang
                    ' deletion.
                    Dim vgNr As String = GetVorgangsNr_Nummer()
                    ' The user is offered to delete the linked Vorgang only when at most one
                    ' KT_ABA_Termin row carries its number and its status is not 1, 3 or 7.
                    ' Declining does not stop the appointment deletion. An accepted Vorgang
                    ' deletion runs before the appointment itself is deleted.
                    If (GetAnzahlTermineZuVorgang() < 2) AndAlso
                       Not IsVorgangInRechnungStatus() Then

                        If EvrovanMsgBox.Show("Für diesen Termin existiert ein Vorgang " & vgNr & "." & vbNewLine &
                                           "Soll der Vorgang gelöscht werden?",
                                           EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.DefaultButtonNo,
                                           "Vorgang löschen",
                                           "Vorgang nicht löschen",
                                           "TerminLöschen", "VorgangLöschen", "Vorgang löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                            ' --- Aufträge löschen:
                            If App.IsTest Then
                                ' !! -- Im Testmodus:
                                tpConnect.RegieAuftragLöschen(UtilString.NZ(vgNr))
                            Else
                                ' Outside test mode the Vorgang is removed by running
                                ' KopfDatenLoeschen through App.AccessApplication, with the number
                                ' passed as both arguments.
                                App.AccessApplication.Run("KopfDatenLoeschen", vgNr, vgNr)
                            End If


                        End If
                    End If
                End If

            Else
                ' Silent path: the given resource id limits the call only when the appointment has
                ' more than one booking; with a single booking -1 is kept.
                If RessIdToDelete <> -1 AndAlso ExistsOtherRessources() Then
                    excRessId = RessIdToDelete
                End If
            End If

            ' 3. Welche Aktion soll durchgeführt werden?
            If (Not t Is Nothing) AndAlso (t.SerienId > 0) AndAlso
               selTerminSeriehauptsatz Then
                ' When no other appointment shares the series, the series procedure is used even
                ' if the single-appointment procedure was chosen, and the call then carries
                ' @Hauptsatz = 1.
                If Not t.ExistsOtherTermineToSerie() Then
                    selTerminSeriehauptsatz = False
                End If
            End If

            ' -- Wenn Termin Outlookbezug hat, dann sofort löschen
            If InOutlookVorhanden() AndAlso
               UtilBool.NZ(tpConnect.SqlConnector.DLookUpResultObject("Wert", "Vorgaben", "Feldname='TerminOutlookMitLoeschen'")) Then
                ' Outlook-Teil:
                oBC = New OutlookCon
                ' The entry referenced by the OutlookID is removed before the database delete, and
                ' only when an OutlookID is stored and the Vorgaben field TerminOutlookMitLoeschen
                ' evaluates true. If the database call then throws, that entry is already gone.
                oBC.OutlookTerminLöschen(GetOutlookID())
            End If


            ' Parameters are added per branch below, so the command carries only those of the
            ' chosen procedure.
            cmdTermin.Connection = tpConnect.SqlConnector.GetSqlCon()
            cmdTermin.CommandType = CommandType.StoredProcedure

            ' Nun Löschaktion durchführen:

            If selTerminSeriehauptsatz Then
                cmdTermin.CommandText = "TP_TerminLoeschen"

                cmdTermin.Parameters.AddWithValue("@ProjektId", delTermin.ProjektId)
                cmdTermin.Parameters.AddWithValue("@LfdNr", delTermin.LfdNr)
                cmdTermin.Parameters.AddWithValue("@RessourceId", excRessId)

            Else
                cmdTermin.CommandText = "TP_SerienterminLoeschen"
                cmdTermin.Parameters.AddWithValue("@SerienId", delTermin.SerienId)

                ' -- Hauptsatz mitlöschen
                cmdTermin.Parameters.AddWithValue("@Hauptsatz", 1)
            End If

            ' No row count is checked; True means only that the call did not throw.
            cmdTermin.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' Err.Description holds the message of the caught exception. After the dialog the
            ' method falls through to Return False.
            MsgBox("#tpTermin.TerminLoeschen# " & vbNewLine & Err.Description,
                   MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Removes the booking of this instance's RessourceId through TP_TerminLoeschen, with no
    ''' dialogs, no series handling and no OutlookID or Vorgang cleanup. Ids below 1 return False
    ''' before any database access.
    ''' </summary>
    Public Function TerminBelegungLoeschen() As Boolean

        Try
            ' -- nur Termin-Ressource-Belegung löschen.
            If RessourceId < 1 Then
                Return False
            End If

            Dim cmdTermin As New SqlCommand()

            cmdTermin.Connection = tpConnect.SqlConnector.GetSqlCon()
            cmdTermin.CommandType = CommandType.StoredProcedure
            cmdTermin.CommandText = "TP_TerminLoeschen"

            cmdTermin.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmdTermin.Parameters.AddWithValue("@LfdNr", LfdNr)
            cmdTermin.Parameters.AddWithValue("@RessourceId", RessourceId)

            cmdTermin.ExecuteNonQuery()
            TerminBelegungLoeschen = True

        Catch ex As Exception
            MsgBox("#tpTermin.TerminBelegungLoeschen# " & vbNewLine & Err.Description,
                   MsgBoxStyle.Critical, "!!! Achtung !!!")
            TerminBelegungLoeschen = False
        End Try

    End Function

    ''' <summary>
    ''' True when pm_RessourcenBelegung holds more than one row for this appointment. One or zero
    ''' rows give False.
    ''' </summary>
    Public Function ExistsOtherRessources() As Boolean
        Dim tblRess As DataTable =
            tpConnect.SqlConnector.GetData(
                "SELECT RessourceID " &
                "FROM pm_RessourcenBelegung " &
                "WHERE ProjektID=" & ProjektId & " AND " &
                "TeilaufgabeNr=" & LfdNr)
        If tblRess.Rows.Count > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when another pm_ProjektTeilaufgaben row shares this SerienId. The own LfdNr is
    ''' excluded, so a series reduced to this appointment gives False.
    ''' </summary>
    Public Function ExistsOtherTermineToSerie() As Boolean
        Dim tblRess As DataTable =
            tpConnect.SqlConnector.GetData(
                "SELECT SerienID FROM pm_ProjektTeilaufgaben " &
                "WHERE SerienID=" & SerienId &
                " AND LfdNr<>" & LfdNr)
        If tblRess.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks one concrete booking: both the appointment row and a booking row for this RessourceId
    ''' must exist, joined on ProjektID and LfdNr/TeilaufgabeNr. Values are bound as parameters.
    ''' </summary>
    Public Function ExistsTerminAndRessBelegung() As Boolean
        Dim cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand()

        cmd.CommandText =
            " SELECT Count(*) " &
            "FROM pm_ProjektTeilaufgaben As pt " &
            "INNER JOIN pm_RessourcenBelegung As rb  " &
            " ON rb.ProjektID=pt.ProjektID AND rb.TeilaufgabeNr=pt.LfdNr " &
            " WHERE pt.ProjektID=@ProjektID AND pt.LfdNr=@LfdNr " &
            "AND rb.RessourceID=@RessourceID "
        cmd.Parameters.AddWithValue("@ProjektID", Me.ProjektId)
        cmd.Parameters.AddWithValue("@LfdNr", Me.LfdNr)
        cmd.Parameters.AddWithValue("@RessourceID", Me.RessourceId)

        Return (UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(cmd)) > 0)
    End Function

    ''' <summary>
    ''' Returns an empty string when the column is null, through isnull in the query.
    ''' </summary>
    Public Function GetOutlookID() As String
        Return tpConnect.SqlConnector.GetOneValue("SELECT isnull(OutlookID, '') As OutlookID FROM pm_ProjektTeilaufgaben WHERE ProjektID=" & m_ProjektId & " AND LfdNr=" & m_LfdNr)
    End Function

    ''' <summary>
    ''' Runs a database lookup on every call, through GetOutlookID.
    ''' </summary>
    Public Function InOutlookVorhanden() As Boolean

        If UtilString.IsStringLeer(GetOutlookID()) Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Needs a non-null VorgangNr, because its Length is read without a check; callers test
    ''' IsStringLeer first.
    ''' </summary>
    Public Function GetVorgangsNr_Nummer() As String
        Return UtilString.Left(VorgangNr, VorgangNr.Length - 2)
    End Function

    ''' <summary>
    ''' The two-character suffix that GetVorgangsNr_Nummer cuts off, e.g. "123401" gives "01".
    ''' </summary>
    Public Function GetVorgangsNr_LfdNr() As String
        Return UtilString.Right(VorgangNr, 2)
    End Function

    ''' <summary>
    ''' Returns -1 when no VorgangNr is set. Otherwise it counts KT_ABA_Termin rows whose Nummer
    ''' equals the number part, with single quotes doubled for the SQL literal. TerminLoeschen reads
    ''' a count below 2 as this appointment being the only one on the Vorgang.
    ''' </summary>
    Public Function GetAnzahlTermineZuVorgang() As Integer
        If UtilString.IsStringLeer(VorgangNr) Then
            Return -1
        Else
            Return tpConnect.SqlConnector.DCount("Nummer", "KT_ABA_Termin", "Nummer='" & GetVorgangsNr_Nummer().Replace("'", "''") & "'")
        End If
    End Function

    ''' <summary>
    ''' Returns -1 when no VorgangNr is set; otherwise the Art column of KleinteilKopf for the
    ''' number part, passed through UtilInt.NZ.
    ''' </summary>
    Public Function GetVorgangsStatus() As Integer
        If UtilString.IsStringLeer(VorgangNr) Then
            Return -1
        Else
            Return UtilInt.NZ(tpConnect.SqlConnector.DLookUp("Art", "KleinteilKopf", "Nummer='" & GetVorgangsNr_Nummer().Replace("'", "''") & "'"))
        End If
    End Function

    ''' <summary>
    ''' Only Art values 1, 3 and 7 give True; the -1 for a missing VorgangNr gives False.
    ''' TerminLoeschen offers the Vorgang deletion only when this returns False.
    ''' </summary>
    Public Function IsVorgangInRechnungStatus() As Boolean
        Select Case GetVorgangsStatus()
            Case 1, 3, 7
                Return True
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Reads only the first pm_TeilaufgabenMeldungen row of this appointment into a
    ''' tpErinnerungBase and returns Nothing when there is no row. A null column makes a conversion
    ''' throw, which shows a dialog and also returns Nothing, so the caller cannot tell the two
    ''' cases apart.
    ''' </summary>
    Public Function GetErinnerungBase() As tpErinnerungBase

        Try
            Dim tbl As DataTable = tpConnect.SqlConnector.GetData("SELECT ID, Zeitabstand, Meldung, UserId FROM pm_TeilaufgabenMeldungen WHERE ProjektId=" & CInt(ProjektId) & " AND LfdNr=" & CInt(LfdNr))
            If tbl.Rows.Count > 0 Then
                Dim en As New tpErinnerungBase()
                With tbl.Rows(0)
                    en.ID = CLng(.Item("ID"))
                    en.ProjektId = ProjektId
                    en.LfdNr = LfdNr
                    en.Zeitabstand = CDbl(.Item("Zeitabstand"))
                    en.Meldung = CStr(.Item("Meldung"))
                    en.UserId = CInt(.Item("UserId"))
                End With

                Return en
            End If

            Return Nothing
        Catch ex As Exception
            MsgBox("#tpTermin:GetErinnerung# " & vbNewLine &
                   "Beim abrufen der Seriendetails ist ein Fehler aufgetreten." & vbNewLine &
                   Err.Description, MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function GetDauer() As Double
        ' Minutes are counted from a fixed reference date and only their difference is used.
        ' DateDiff counts minute boundaries, so seconds play no part.
        Dim nStartMin As Integer = DateDiff(DateInterval.Minute, DateSerial(1899, 12, 31), Me.Anfang)
        Dim nEndMin As Integer = DateDiff(DateInterval.Minute, DateSerial(1899, 12, 31), Me.Ende)
        Dim nDauer As Double

        ' Hours rounded to two decimals: 08:00 to 09:20 is 80 minutes, 80 / 60 = 1.333, returned
        ' as 1.33. An Ende before Anfang gives a negative result.
        nDauer = Math.Round((nEndMin - nStartMin) / 60, 2)
        Return nDauer
    End Function

    ''' <summary>
    ''' Compares only hour and minute, never the date. With 06:00 and 10 hours the expected end is
    ''' 16:00, so an appointment from 06:00 to 16:00 on any day counts as all-day. With a start of
    ''' 20:00 and 10 hours the expected end is 06:00. Both settings are read again on each call.
    ''' </summary>
    Public Function IsGanztägig() As Boolean
        Dim dVorgabeAnfang As Date = VorgabeGanztägigAnfang()
        Dim dVorgabeEnde As DateTime = dVorgabeAnfang.AddHours(VorgabeGanztägigStunden)


        If Me.Anfang.Hour = dVorgabeAnfang.Hour AndAlso
           Me.Anfang.Minute = dVorgabeAnfang.Minute Then

            If Me.Ende.Hour = dVorgabeEnde.Hour AndAlso
               Me.Ende.Minute = dVorgabeEnde.Minute Then

                Return True
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns the resources booked to this appointment whose type is neither None nor StdMonteur,
    ''' ordered by SortID. TypBezeichnung comes from a left join and can be null before NZ. The
    ''' result is an empty list rather than Nothing when no rows match.
    ''' </summary>
    Public Function GetObjekte() As List(Of tpObjekt)
        Dim lAllObjekte As New List(Of tpObjekt)
        Dim tblObj As DataTable =
            tpConnect.SqlConnector.GetData(
                "SELECT o.RessourceID, o.Bezeichnung, o.AngestelltenNr, o.TypID, o.SortID, " &
                " ot.Bezeichnung As TypBezeichnung " &
                " FROM pm_Objekte As o " &
                " INNER JOIN pm_RessourcenBelegung As b ON o.RessourceId=b.RessourceId " &
                " LEFT JOIN pm_Objekttypen As ot ON ot.TypID=o.TypID " &
                " WHERE o.TypID<>" & CInt(tpObjekttyp.None) &
                " And o.TypID<>" & CInt(tpObjekttyp.StdMonteur) &
                " And b.ProjektId=" & CInt(ProjektId) &
                " And b.TeilaufgabeNr=" & CInt(LfdNr) &
                " ORDER BY o.SortID")
        If Not tblObj Is Nothing AndAlso tblObj.Rows.Count > 0 Then
            Dim nObjekt As tpObjekt
            For Each drObj As DataRow In tblObj.Rows
                nObjekt = New tpObjekt()
                nObjekt.RessourceId = UtilInt.NZ(drObj("RessourceID"))
                nObjekt.Bezeichnung = UtilString.NZ(drObj("Bezeichnung"))
                nObjekt.AngestelltenNr = UtilInt.NZ(drObj("AngestelltenNr"))
                nObjekt.TypId = UtilInt.NZ(drObj("TypID"))
                nObjekt.TypBezeichnung = UtilString.NZ(drObj("TypBezeichnung"))
                nObjekt.SortId = UtilInt.NZ(drObj("SortId"))

                lAllObjekte.Add(nObjekt)
            Next
        End If

        Return lAllObjekte
    End Function


    '###############################################################
    '##################### S T A T I C #############################
    '###############################################################
    Public Shared ReadOnly Property VorgabeGanztägigStunden As Double
        Get
            ' Read from the settings on every access, with "10" passed as the default.
            Dim stdGanzerTag As String = Vorgabe.GetVorgabewert("StundenGanzerTag", "10")
            ' A point is replaced by a comma before parsing, so an entry of 7.5 reaches
            ' UtilDouble.NZ as 7,5; 10 is the fallback passed to both NZ calls.
            Return UtilDouble.NZ(UtilString.NZ(stdGanzerTag.Replace(".", ","), "10"), 10)
        End Get
    End Property

    ''' <summary>
    ''' Returns a Date on 31.12.1899 that carries only the configured time of day, and IsGanztägig
    ''' uses just its Hour and Minute.
    ''' </summary>
    Public Shared ReadOnly Property VorgabeGanztägigAnfang As Date
        Get
            Dim sAnfangGanzerTag As String
            Dim sFields() As String
            Dim nHStart As Integer
            Dim nMinStart As Integer

            Try
                sAnfangGanzerTag =
                    UtilString.NZ(UtilControls.NZMaskedControl(
                        Vorgabe.GetVorgabewert("AnfangGanzerTag", "06:00"),
                        "06:00"), "06:00")
                ' 06:00 als Standardvorgabe für die Ganztagesgrenze

                sFields = sAnfangGanzerTag.Split(":"c)
                ' Accepts "HH:MM" or a bare hour: "7" gives 07:00 and "07:30" gives 07:30.
                If sFields.Count > 1 Then
                    nHStart = CInt(sFields(0))
                    nMinStart = CInt(sFields(1))
                Else
                    nHStart = CInt(sAnfangGanzerTag)
                End If

                ' ggf. Korrekturen
                If nHStart > 23 Then
                    ' An hour above 23 falls back to 6 and a minute above 59 falls back to 0;
                    ' negative values are left as they are.
                    nHStart = 6
                End If
                If nMinStart > 59 Then
                    nMinStart = 0
                End If
            Catch ex As Exception
                ' Any conversion failure, such as a non-numeric part, yields 06:00.
                nHStart = 6
                nMinStart = 0
            End Try


            ' Same reference day as the date used in GetDauer.
            Dim nDate As Date = #12/31/1899#
            nDate = nDate.AddHours(CDbl(nHStart)).AddMinutes(CDbl(nMinStart))

            Return nDate
        End Get
    End Property

#Region " PROPERTIES"

    Public Property ProjektId() As Integer
        Get
            Return m_ProjektId
        End Get
        Set(ByVal value As Integer)
            m_ProjektId = value
        End Set
    End Property

    Public Property LfdNr() As Integer
        Get
            Return m_LfdNr
        End Get
        Set(ByVal value As Integer)
            m_LfdNr = value
        End Set
    End Property

    Public Property Beschreibung() As String
        Get
            Return m_Beschreibung
        End Get
        Set(ByVal value As String)
            m_Beschreibung = value
        End Set
    End Property

    Public Property KdNr() As Integer
        Get
            Return m_KdNr
        End Get
        Set(ByVal value As Integer)
            m_KdNr = value
        End Set
    End Property

    Public Property Anfang() As Date
        Get
            Return m_Anfang
        End Get
        Set(ByVal value As Date)
            m_Anfang = value
        End Set
    End Property

    Public Property Ende() As Date
        Get
            Return m_Ende
        End Get
        Set(ByVal value As Date)
            m_Ende = value
        End Set
    End Property

    Public Property Dauer() As Double
        Get
            Return m_Dauer
        End Get
        Set(ByVal value As Double)
            m_Dauer = value
        End Set
    End Property

    Public Property KdName() As String
        Get
            Return m_KdName
        End Get
        Set(ByVal value As String)
            m_KdName = value
        End Set
    End Property

    Public Property KdName1() As String
        Get
            Return m_KdName1
        End Get
        Set(ByVal value As String)
            m_KdName1 = value
        End Set
    End Property

    Public Property KdName2() As String
        Get
            Return m_KdName2
        End Get
        Set(ByVal value As String)
            m_KdName2 = value
        End Set
    End Property

    Public Property KdStrasse() As String
        Get
            Return m_KdStrasse
        End Get
        Set(ByVal value As String)
            m_KdStrasse = value
        End Set
    End Property

    Public Property KdOrt() As String
        Get
            Return m_KdOrt
        End Get
        Set(ByVal value As String)
            m_KdOrt = value
        End Set
    End Property

    Public Property KdTel() As String
        Get
            Return m_KdTel
        End Get
        Set(ByVal value As String)
            m_KdTel = value
        End Set
    End Property

    Public Property VorgangNr() As String
        Get
            Return m_VorgangNr
        End Get
        Set(ByVal value As String)
            m_VorgangNr = value
        End Set
    End Property

    Public Property SerienId() As Integer
        Get
            Return m_SerienId
        End Get
        Set(ByVal value As Integer)
            m_SerienId = value
        End Set
    End Property

    Public Property RessourceId() As Integer
        Get
            Return m_RessourceId
        End Get
        Set(ByVal value As Integer)
            m_RessourceId = value
        End Set
    End Property

    Public Property ProjektNr() As String
        Get
            Return m_ProjektNr
        End Get
        Set(ByVal value As String)
            m_ProjektNr = value
        End Set
    End Property

    Public Property Sachbearbeiter() As String
        Get
            Return m_Sachbearbeiter
        End Get
        Set(ByVal value As String)
            m_Sachbearbeiter = value
        End Set
    End Property

    Public Property Zuständiger() As String
        Get
            Return m_Zuständiger
        End Get
        Set(ByVal value As String)
            m_Zuständiger = value
        End Set
    End Property
#End Region
End Class
#End Region

#Region " Terminart und OutlookKalender "

''' <summary>
''' Reads its data from pm_Projekte: the ProjektId key, Bezeichnung (held in Bezeichung) and Farbe.
''' Its appointments are the pm_ProjektTeilaufgaben rows with the same ProjektId, as GetTerminCount
''' counts them.
''' </summary>
Public Class tpTerminart
    'Properties:
    Protected m_ProjektId As Integer
    Protected m_Bezeichung As String
    Protected m_Farbe As Integer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets only the key; Nachlesen must be called to load name and colour.
    ''' </summary>
    Public Sub New(ProjektId As Integer)
        Me.m_ProjektId = ProjektId
    End Sub


    ''' <summary>
    ''' Does nothing for a ProjektId of zero or below, and keeps the current values when no row is
    ''' found.
    ''' </summary>
    Public Sub Nachlesen()
        Dim tbl As DataTable

        If ProjektId <= 0 Then
            Exit Sub
        End If

        tbl = tpConnect.SqlConnector.GetData("SELECT Bezeichnung, Farbe FROM pm_Projekte WHERE ProjektID=" & ProjektId)
        If Not tbl Is Nothing AndAlso
           tbl.Rows.Count > 0 Then
            Bezeichung = UtilString.NZ(tbl.Rows(0).Item("Bezeichnung"))
            Farbe = UtilInt.NZ(tbl.Rows(0).Item("Farbe"))
        End If
    End Sub

    ''' <summary>
    ''' Returns a new tpTerminartOutlookKalender for the same ProjektId, already loaded through its
    ''' Nachlesen.
    ''' </summary>
    Public Function GetTerminartOutlookKalender() As tpTerminartOutlookKalender
        Dim tp As New tpTerminartOutlookKalender(ProjektId)
        tp.Nachlesen()
        Return tp
    End Function

    ''' <summary>
    ''' Loads every matching row just to count them.
    ''' </summary>
    Public Function GetTerminCount() As Integer
        Dim tblTarr As DataTable = tpConnect.SqlConnector.GetData("SELECT ProjektId, LfdNr FROM pm_ProjektTeilaufgaben WHERE ProjektId=" & CInt(m_ProjektId))

        Return tblTarr.Rows.Count
    End Function

    ''' <summary>
    ''' Ids of zero or below return False without a query.
    ''' </summary>
    Public Function Exists() As Boolean

        If ProjektId <= 0 Then
            Return False
        End If

        Return (tpConnect.SqlConnector.DCount("ProjektID", "pm_Projekte", "ProjektID=" & ProjektId) > 0)

    End Function

    ''' <summary>
    ''' Builds a temporary instance so that the shared check and the instance check stay the same.
    ''' </summary>
    Public Shared Function Exists(ProjektID As Integer) As Boolean
        Dim tb As New tpTerminart(ProjektID)

        Return tb.Exists
    End Function

    ''' <summary>
    ''' Takes whatever ProjektID above zero DLookUp returns; the query gives no ordering.
    ''' </summary>
    Public Shared Function GetFirstProjektID() As Integer
        Return UtilInt.NZ(tpConnect.SqlConnector.DLookUp("ProjektID", "pm_Projekte", "ProjektID>0"))
    End Function

    ''' <summary>
    ''' Shared lookup of the name for an id, without creating an instance.
    ''' </summary>
    Public Shared Function GetBezeichnung(ProjektID As Integer) As String

        Return UtilString.NZ(tpConnect.SqlConnector.DLookUp("Bezeichnung", "pm_Projekte", "ProjektID=" & ProjektID))
    End Function

    Public Property ProjektId() As Integer
        Get
            Return m_ProjektId
        End Get
        Set(ByVal value As Integer)
            m_ProjektId = value
        End Set
    End Property

    Public Property Bezeichung() As String
        Get
            Return m_Bezeichung
        End Get
        Set(ByVal value As String)
            m_Bezeichung = value
        End Set
    End Property

    Public Property Farbe() As Integer
        Get
            Return m_Farbe
        End Get
        Set(ByVal value As Integer)
            m_Farbe = value
        End Set
    End Property
End Class

#End Region
