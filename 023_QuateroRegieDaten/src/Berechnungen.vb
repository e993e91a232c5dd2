' Calculates figures for one work order, keyed by VorgangsNummer and, for logged hours, by the
' appointment number LfdNr_Termin; both must be set through a constructor or property before any
' method that queries the database. Time helpers convert between minutes and hours and round clock
' times or hour amounts to the interval in globalVorgaben.KT_ABA_StundenRundenAuf. Uninvoiced
' hours are summed from Kt_ABA_Online_Stunden, rounded, priced with a fitter's rate from Monteure,
' and can be written as a labour position. The stored procedure Regie_ZuschlägeBerechnen computes
' totals, which land in the public Gesamt properties and TextPos for callers to read afterwards.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports System.Data.SqlClient
Imports System.Data
Public Class Berechnungen
    ''' <summary>
    ''' Unit of an incoming time value; each conversion method accepts only one unit, and
    ''' ArbeitsEinheiten is rejected by both with a message and a result of 0.
    ''' </summary>
    Public Enum ZeitArten
        Minuten = 1
        ArbeitsEinheiten = 2
        Stunden = 3
    End Enum
    ''' <summary>
    ''' Selects how ABA_ZeitRunden rounds: snap a clock time to the next interval, or round the span
    ''' since a start time.
    ''' </summary>
    Public Enum ZeitenRundungsArt
        RundenAufIntervall = 1
        RundenZeitSpanne = 2
    End Enum
    ''' <summary>
    ''' Order number embedded as a quoted string literal in every lookup and passed to the stored
    ''' procedure.
    ''' </summary>
    Public Property VorgangsNummer As String
    Public Property LfdNr_Termin As String
    ''' <summary>
    ''' This and the three totals below, plus TextPos, are overwritten by each run of the
    ''' stored-procedure overload of VorgangSummeBerechnen and are unset before the first run.
    ''' </summary>
    Public Property GesamtSumme As Double
    Public Property GesamtMaterial As Double
    Public Property GesamtLohn As Double
    Public Property Gesamt_Mwst As Double
    Public Property TextPos As String


    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal, e.g. A'B
    ''' becomes A''B.
    ''' </summary>
    Private Shared Function SqlText(Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function


    ''' <summary>
    ''' Multiplier from the order header; a missing or zero value falls back to
    ''' globalVorgaben.MultiVorgabe, and if that is also zero, to 1, so the result is never 0.
    ''' </summary>
    Public Function Get_ZuschlagMulti_Vorgang() As Double
        Dim Quelle As Object = RegieAuftrag.SqlConnector.DLookUp("ZuschlagMulti", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'")

        Get_ZuschlagMulti_Vorgang = UtilDouble.NZ(Quelle, 0)
        If UtilDouble.NZ(Get_ZuschlagMulti_Vorgang, 0) = 0 Then
            Get_ZuschlagMulti_Vorgang = UtilDouble.NZ(globalVorgaben.MultiVorgabe, 1)
            If Get_ZuschlagMulti_Vorgang = 0 Then
                Get_ZuschlagMulti_Vorgang = 1
            End If
        End If

    End Function


    ''' <summary>
    ''' Only hour input is converted (hours times 60, e.g. 1.5 h gives 90); passing Minuten falls
    ''' into Case Else, shows a message and returns 0.
    ''' </summary>
    Public Function InMinutenWandeln(Wert As Double, Art As ZeitArten) As Double
        Try
            Select Case Art
                Case ZeitArten.Stunden
                    InMinutenWandeln = UtilDouble.NZ(Wert, 0) * 60
                Case ZeitArten.ArbeitsEinheiten
                    InMinutenWandeln = 0
                    EvrovanMsgBox.Show("Der Status Arbeitseinheiten ist noch nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
                Case Else

                    EvrovanMsgBox.Show("InMinutenWandeln: Status nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
                    InMinutenWandeln = 0
            End Select

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Only minute input is converted: minutes divided by 60, passed to SetNachkomma with two
    ''' decimals, so 90 minutes gives 1.5; any other unit shows a message and returns 0.
    ''' </summary>
    Public Function InStundenWandeln(Wert As Double, Art As ZeitArten) As Double

        Try
            Select Case Art
                Case ZeitArten.Minuten
                    InStundenWandeln = UtilDouble.SetNachkomma((UtilDouble.NZ(Wert, 0) / 60), 2)
                Case ZeitArten.ArbeitsEinheiten
                    InStundenWandeln = 0
                    EvrovanMsgBox.Show("Der Status Arbeitseinheiten ist noch nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
                Case Else
                    EvrovanMsgBox.Show("InStundenWandeln: Status nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
                    InStundenWandeln = 0
            End Select

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Interval code 1, 2 or 3 (quarter, half, full hour) comes from global settings; 0 returns
    ''' Zeit unchanged. StartZeit is only read by the span mode and defaults to the minimum date.
    ''' </summary>
    Public Function ABA_ZeitRunden(Zeit As Date, Optional Art As ZeitenRundungsArt = ZeitenRundungsArt.RundenAufIntervall, Optional StartZeit As Date = Nothing) As Date

        Dim Stunde As Integer
        Dim Minute As Integer
        Dim Vorgabe As Integer


        Stunde = Zeit.Hour
        Minute = Zeit.Minute

        Vorgabe = UtilInt.NZ(globalVorgaben.KT_ABA_StundenRundenAuf, 0)
        If Vorgabe = 0 Then
            Return Zeit
        End If

        ' Snap mode always moves forward: quarter hours turn 10:20 into 10:30 (20+15=35, above 30)
        ' and 10:46 into 11:00 (61 exceeds 60); a time exactly on the hour gains 15 minutes.
        If Art = ZeitenRundungsArt.RundenAufIntervall Then
            Select Case Vorgabe
                Case 1 'viertel Stunden
                    Minute = Minute + 15
                    If Minute > 60 Then
                        Minute = 0
                        Stunde = Stunde + 1
                    Else
                        If Minute > 45 Then
                            Minute = 45
                        ElseIf Minute > 30 Then
                            Minute = 30
                        Else
                            Minute = 15
                        End If
                    End If
                ' Half hours: 10:20 gives 50 and so 10:30, 10:30 gives 60 which is not above 60
                ' and stays 10:30, 10:31 gives 61 and moves to 11:00.
                Case 2 'Halbe Stunden
                    Minute = Minute + 30
                    If Minute > 60 Then
                        Minute = 0
                        Stunde = Stunde + 1
                    Else
                        Minute = 30
                    End If
                Case 3 'volle Stunden
                    Minute = 0
                    Stunde = Stunde + 1
                Case Else 'keine Rundung
            End Select
            ' The result is rebuilt from hour and minute text only, so the date part of Zeit is
            ' not carried into the returned value.
            Return CDate(Format(CDate(Stunde.ToString & ":" & Minute.ToString), "HH:mm"))

        ElseIf Art = ZeitenRundungsArt.RundenZeitSpanne Then

            ' Elapsed time in whole minutes converted to hours; only the fractional part is
            ' rounded below, the whole hours are kept.
            Dim Stunden As Double = DateDiff("n", StartZeit, Zeit) / 60
            Dim Dezi As Double = Stunden - Fix(Stunden)

            ' Example for quarter hours: start 08:00, Zeit 10:20 gives 2.333 h; 0.333+0.25=0.583
            ' is above 0.5, so 0.5, and the result is 08:00 plus 150 minutes, 10:30.
            Select Case Vorgabe
                Case 1 'viertel Stunden
                    Dezi = Dezi + 0.25
                    If Dezi > 1 Then
                        Dezi = 1
                    Else
                        If Dezi > 0.75 Then
                            Dezi = 0.75
                        ElseIf Dezi > 0.5 Then
                            Dezi = 0.5
                        Else
                            Dezi = 0.25
                        End If
                    End If
                Case 2 'Halbe Stunden
                    Dezi = Dezi + 0.5
                    If Dezi > 1 Then
                        Dezi = 1
                    Else
                        Dezi = 0.5
                    End If
                Case 3 'volle Stunden
                    Dezi = Dezi + 1
                Case Else 'keine Rundung
            End Select

            ' Adds the rounded hours back onto StartZeit as minutes, so the returned value keeps
            ' StartZeit's date.
            Return DateAdd("n", (Fix(Stunden) + Dezi) * 60, StartZeit)
        Else
            Return Zeit
        End If

    End Function


    ''' <summary>
    ''' Rounds an hour amount up using the same interval codes as ABA_ZeitRunden; zero or missing
    ''' input returns 0.
    ''' </summary>
    Public Function ABA_StundenRunden(Stunden As Double) As Double

        Dim Ganz As Integer
        Dim Dezi As Double
        Dim Vorgabe As Integer

        If UtilDouble.NZ(Stunden, 0) = 0 Then
            Return 0
        End If
        Vorgabe = UtilInt.NZ(globalVorgaben.KT_ABA_StundenRundenAuf, 0)

        Dezi = Stunden - Fix(Stunden)

        ' Whole hours and a zero setting pass through unchanged, unlike snap mode in
        ' ABA_ZeitRunden, where a full hour still gains an interval.
        If (Vorgabe = 0) Or (Dezi = 0) Then
            ABA_StundenRunden = Stunden
            Exit Function
        End If


        ' Quarter example: 2.1 gives 0.35, which is not above 0.5, so 0.25 and 2.25; 2.8 gives
        ' 1.05, above 1, so 3.0. Half example: 2.4 gives 0.9, so 2.5.
        Select Case Vorgabe
            Case 1 'viertel Stunden
                Dezi = Dezi + 0.25
                If Dezi > 1 Then
                    Dezi = 1
                Else
                    If Dezi > 0.75 Then
                        Dezi = 0.75
                    ElseIf Dezi > 0.5 Then
                        Dezi = 0.5
                    Else
                        Dezi = 0.25
                    End If
                End If
            Case 2 'Halbe Stunden
                Dezi = Dezi + 0.5
                If Dezi > 1 Then
                    Dezi = 1
                Else
                    Dezi = 0.5
                End If
            Case 3 'volle Stunden
                Dezi = Dezi + 1
            Case Else 'keine Rundung
        End Select

        Return Fix(Stunden) + Dezi

    End Function


    ''' <summary>
    ''' Without LfdNr_Termin the user is told and 0 is returned, because the sum is restricted to
    ''' one appointment.
    ''' </summary>
    Public Function Stunden_Aus_Tabelle_Ermitteln() As Double
        Dim Online As New Daten(VorgangsNummer, LfdNr_Termin)
        Dim Stunden As Double

        If UtilString.IsStringLeer(LfdNr_Termin) Then
            EvrovanMsgBox.Show("Die laufende Nummer des Arbeitsauftrages wurde nicht übergeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Stunden_Aus_Tabelle_Ermitteln = 0
            Exit Function
        End If
        ' Sums duration minus break per row, nulls counted as 0, over rows of this order and
        ' appointment not yet flagged as invoiced, then limits the result to two decimals.
        Stunden = UtilDouble.NZ(RegieAuftrag.SqlConnector.DSum("ISnull(Dauer,0)-Isnull(Pause,0)", "Kt_ABA_Online_Stunden", "KopfNummer='" & SqlText(VorgangsNummer) & "' AND LfdNr_Termin='" & SqlText(LfdNr_Termin) & "' AND Verrechnet=0"), 0)
        Return UtilDouble.SetNachkomma(UtilDouble.NZ(Stunden, 0), 2)

    End Function


    ''' <summary>
    ''' Returns its results through the ByRef arguments: rounded uninvoiced hours plus the fitter's
    ''' billing rate and own labour cost per hour.
    ''' </summary>
    Public Sub Lohn_Stunden_Aus_Tabelle(MonteurNummer As Integer, ByRef VerrechnungsStatzProStunde As Double, ByRef LohnKostenProStunde As Double, ByRef LohnStunden As Double, Optional AlsVerrechnetMarkieren As Boolean = False)

        Dim Online As New Daten(VorgangsNummer, LfdNr_Termin)

        LohnStunden = UtilDouble.NZ(Stunden_Aus_Tabelle_Ermitteln(), 0)
        ' Rounding and optional marking run only when the hour sum is non-zero; marking the rows
        ' as invoiced removes them from later sums in Stunden_Aus_Tabelle_Ermitteln.
        If UtilInt.NZ(LohnStunden, 0) <> 0 Then

            LohnStunden = ABA_StundenRunden(LohnStunden)

            If AlsVerrechnetMarkieren Then
                Online.ABA_Stunden_AufVerrechnetSetzen()
            End If
        End If

        ' Rates are loaded even when no hours were found, so callers always receive the fitter's
        ' current rates.
        Dim Monteur As New Monteure(MonteurNummer)
        Monteur.MonteurLohnkostenErmitteln()
        VerrechnungsStatzProStunde = Monteur.VerrechnungsStatzProStunde
        LohnKostenProStunde = Monteur.LohnKostenProStunde_Eigen

    End Sub

    ''' <summary>
    ''' Labour amount is billing rate times rounded hours, e.g. 2.25 h at 60 gives 135; rows are
    ''' never marked as invoiced here because False is passed.
    ''' </summary>
    Public Function Get_StundenLohnposSummeInEuro(MonteurNummer As Integer, Optional MitMeldung As Boolean = True) As Double
        Dim LohnStunden As Double
        Dim LohnKostenProStunde As Double
        Dim LohnSumme As Double
        Dim VerrechnungsStzeProStunde As Double


        If UtilString.IsStringLeer(LfdNr_Termin) Then
            EvrovanMsgBox.Show("Die laufende Nummer des Arbeitsauftrages wurde nicht übergeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Get_StundenLohnposSummeInEuro = 0
            Exit Function
        End If

        Call Lohn_Stunden_Aus_Tabelle(MonteurNummer, VerrechnungsStzeProStunde, LohnKostenProStunde, LohnStunden, False)
        ' The check uses the billing rate, not the own-cost rate; a zero rate ends with 0 and an
        ' optional message.
        If UtilDouble.NZ(VerrechnungsStzeProStunde, 0) = 0 Then
            If MitMeldung = True Then
                EvrovanMsgBox.Show("Bei dem Monteur wurde keine Lohnkosten pro Stunde hinterlegt - Berechnung nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
            Get_StundenLohnposSummeInEuro = 0
            Exit Function
        End If

        If LohnStunden <> 0 Then
            LohnSumme = VerrechnungsStzeProStunde * UtilDouble.NZ(LohnStunden, 0)
            Get_StundenLohnposSummeInEuro = LohnSumme
            Exit Function
        Else
            If MitMeldung = True Then
                EvrovanMsgBox.Show("Bei diesem Auftrag ist keine Arbeitszeit hinterlegt - Berechnung nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
            Get_StundenLohnposSummeInEuro = 0
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Adds a labour position only after the user confirms; each confirmed call adds another
    ''' position even if one exists, as the prompt warns.
    ''' </summary>
    Public Sub LohnPositionEinfügen(Stunden As Double, StundenLohn As Double, Optional PositionsBeschreibung As String = "", Optional MonteurNummer As Integer = 0)
        Dim Vorgabe As New Vorgaben

        If EvrovanMsgBox.Show("Möchten Sie die benötigten Stunden jetzt in eine Lohnposition wandeln. Sollten Sie dies bereits getan haben, wird eine weitere Lohnposition angelegt", EvrovanMsgBoxStyle.ButtonYesNo, "In Lohnpos wandeln", "nicht wandeln", "Lohnposition erstellen") = EvrovanMsgBoxResult.EvrovanNo Then
            Exit Sub
        End If

        ' Quantity is the hours and both price fields get the same hourly rate.
        Dim Positionsdaten As New Positionsdaten(VorgangsNummer)
        Positionsdaten.AddArtikel_Lohn()
        Positionsdaten.Stueck = UtilDouble.NZ(Stunden)
        Positionsdaten.Vk1 = UtilDouble.NZ(StundenLohn)
        Positionsdaten.Vk2 = Positionsdaten.Vk1

        If UtilString.IsStringLeer(PositionsBeschreibung) Then
            PositionsBeschreibung = UtilString.NZ(globalVorgaben.Stunden_Text)
        End If

        ' Setting values "2" and "3" append the fitter's SuchName or Name1 from Adressen, looked
        ' up with Gruppe=4 and MonteurNummer.
        If globalVorgaben.Stunden_Text = "2" Then
            PositionsBeschreibung = PositionsBeschreibung & " " & UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("SuchName", "Adressen", "Nummer=" & MonteurNummer & " AND Gruppe=4"), 0)
        ElseIf globalVorgaben.Stunden_Text = "3" Then
            PositionsBeschreibung = PositionsBeschreibung & " " & UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & MonteurNummer & " AND Gruppe=4"), 0)
        End If
        ' Description is cut to 40 characters before the position is saved.
        Positionsdaten.Text1 = UtilString.Left(PositionsBeschreibung, 40)
        Positionsdaten.DatenSchreiben()

    End Sub

    ''' <summary>
    ''' Tax factor from the order header; a missing or zero value falls back to
    ''' globalVorgaben.MwstSatz_Voll.
    ''' </summary>
    Public Function GetMwstFaktorFromVorgang() As Double


        Dim Quelle As Object = RegieAuftrag.SqlConnector.DMax("Mwst", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'")
        GetMwstFaktorFromVorgang = CDbl(Quelle)

        If UtilDouble.NZ(GetMwstFaktorFromVorgang, 0) = 0 Then
            GetMwstFaktorFromVorgang = globalVorgaben.MwstSatz_Voll
        End If
        GetMwstFaktorFromVorgang = UtilDouble.NZ(GetMwstFaktorFromVorgang, 1)

    End Function

    ''' <summary>
    ''' Recalculates the whole order: the position range is the lowest to highest Zähler of its
    ''' elements, with running number and AktZähler 0.
    ''' </summary>
    Public Sub VorgangSummeBerechnen(Optional MitMeldung As Boolean = True)

        Dim VonPos As Long
        Dim BisPos As Long
        Dim KalkulationsArt As String

        Dim AktuelleLaufendeNummer As Long = 0

        VonPos = RegieAuftrag.SqlConnector.DMin("Zähler", "KleinteilElemente", "KopfNummer='" & SqlText(VorgangsNummer) & "'")
        BisPos = RegieAuftrag.SqlConnector.DMax("Zähler", "KleinteilElemente", "KopfNummer='" & SqlText(VorgangsNummer) & "'")
        KalkulationsArt = RegieAuftrag.SqlConnector.DMax("KalkulationsArt", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'")

        VorgangSummeBerechnen(VonPos, BisPos, KalkulationsArt, AktuelleLaufendeNummer, MitMeldung, 0)

    End Sub
    ''' <summary>
    ''' True when either release flag is set on the header; Or evaluates both lookups each time.
    ''' </summary>
    Public Function VorgangGesperrt() As Boolean
        Return UtilBool.NZ(RegieAuftrag.SqlConnector.DLookUp("VomMonteurFreigegeben", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'"), 0) Or UtilBool.NZ(RegieAuftrag.SqlConnector.DLookUp("ZurVerrechnungFreigegeben", "KleinteilKopf", "Nummer='" & SqlText(VorgangsNummer) & "'"), 0)
    End Function
    ''' <summary>
    ''' Runs Regie_ZuschlägeBerechnen over positions VonPos..BisPos; KalkulationsArt "L" maps to 1
    ''' and every other value, including empty, to 2.
    ''' </summary>
    Public Sub VorgangSummeBerechnen(VonPos As Long, BisPos As Long, KalkulationsArt As String, AktuelleLaufendeNummer As Long, Optional MitMeldung As Boolean = True, Optional AktZähler As Long = 0)
        Dim Kommando As New SqlClient.SqlCommand
        Dim KalkulationsArtIntern As Integer
        Dim Meldung As String


        If KalkulationsArt = "L" Then
            KalkulationsArtIntern = 1
        Else
            KalkulationsArtIntern = 2
        End If

        ' Uses the connector's connection directly; the command is executed without opening or
        ' closing it here.
        Kommando.Connection = RegieAuftrag.SqlConnector.GetSqlCon
        Kommando.CommandType = CommandType.StoredProcedure
        Kommando.CommandText = "Regie_ZuschlägeBerechnen"
        Kommando.Parameters.AddWithValue("@IN_KopfNummer", VorgangsNummer)
        Kommando.Parameters.AddWithValue("@IN_VonPos", VonPos)
        Kommando.Parameters.AddWithValue("@IN_BisPos", BisPos)
        Kommando.Parameters.AddWithValue("@IN_VKwaehlen", KalkulationsArtIntern)
        Kommando.Parameters.AddWithValue("@IN_AktuelleLaufendeNummer", AktuelleLaufendeNummer)
        ' Unit-price input is always 0, and AktZähler is not passed to the procedure.
        Kommando.Parameters.AddWithValue("@IN_PaketEinzelPreis", 0)
        ' Output sizes cap the position text at 40 and the message at 200 characters.
        Kommando.Parameters.Add("@Out_TextPos", SqlDbType.NVarChar, 40)
        Kommando.Parameters("@Out_TextPos").Direction = ParameterDirection.Output
        Kommando.Parameters.Add("@Out_Meldung", SqlDbType.NVarChar, 200)
        Kommando.Parameters("@Out_Meldung").Direction = ParameterDirection.Output
        Kommando.Parameters.Add("@Out_Result", SqlDbType.Float)
        Kommando.Parameters("@Out_Result").Direction = ParameterDirection.Output
        Kommando.Parameters.Add("@Out_Material", SqlDbType.Float)
        Kommando.Parameters("@Out_Material").Direction = ParameterDirection.Output
        Kommando.Parameters.Add("@Out_Lohn", SqlDbType.Float)
        Kommando.Parameters("@Out_Lohn").Direction = ParameterDirection.Output

        Kommando.ExecuteNonQuery()
        GesamtSumme = UtilDouble.NZ(Kommando.Parameters("@Out_Result").Value, 0)
        ' The value-added total is the base total times the factor from GetMwstFaktorFromVorgang,
        ' which runs another header query.
        Gesamt_Mwst = GesamtSumme * GetMwstFaktorFromVorgang()
        GesamtLohn = UtilDouble.NZ(Kommando.Parameters("@Out_Lohn").Value, 0)
        GesamtMaterial = UtilDouble.NZ(Kommando.Parameters("@Out_Material").Value, 0)

        TextPos = UtilString.NZ(Kommando.Parameters("@Out_TextPos").Value, "")
        Meldung = UtilString.NZ(Kommando.Parameters("@Out_Meldung").Value, "")
        ' The procedure's message is shown only when MitMeldung is True and the message is not
        ' empty.
        If MitMeldung = True Then
            If Not UtilString.IsStringLeer(Meldung) Then
                EvrovanMsgBox.Show(Meldung, EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Recalculates the range covered by a surcharge or discount position, then sets its prices,
    ''' description and order number; GesamtSumme and TextPos here are the parameters, which hide
    ''' the properties of the same name.
    ''' </summary>
    Public Sub ZuschlagsPositionVerarbeiten(clsPositionsdaten As Positionsdaten, TextPos As String, VKwaehlen As String, GesamtSumme As Double, Druckwährung As Integer)
        ' Turns off any active error handler in this procedure, so errors go to the caller.
        On Error GoTo 0


        ' An empty VKwaehlen becomes 1, or 2 when the position's KalkulationsArt is "Z".
        If UtilInt.NumLeer(VKwaehlen) Then
            VKwaehlen = 1
            If clsPositionsdaten.KalkulationsArt = "Z" Then
                VKwaehlen = 2
            End If
        End If

        ' Refreshes the object's total properties for the position's range and shows any procedure
        ' message.
        Call VorgangSummeBerechnen(clsPositionsdaten.VonPos, clsPositionsdaten.BisPos, VKwaehlen, clsPositionsdaten.LaufendeNummer, True, clsPositionsdaten.Zähler)

        Dim Meldung As String
        Dim EineZeile As Boolean

        ' True only when the range is a single row that is the position itself; only then is the
        ' amount used without dividing by 100.
        EineZeile = (UtilInt.NZ(clsPositionsdaten.VonPos, 0) = UtilInt.NZ(clsPositionsdaten.BisPos, 0)) And (UtilInt.NZ(clsPositionsdaten.BisPos, 0) = UtilInt.NZ(clsPositionsdaten.Zähler, 0))
        'VKwaehlen=2 bedeutet eine Position als Zuschlag
        If GesamtSumme <> 0 Then
            'Positionszeile neu
            If UtilDouble.NumLeer(clsPositionsdaten.Vk1) Then clsPositionsdaten.Vk1 = 0
            If UtilDouble.NumLeer(clsPositionsdaten.Vk2) Then clsPositionsdaten.Vk2 = 0

            'Prüfen ob Lohnzuschlag(=Vk1) oder %-Zuschlag(=Vk2) verwendet wurde
            If clsPositionsdaten.KalkulationsArt = "L" Then
                ' Labour kind: over several rows Vk1 gets the amount divided by 100 while Vk2
                ' keeps it, e.g. 250 gives Vk1 2.5 and Vk2 250.
                If EineZeile = False Then
                    clsPositionsdaten.Vk1 = GesamtSumme / 100 '% in EUR bzw. CHF umrechnen
                Else
                    clsPositionsdaten.Vk1 = GesamtSumme
                End If
                clsPositionsdaten.Vk2 = GesamtSumme
                ' A negative price times quantity marks a discount and picks the discount text;
                ' otherwise the surcharge text is used. The order number is filled only when
                ' empty.
                If clsPositionsdaten.Vk1 * clsPositionsdaten.Stueck < 0 Then
                    clsPositionsdaten.Text1 = globalVorgaben.Regie_Rabatt_Text & " von " & TextPos & " auf " & globalVorgaben.GetWaehrungBez(Druckwährung)
                    If UtilString.IsStringLeer(clsPositionsdaten.BestellNummer) Then
                        clsPositionsdaten.BestellNummer = globalVorgaben.Regie_Rabatt_Text
                    End If
                Else
                    clsPositionsdaten.Text1 = globalVorgaben.Regie_Zuschlag_Text & " von " & TextPos & " auf " & globalVorgaben.GetWaehrungBez(Druckwährung)
                    If UtilString.IsStringLeer(clsPositionsdaten.BestellNummer) Then
                        clsPositionsdaten.BestellNummer = globalVorgaben.Regie_Zuschlag_Text
                    End If
                End If
            Else  'Wenn % 
                ' Percent kind mirrors the labour branch with the fields swapped: Vk1 keeps the
                ' amount and Vk2 is divided by 100 over several rows.
                clsPositionsdaten.Vk1 = GesamtSumme
                If EineZeile = False Then
                    clsPositionsdaten.Vk2 = GesamtSumme / 100 '% in EUR bzw. CHF umrechnen
                Else
                    clsPositionsdaten.Vk2 = GesamtSumme
                End If

                ' The discount-or-surcharge decision here uses Vk2 times quantity.
                If clsPositionsdaten.Vk2 * clsPositionsdaten.Stueck < 0 Then
                    clsPositionsdaten.Text1 = globalVorgaben.Regie_Rabatt_Text & " von " & TextPos & " auf " & globalVorgaben.GetWaehrungBez(Druckwährung)
                    If UtilString.IsStringLeer(clsPositionsdaten.BestellNummer) Then
                        clsPositionsdaten.BestellNummer = globalVorgaben.Regie_Rabatt_Text
                    End If
                Else
                    clsPositionsdaten.Text1 = globalVorgaben.Regie_Zuschlag_Text & " von " & TextPos & " auf " & globalVorgaben.GetWaehrungBez(Druckwährung)
                    If UtilString.IsStringLeer(clsPositionsdaten.BestellNummer) Then
                        clsPositionsdaten.BestellNummer = globalVorgaben.Regie_Zuschlag_Text
                    End If
                End If


            End If
            Meldung = ""
        Else
            ' A zero amount sets both prices to 0 and leaves the description and order number
            ' unchanged.
            clsPositionsdaten.Vk1 = GesamtSumme
            clsPositionsdaten.Vk2 = GesamtSumme
        End If

    End Sub


    ''' <summary>
    ''' Sets both keys needed by the hour-table methods.
    ''' </summary>
    Public Sub New(VorgangsNummer As String, LfdNr_Termin As String)
        Me.VorgangsNummer = VorgangsNummer
        Me.LfdNr_Termin = LfdNr_Termin
    End Sub

    ''' <summary>
    ''' Enough for order-level methods; methods that read logged hours show a message and return 0
    ''' until LfdNr_Termin is set.
    ''' </summary>
    Public Sub New(VorgangsNummer As String)
        Me.VorgangsNummer = VorgangsNummer
    End Sub
    ''' <summary>
    ''' Leaves both keys unset; they must be assigned through the properties before any query method
    ''' is called.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
