' Records working and pause times for one address in Adressen_Personal_Zeiten. A row counts as
' open while Bis <= Von; starting inserts such a row, and stopping sets Bis and the hours in
' Menge. Get_Status reads today's rows to find whether an open row exists. ZeitBuchen loads the
' weekly and monthly targets from Adressen and passes them to NeueZeitBuchen, which chooses
' between insert, update and delete. Every query filters on the AdrNummer and AdrGruppe fields, so
' these must be set first; AktiveMitarbeiterAbmelden overwrites them for each employee it visits.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class Zeiterfassung

    ''' <summary>
    ''' Together with AdrGruppe, this is the key of the person whose rows are read and written.
    ''' </summary>
    Public AdrNummer As Integer
    Public AdrGruppe As Short

    ''' <summary>
    ''' Get_Status only produces Abwesend, Anwesend, Pause and Undefiniert; Außerhaus and Krank are
    ''' never derived here.
    ''' </summary>
    Public Enum eMitarbeiterStatus
        Abwesend = 0
        Anwesend = 1
        Pause = 2
        Außerhaus = 3
        Krank = 4
        Undefiniert = 99
    End Enum
    ''' <summary>
    ''' Stored in the ZeitArt column. In Get_Status, Urlaub and Krank rows fall into the Undefiniert
    ''' case.
    ''' </summary>
    Public Enum eZeitArten
        Arbeitszeit = 1
        Pause = 2
        Urlaub = 3
        Krank = 4
    End Enum
    ''' <summary>
    ''' Selects the branch in NeueZeitBuchen. Start opens a row or rewrites an open one, Stopp
    ''' closes the open row, StartUndStopp overwrites it completely, and Neuanlage inserts only when
    ''' no open row exists.
    ''' </summary>
    Public Enum eBuchungsFunktionen
        Start = 1
        Stopp = 2
        StartUndStopp = 3
        Neuanlage = 4
    End Enum
    ''' <summary>
    ''' The values are character codes, so Chr(Art) stores one letter in the Art column; for
    ''' example, HomeOffice is stored as "H".
    ''' </summary>
    Public Enum AnwesenheitArt
        Laden = Asc("L")
        HomeOffice = Asc("H")
        Buechertisch = Asc("B")
        Dienstreise = Asc("D")
        Sonstige = Asc("S")
    End Enum



    ''' <summary>
    ''' OK is False when a booking is refused. ZeitGelöscht is True when a stop under three minutes
    ''' deleted the row instead of closing it.
    ''' </summary>
    Public Class NeueZeitBuchenResult
        Property OK As Boolean = False
        Property ZeitGelöscht As Boolean = False
    End Class

    ''' <summary>
    ''' Visits staff (Gruppe=4) that have a nonzero weekly or monthly target, in Suchname order.
    ''' With NurCheck set, it returns True at the first person who is present or on a pause and
    ''' books nothing. Otherwise it closes the open rows, and the result stays False.
    ''' </summary>
    Public Function AktiveMitarbeiterAbmelden(Optional ByVal NurCheck As Boolean = False) As Boolean
        AktiveMitarbeiterAbmelden = False
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData($"SELECT Nummer From Adressen Where Gruppe=4 AND (isnull(SollMengeMonat,0)<>0 OR isnull(SollMengeWoche,0)<>0) Order BY Suchname", False)

        For Each Dr As DataRow In dt.Rows
            ' This instance is reused for every employee, so after the loop the fields point to
            ' the last row visited.
            Me.AdrNummer = Dr("Nummer")
            Me.AdrGruppe = 4
            Dim Status As eMitarbeiterStatus = Me.Get_Status()
            If Status = eMitarbeiterStatus.Anwesend Then
                If NurCheck = False Then
                    ' Stops with Von = Bis = Now. NeueZeitBuchen may still ask the user a question
                    ' if fewer than three minutes have passed since the start.
                    Me.ZeitBuchen(eZeitArten.Arbeitszeit, AnwesenheitArt.Laden, Now, Now, eBuchungsFunktionen.Stopp)
                    Logging.Alert(Logging.LibrasModul.Personalverwaltung, "Zeiterfassung automatisch stopp: " & Dr("Nummer").ToString)
                Else
                    Return True
                End If
            ElseIf Status = eMitarbeiterStatus.Pause Then
                If NurCheck = False Then
                    ' The pause is closed first. The status is then read again, because the next
                    ' open row, if any, is now the working-time row.
                    Me.ZeitBuchen(eZeitArten.Pause, AnwesenheitArt.Laden, Now, Now, eBuchungsFunktionen.Stopp)
                    Logging.Alert(Logging.LibrasModul.Personalverwaltung, "Zeiterfassung automatisch Pause stopp: " & Dr("Nummer").ToString)
                    Status = Me.Get_Status()
                    If Status = eMitarbeiterStatus.Anwesend Then
                        Me.ZeitBuchen(eZeitArten.Arbeitszeit, AnwesenheitArt.Laden, Now, Now, eBuchungsFunktionen.Stopp)
                        Logging.Alert(Logging.LibrasModul.Personalverwaltung, "Zeiterfassung automatisch stopp: " & Dr("Nummer").ToString)
                    End If
                Else
                    Return True
                End If

            End If
        Next
    End Function

    ''' <summary>
    ''' Finds the newest open row booked today. For example, with a closed Pause row 12:00–12:30 and
    ''' an open Arbeitszeit row 08:00–08:00, the Pause row sets Abwesend and the loop goes on; the
    ''' Arbeitszeit row then returns Anwesend. If no row is open, the result is set by the oldest
    ''' row.
    ''' </summary>
    Public Function Get_Status() As eMitarbeiterStatus
        Get_Status = eMitarbeiterStatus.Abwesend
        ' Datediff(d, BuchungsDatum, now) = 0 restricts the query to rows booked today. ID DESC
        ' makes the newest booking come first.
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData("Select * from Adressen_Personal_Zeiten WHERE AdrNummer=" & AdrNummer & " And AdrGruppe=" & Me.AdrGruppe & " And Datediff(d, [Adressen_Personal_Zeiten].BuchungsDatum,'" & Now() & "')=0 ORDER BY ID DESC", False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Select Case dr("ZeitArt")
                    Case eZeitArten.Arbeitszeit
                        ' Bis <= Von marks an open row, because a Start booking inserts Bis equal
                        ' to Von.
                        If dr("Bis") <= dr("VOn") Then
                            Get_Status = eMitarbeiterStatus.Anwesend
                            Exit Function
                        Else
                            Get_Status = eMitarbeiterStatus.Abwesend
                        End If
                    Case eZeitArten.Pause
                        If dr("Bis") <= dr("VOn") Then
                            Get_Status = eMitarbeiterStatus.Pause
                            Exit Function
                        Else
                            Get_Status = eMitarbeiterStatus.Abwesend
                        End If
                    ' This does not exit the loop, so an older row can still overwrite
                    ' Undefiniert.
                    Case Else
                        Get_Status = eMitarbeiterStatus.Undefiniert
                End Select
            Next
        Else
            Return eMitarbeiterStatus.Abwesend
        End If

    End Function
    ''' <summary>
    ''' The targets come from the person's Adressen row; if that row is missing, the function
    ''' returns False without booking anything.
    ''' </summary>
    Public Function ZeitBuchen(ByVal ZeitArt As eZeitArten, ByVal Art As AnwesenheitArt, ByVal Von As DateTime, ByVal Bis As DateTime, ByVal Buchungsfunktion As eBuchungsFunktionen, Optional ByVal Bemerkung As String = "", Optional ByVal ExtraZeit As Integer = 0, Optional ByVal ZusatzPausenZeit As Integer = 0) As Boolean

        Dim Result As NeueZeitBuchenResult
        ' This is read before booking because after a Stopp the row is no longer open, and the
        ' lookup would fall back to Now.
        Dim AngemeldetVon_ZeitBuchung As DateTime = Me.getAngemeldetVonZeit(Now, ZeitArt)
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData("Select * from Adressen WHERE Nummer=" & AdrNummer & " And Gruppe=" & Me.AdrGruppe, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Shifts the time forward and collapses it to a single instant. For example, ExtraZeit
            ' 15 with Von 17:00 gives Von = Bis = 17:15 and appends " +15" to the remark. It also
            ' suppresses the evening bonus.
            If ExtraZeit > 0 Then
                Von = DateAdd(DateInterval.Minute, ExtraZeit, Von)
                Bis = Von
                Bemerkung &= " +" & ExtraZeit.ToString
            End If
            Result = NeueZeitBuchen(Now, ZeitArt, Art, Von, Bis, Bemerkung, Buchungsfunktion, Datentypen.UtilDouble.NZ(dt.Rows(0).Item("SollMengeWoche"), 0), Datentypen.UtilDouble.NZ(dt.Rows(0).Item("SollMengeMonat"), 0), ExtraZeit > 0)
            If Result.OK AndAlso Result.ZeitGelöscht = False Then
                If ZusatzPausenZeit > 0 Then
                    'statt einer 10min Pause wollen 2x 5min verbuchen:
                    If (Bis - AngemeldetVon_ZeitBuchung).TotalMinutes < ZusatzPausenZeit Then
                        ' Returns the stop result without booking the extra pause.
                        EvrovanMsgBox.Show("Pausenzeit muss kleiner als die Arbeitszeit sein. Sie wurden abgemeldet aber die zusätzliche Pausenzeit wurde nicht vermerkt", EvrovanMsgBoxStyle.ButtonOKOnly)
                        Return Result.OK
                    End If
                    ' Books a separate Pause row from Von to Von plus the minutes, as Neuanlage.
                    ' For example, after a stop at 17:00 with 10 minutes, the row is 17:00–17:10
                    ' with Menge 10/60 ≈ 0.17. Its result is not checked.
                    Dim neueAbmeldeZeit As DateTime = DateAdd(DateInterval.Minute, ZusatzPausenZeit, Von)
                    Me.NeueZeitBuchen(Now, eZeitArten.Pause, Art, Von, neueAbmeldeZeit, "", eBuchungsFunktionen.Neuanlage, Datentypen.UtilDouble.NZ(dt.Rows(0).Item("SollMengeWoche"), 0), Datentypen.UtilDouble.NZ(dt.Rows(0).Item("SollMengeMonat"), 0), False)
                End If
            End If
            Return Result.OK
        Else
        End If
    End Function

    'Bei Doppel-An/Abmeldungen, da hat man sich im falschen Fenster angemeldet und wieder sofort abgemeldet, hier die letzte Anmeldung finden
    Public Function getAngemeldetVonZeit(ByVal Buchungsdatum As DateTime, ByVal ZeitArt As eZeitArten) As DateTime
        ' Looks for an open row (Bis <= Von to the second) of this ZeitArt whose booking day is
        ' not before Buchungsdatum. If one is found, its Von is returned; if the ID is 0, the
        ' passed date is returned.
        Dim ID As Integer = Datentypen.UtilInt.NZ(SQLConnect.DLookUp("ID", "[Adressen_Personal_Zeiten]", "ZeitArt=" & ZeitArt & " AND AdrNummer=" & AdrNummer & " AND AdrGruppe=" & Me.AdrGruppe &
                                                         " AND Datediff(d, [Adressen_Personal_Zeiten].BuchungsDatum,'" & Buchungsdatum & "')<=0 " &
                                                         " AND (Datediff(s, [Adressen_Personal_Zeiten].Von,[Adressen_Personal_Zeiten].Bis)<=0)"), 0)
        If ID <> 0 Then
            Dim Von As DateTime = Datentypen.UtilDate.NZ(SQLConnect.DLookUp("Von", "[Adressen_Personal_Zeiten]", "ID=" & ID))
            Return Von
        Else
            Return Buchungsdatum

        End If
    End Function

    ''' <summary>
    ''' Uses the same open-row lookup as getAngemeldetVonZeit. When no open row exists, only
    ''' Neuanlage and Start lead to an insert.
    ''' </summary>
    Public Function NeueZeitBuchen(ByVal BuchungsDatum As DateTime, ByVal ZeitArt As eZeitArten, ByVal Art As AnwesenheitArt, ByVal Von As DateTime, ByVal Bis As DateTime, ByVal Bemerkung As String, ByVal Buchungsfunktion As eBuchungsFunktionen, ByVal SollZeit_Woche As Double, ByVal SollZeit_Monat As Double, Optional BonusZeitNichtBuchen As Boolean = False) As NeueZeitBuchenResult
        Dim Result As New NeueZeitBuchenResult
        Dim ID_Aktuell As Integer = Datentypen.UtilInt.NZ(SQLConnect.DLookUp("ID", "[Adressen_Personal_Zeiten]", "ZeitArt=" & ZeitArt & " AND AdrNummer=" & AdrNummer & " AND AdrGruppe=" & Me.AdrGruppe &
                                                             " AND Datediff(d, [Adressen_Personal_Zeiten].BuchungsDatum,'" & BuchungsDatum & "')<=0 " &
                                                              " AND (Datediff(s, [Adressen_Personal_Zeiten].Von,[Adressen_Personal_Zeiten].Bis)<=0)"), 0)

        Dim EintragFürDenTagVorhanden As Boolean = ID_Aktuell <> 0
        Dim Menge As Double = 0
        ' A new entry is refused while an open row of the same ZeitArt exists.
        If EintragFürDenTagVorhanden AndAlso Buchungsfunktion = eBuchungsFunktionen.Neuanlage Then
            EvrovanMsgBox.Show("Es gibt an diesem Tag bereits eine Buchung", EvrovanMsgBoxStyle.ButtonOKOnly, "Neue Buchung für den " & BuchungsDatum.ToShortDateString)
            Result.OK = False
            Return Result
        ElseIf EintragFürDenTagVorhanden AndAlso Buchungsfunktion = eBuchungsFunktionen.Start Then
            'wichtig ist die Bergründung der Eintrag ist zu einem TeilPausenzeit wenn dieser durch "zusätzliche Pausenzeit" in der Abmeldung entstand
            Dim sq As New SqlShortUpdate("Adressen_Personal_Zeiten", "ID=" & ID_Aktuell)
            ' Rewrites the open row instead of inserting a second one. Bis is left unchanged, so
            ' the row stays open as long as the new Von is not earlier than the old Bis.
            sq.AddFeldWithValue("ZeitArt", Datentypen.UtilInt.NZ(ZeitArt))
            sq.AddFeldWithValue("Von", Datentypen.UtilDate.NZ(Von))
            sq.AddFeldWithValue("Art", Datentypen.UtilString.NZ(Chr(Art)))
            If Datentypen.UtilString.IsStringLeer(Bemerkung) = False Then
                sq.AddFeldWithValue("Bemerkung", Datentypen.UtilString.NZ(Bemerkung))
            End If
            sq.Execute()
            Result.OK = True
            Return Result
        ElseIf EintragFürDenTagVorhanden AndAlso Buchungsfunktion = eBuchungsFunktionen.Stopp Then
            Dim vonA As DateTime = Datentypen.UtilDate.NZ(SQLConnect.DLookUp("Von", "[Adressen_Personal_Zeiten]", "ID=" & ID_Aktuell))
            ' DateDiff counts minute boundaries: Von 08:00:50 and Bis 08:02:10 give 2, which
            ' triggers the question. Yes deletes the row, and No keeps it running and returns OK =
            ' False.
            If DateDiff(DateInterval.Minute, vonA, Bis) < 3 Then
                If EvrovanMsgBox.Show("Es sind seit dem Start weniger als 3 Minuten vergangen", EvrovanMsgBoxStyle.ButtonYesNo, "Zeit löschen - Fehler", "Zeit weiter laufen lassen", "Zeit unter 3 Minuten") = EvrovanMsgBoxResult.EvrovanYes Then

                    AdrConnect.SqlConnector.RunSql("Delete From Adressen_Personal_Zeiten WHERE ID=" & ID_Aktuell, True, True, 30)
                    Result.OK = True
                    Result.ZeitGelöscht = True
                    Return Result
                Else
                    Result.OK = False
                    Return Result
                End If
            End If

            ' Adds the evening bonus from BonusZeit_Abends to Bis for working time. For example,
            ' Bis 17:00 with 10 minutes becomes 17:10.
            If ZeitArt = eZeitArten.Arbeitszeit AndAlso BonusZeitNichtBuchen = False Then 'wenn BonusZeitNichtBuchen = True dann am ende der Zeit keine Bonustime zurechnen
                Dim MinuteZum_ArbeitsEndZeitpunkt As Integer = Datentypen.UtilInt.NZ(SQLConnect.DLookUp("BonusZeit_Abends", "Adressen", "Nummer=" & AdrNummer & " AND Gruppe=" & Me.AdrGruppe))
                If MinuteZum_ArbeitsEndZeitpunkt <> 0 Then
                    Bis = DateAdd(DateInterval.Minute, MinuteZum_ArbeitsEndZeitpunkt, Bis) 'hier wird die Bonuszeit zugerechnet (saldierungsAnsicht zeigt richtung extraStunden gut)
                End If
            End If

            Dim sq As New SqlShortUpdate("Adressen_Personal_Zeiten", "ID=" & ID_Aktuell)
            sq.AddFeldWithValue("Bis", Datentypen.UtilDate.NZ(Bis))
            If Datentypen.UtilString.IsStringLeer(Bemerkung) = False Then
                sq.AddFeldWithValue("Bemerkung", Datentypen.UtilString.NZ(Bemerkung))
            End If
            ' Menge holds hours: Von 08:00 and Bis 17:10 give 550 / 60 ≈ 9.17.
            Menge = DateDiff(DateInterval.Minute, Datentypen.UtilDate.NZ(SQLConnect.DLookUp("Von", "[Adressen_Personal_Zeiten]", "ID=" & ID_Aktuell)), Bis) / 60
            sq.AddFeldWithValue("Menge", Datentypen.UtilDouble.NZ(Menge))
            sq.Execute()
            Result.OK = True
            Return Result
        ElseIf EintragFürDenTagVorhanden AndAlso Buchungsfunktion = eBuchungsFunktionen.StartUndStopp Then
            ' Overwrites kind, times, Art and hours of the open row in one update.
            Dim sq As New SqlShortUpdate("Adressen_Personal_Zeiten", "ID=" & ID_Aktuell)
            sq.AddFeldWithValue("ZeitArt", Datentypen.UtilString.NZ(ZeitArt))
            sq.AddFeldWithValue("Von", Datentypen.UtilDate.NZ(Von))
            sq.AddFeldWithValue("Bis", Datentypen.UtilDate.NZ(Bis))
            sq.AddFeldWithValue("Art", Datentypen.UtilString.NZ(Chr(Art)))
            Menge = DateDiff(DateInterval.Minute, Von, Bis) / 60
            sq.AddFeldWithValue("Menge", Datentypen.UtilDouble.NZ(Menge))
            If Datentypen.UtilString.IsStringLeer(Bemerkung) = False Then
                sq.AddFeldWithValue("Bemerkung", Datentypen.UtilString.NZ(Bemerkung))
            End If
            sq.Execute()
            Result.OK = True
            Return Result
        ElseIf EintragFürDenTagVorhanden = False AndAlso (Buchungsfunktion = eBuchungsFunktionen.Neuanlage OrElse Buchungsfunktion = eBuchungsFunktionen.Start) Then
            Dim sq As New SqlShortInsert("Adressen_Personal_Zeiten")
            sq.AddFeldWithValue("AdrNummer", Datentypen.UtilInt.NZ(AdrNummer))
            sq.AddFeldWithValue("AdrGruppe", Datentypen.UtilInt.NZ(Me.AdrGruppe))
            sq.AddFeldWithValue("ZeitArt", Datentypen.UtilInt.NZ(ZeitArt))
            sq.AddFeldWithValue("BuchungsDatum", Datentypen.UtilDate.NZ(BuchungsDatum))

            ' When work starts, the morning bonus from BonusZeit_Morgens is subtracted from Von,
            ' and Bis is set equal to Von so the row is open with Menge 0. For example, Von 08:00
            ' with a bonus of 15 gives Von = Bis = 07:45.
            If Buchungsfunktion = eBuchungsFunktionen.Start AndAlso ZeitArt = eZeitArten.Arbeitszeit Then
                Dim ExtraNormal As Integer = Datentypen.UtilInt.NZ(SQLConnect.DLookUp("BonusZeit_Morgens", "Adressen", "Nummer=" & AdrNummer & " AND Gruppe=" & Me.AdrGruppe))
                If ExtraNormal <> 0 Then
                    ExtraNormal *= -1
                    Von = DateAdd(DateInterval.Minute, ExtraNormal, Von)
                End If
                Bis = Von
            End If

            sq.AddFeldWithValue("Von", Datentypen.UtilDate.NZ(Von))
            sq.AddFeldWithValue("Bis", Datentypen.UtilDate.NZ(Bis))
            sq.AddFeldWithValue("Art", Datentypen.UtilString.NZ(Chr(Art)))
            Menge = DateDiff(DateInterval.Minute, Von, Bis) / 60
            sq.AddFeldWithValue("Menge", Datentypen.UtilDouble.NZ(Menge))
            If Datentypen.UtilString.IsStringLeer(Bemerkung) = False Then
                sq.AddFeldWithValue("Bemerkung", Datentypen.UtilString.NZ(Bemerkung))
            End If
            ' The person's current targets are copied into each new time row.
            sq.AddFeldWithValue("SollMengeWoche", Datentypen.UtilDouble.NZ(SollZeit_Woche))
            sq.AddFeldWithValue("SollMengeMonat", Datentypen.UtilDouble.NZ(SollZeit_Monat))
            sq.Execute()
            Result.OK = True
            Return Result
        End If
    End Function

    Public Sub New(AdrGruppe As Short, AdrNummer As Integer)
        Me.AdrGruppe = AdrGruppe
        Me.AdrNummer = AdrNummer
    End Sub
End Class
