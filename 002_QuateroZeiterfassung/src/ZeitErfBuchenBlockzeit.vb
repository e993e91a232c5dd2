' Books one block of working time for a single employee or for a Kolonne. It does this by passing
' the values held in this object to one of four SQL Server stored procedures. The constructor
' stores every booking value and then runs an overtime-payout check, which only warns. Buchen and
' KolonneBuchen resolve a working-time model, stop on -99, and choose a writer by booking type.
' Each writer fills a session temp table with released holidays, calls its procedure, and hands
' the result or the failure to EndBuchenE or EndBuchenEr. Those two drop the temp table, show a
' message and refresh the parent input form. The shared GetAZDataTable reads one day's model
' values separately.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.ZugriffRecht
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Imports EVSZEIT = Quatero.Zeiterfassung.ZeitErfAllgemein.ZeitErfSonderTypen
Imports System.Data
Imports System.Data.SqlClient
Imports System


''' <summary>
''' Inherits Control but is kept hidden; it only carries the values of one booking from the input
''' form into the chosen stored procedure and back to the form afterwards.
''' </summary>
Public Class ZeitErfBuchenBlockzeit
   Inherits Control

   ''' <summary>
   ''' The input form that created this object; both EndBuchenE and EndBuchenEr call its
   ''' refreshafterBuchen, so it must be set, as the constructor does, before any booking runs.
   ''' </summary>
   Private Property Main() As ZeitErfBlockzeitEingabe
   Public Property SatzID() As Integer
   Public Property VorgangsArt() As String
   Public Property VorgangsNr() As String
   Public Property MitarbeiterNr() As Integer
   Public Property MitarbeiterGruppe() As Integer
   ''' <summary>
   ''' DatumVon, DatumBis, Von and Bis stay strings until they are sent; Buchen converts DatumVon
   ''' with CDate outside any Try, so unparsable text there throws to the caller instead of reaching
   ''' EndBuchenEr.
   ''' </summary>
   Public Property DatumVon() As String
   Public Property DatumBis() As String
   Public Property Von() As String
   Public Property Bis() As String
   Public Property Pause() As Double
   Public Property Arbeitszeit() As Double
   Public Property Lohn() As Double
   Public Property Lohnart() As Integer
   Public Property KST() As String
   Public Property Multi() As Double
   Public Property SonderTyp() As ZeitErfSonderTypen
   ''' <summary>
   ''' Filled by Buchen or KolonneBuchen from getArbeitszeitmodell immediately before the write, so
   ''' its value reflects the last booking attempt, not the constructor.
   ''' </summary>
   Private Property AZModell() As Integer
   Public Property Bemerkung() As String
   Public Property ÜKat() As Integer
   Public Property Tage() As Double
   Public Property AusloeseID() As Integer
   Public Property AusstattungNr() As Integer
   Public Property AusstattungAdrNr() As Integer
   ''' <summary>
   ''' Controls the success message; EndBuchenE clears it after the first success, so repeated
   ''' bookings through one instance show that message only once, and setting it False beforehand
   ''' suppresses it entirely.
   ''' </summary>
   Public Property blnNachrichtAnz() As Boolean = True

   '***************************************************************************
   '  GetMenge
   '***************************************************************************
   Private Function GetMenge(ByVal von As DateTime, ByVal bis As DateTime) As Double
      ' Duration in fractional hours from TimeSpan.TotalHours, e.g. 07:30 to 16:15 gives 8.75; a
      ' bis earlier than von yields a negative value.
      GetMenge = bis.Subtract(von).TotalHours()
   End Function

   ''' <summary>
   ''' Returns the display label for the four listed types; any other enum value falls to Case Else
   ''' and gives an empty string.
   ''' </summary>
   Public Shared Function GetSonderTypenString(ByVal typ As ZeitErfSonderTypen) As String
      Select Case typ
         Case ZeitErfSonderTypen.Normal
            Return "Normal"
         Case ZeitErfSonderTypen.Auslöse
            Return "Auslöse"
         Case ZeitErfSonderTypen.Zeitausgleich
            Return "Zeitausgleich"
         Case ZeitErfSonderTypen.ÜberstundenBezahlt
            Return "ÜStd. bez"
         Case Else
            Return ""
      End Select
   End Function


   Sub New(ByVal intSatzID As Integer, ByVal strVorgangsArt As String, ByVal strVorgangsNr As String, ByVal intMitarbeiterNr As Integer,
           ByVal intMitarbeiterGruppe As Integer, ByVal dtDatumVon As String, ByVal dtDatumBis As String, ByVal dtVon As String, ByVal dtBis As String, ByVal dblPause As Double,
           ByVal dblArbeitszeit As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer, ByVal strKST As String, ByVal dblMulti As Double, ByVal ZESTSonderTyp As ZeitErfSonderTypen,
           ByVal strBermerkung As String, ByVal intÜKat As Integer, ByVal intAusloeseID As Integer, ByVal objParent As ZeitErfBlockzeitEingabe,
           ByVal dblTage As Double, ByVal stdVon As DateTime, ByVal stdbis As DateTime, Optional intAusstattungNr As Integer = -1, Optional intAusstattungAdrNr As Integer = -1)
      ' The control is created and then hidden here; it serves only as a data carrier and is not
      ' displayed by this class.
      Me.CreateControl()
      Me.Visible = False

      Me.SatzID = intSatzID
      Me.VorgangsArt = strVorgangsArt
      Me.VorgangsNr = strVorgangsNr
      Me.MitarbeiterNr = intMitarbeiterNr
      Me.MitarbeiterGruppe = intMitarbeiterGruppe
      Me.DatumVon = dtDatumVon
      Me.DatumBis = dtDatumBis
      Me.Von = dtVon
      Me.Bis = dtBis
      Me.Pause = dblPause
      Me.Arbeitszeit = dblArbeitszeit
      Me.Lohn = dblLohn
      Me.Lohnart = intLohnart
      Me.KST = strKST
      Me.Multi = dblMulti
      Me.SonderTyp = ZESTSonderTyp

      Me.Bemerkung = strBermerkung
      Me.ÜKat = intÜKat

      Me.Main = objParent
      Me.Tage = dblTage
      Me.AusloeseID = intAusloeseID
      Me.AusstattungNr = intAusstattungNr
      Me.AusstattungAdrNr = intAusstattungAdrNr
      ' Runs after all assignments because the check reads DatumVon, DatumBis, MitarbeiterNr and
      ' MitarbeiterGruppe from the properties; stdVon and stdbis are used only for this check and
      ' are not stored.
      UestdAusbezCheck(stdVon, stdbis)
   End Sub


   ''' <summary>
   ''' Shows an information box when overtime would be marked as paid but no month closing exists
   ''' for the relevant month; it never blocks the booking and returns nothing.
   ''' </summary>
   Private Sub UestdAusbezCheck(dtstdVon As DateTime, dtstdBis As DateTime)
      If Vorgabe.GetVorgabewert("chkÜStdAusbezahlen") <> 0 Then ' wenn als Standardvorgabe "Ja" eingestellt ist
         Dim dt As DateTime = UtilDate.NZ(DatumVon)
         Dim dtBis As DateTime = UtilDate.NZ(DatumBis)
         ' Runs when the passed range starts before DatumVon or ends after DatumBis; with Or,
         ' either side alone is enough.
         If dtstdVon.CompareTo(dt) < 0 Or dtstdBis.CompareTo(dtBis) > 0 Then
            ' The month key is whatever getVormonat derives from DatumVon; it is compared as a
            ' string with the Monat column and also shown in the message.
            Dim gn As String = ZeitErfAllgemein.getVormonat(UtilDate.NZ(DatumVon))
            Dim strlstW As String = "AdrGrp = " & MitarbeiterGruppe & " AND AdrNr = " & MitarbeiterNr & " AND Monat='" & gn & "'"
            ' Counts closing rows for this group, employee and month key; a count of zero (or
            ' less) triggers the hint naming that month.
            Dim intlstW As Integer = UtilInt.NZ(SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", strlstW))
            If intlstW <= 0 Then
               MessageBox.Show("Die Überstunden können nicht als ""bezahlt"" gekennzeichnet werden, da die Überstunden des letzten Monats nicht ermittelt werden können. Wahrscheinlich ist für " & gn & " noch kein Monatsabschluss gemacht worden.",
                               "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Compares only month numbers: DatumVon 28 January and DatumBis 3 February give 1 < 2,
            ' so the month key derived from DatumBis is checked too and a second hint may appear.
            If dt.Month < dtBis.Month Then
               gn = ZeitErfAllgemein.getVormonat(UtilDate.NZ(DatumBis))
               strlstW = "AdrGrp = " & MitarbeiterGruppe & " AND AdrNr = " & MitarbeiterNr & " AND Monat='" & gn & "'"
               intlstW = UtilInt.NZ(SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", strlstW))
               If intlstW <= 0 Then
                  MessageBox.Show("Die Überstunden können nicht als ""bezahlt"" gekennzeichnet werden, da die Überstunden des letzten Monats nicht ermittelt werden können. Wahrscheinlich ist für " & gn & " noch kein Monatsabschluss gemacht worden.",
                                  "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
               End If
            End If
         End If
      End If
   End Sub


   ''' <summary>
   ''' Entry point for an employee booking: it requires non-empty date and time strings and a
   ''' nonzero MitarbeiterNr (an Integer compared with Nothing is compared with 0), otherwise it
   ''' does nothing silently.
   ''' </summary>
   Public Sub Buchen(ByVal BuchungsTypen As ZeitErfBuchungsTypen)
      'Klassendaten ueberprüfen  
      If DatumVon <> Nothing And DatumBis <> Nothing And MitarbeiterNr <> Nothing And Von <> Nothing And Bis <> Nothing Then
         'Arbeitszeitmodell bestimmen
         AZModell = getArbeitszeitmodell(MitarbeiterNr, CDate(DatumVon))
         ' -99 from getArbeitszeitmodell ends the booking without calling any writer, so no temp
         ' table is created and neither end handler or message runs.
         If AZModell = -99 Then
            Exit Sub
         End If
         ' AnfangsEndzeit and SollGleichIst share the start/end-time writer, which turns
         ' SollGleichIst into a flag; Arbeitsstunden uses the hours writer; any other booking type
         ' does nothing. The overtime argument is always passed as 0.
         Select Case BuchungsTypen
            Case ZeitErfBuchungsTypen.AnfangsEndzeit, ZeitErfBuchungsTypen.SollGleichIst
               inDBBuchen(SatzID, DatumVon, DatumBis, Von, Bis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, CInt(SonderTyp), 0, ÜKat, Tage, AusloeseID, BuchungsTypen)
            Case ZeitErfBuchungsTypen.Arbeitsstunden
               inDBBuchenArbZeit(SatzID, DatumVon, DatumBis, Von, Bis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, CInt(SonderTyp), 0, ÜKat, Tage, AusloeseID)
         End Select
      End If
   End Sub

   ''' <summary>
   ''' Same flow as Buchen for a Kolonne: intKolonneID must be nonzero, and the working-time model
   ''' comes from the Monteur number that GetMonteurnummerByKollonenid returns for this Kolonne.
   ''' </summary>
   Public Sub KolonneBuchen(ByVal intKolonneID As Integer, ByVal BuchungsTypen As ZeitErfBuchungsTypen)
      'Klassendaten ueberprüfen  
      If DatumVon <> Nothing And DatumBis <> Nothing And intKolonneID <> Nothing And Von <> Nothing And Bis <> Nothing Then
         'Arbeitszeitmodell bestimmen
         AZModell = getArbeitszeitmodell(CInt(ZeitErfAllgemein.GetMonteurnummerByKollonenid(intKolonneID)), CDate(DatumVon))
         ' As in Buchen, -99 aborts before any database write or message.
         If AZModell = -99 Then
            Exit Sub
         End If
         ' Dispatch mirrors Buchen; the Arbeitsstunden writer for a Kolonne receives no Von or Bis
         ' values.
         Select Case BuchungsTypen
            Case ZeitErfBuchungsTypen.AnfangsEndzeit, ZeitErfBuchungsTypen.SollGleichIst
               KolonneinDBBuchen(SatzID, DatumVon, DatumBis, Von, Bis, intKolonneID, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, CInt(SonderTyp), 0, ÜKat, Tage, AusloeseID, BuchungsTypen)
            Case ZeitErfBuchungsTypen.Arbeitsstunden
               KolonneinDBBuchenArbeitszeit(SatzID, DatumVon, DatumBis, intKolonneID, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, CInt(SonderTyp), 0, ÜKat, Tage, AusloeseID)
         End Select
      End If
   End Sub


   Private Function GetÜWerte() As String
      Return ""
   End Function

 
   ''' <summary>
   '''    Pausen, und ArbeitsZeit holen
   ''' </summary>
   ''' <param name="datum">datum</param>
   ''' <param name="Ma">Mitarbeiter Nummer</param>
   ''' <param name="AZ">Arbeitszeit Modell</param>
   Public Shared Function GetAZDataTable(datum As DateTime, Ma As Integer, AZ As Integer) As DataTable
      ' Reads the day's values first from ZeitErf_GetEinzelTagWerte; only if that returns no rows
      ' does it fall back to the weekly model tables.
      Dim dt = New DataTable
      Dim objcmd = New SqlClient.SqlCommand()
      objcmd.Connection = SqlConnector.GetSqlCon
      objcmd.CommandType = CommandType.StoredProcedure
      objcmd.CommandText = ("ZeitErf_GetEinzelTagWerte")
      objcmd.Parameters.AddWithValue("@Datum", datum.Date)
      objcmd.Parameters.AddWithValue("@MaId", Ma)
      ' DayOfWeek runs Sunday=0 through Saturday=6; mapping Sunday to 7 gives Monday=1 … Sunday=7,
      ' e.g. a Wednesday sends 3 and a Sunday sends 7.
      objcmd.Parameters.AddWithValue("@TagNr", IIf(datum.DayOfWeek = DayOfWeek.Sunday, 7, datum.DayOfWeek))
      objcmd.Parameters.AddWithValue("@WochenID", AZ)

      dt = SqlConnector.GetData(objcmd)

      ' Any row from the procedure wins; the fallback below is not consulted then.
      If dt.Rows.Count > 0 Then
         Return dt
      Else
         ' The calendar week string is expected as two parts separated by '/', read as year then
         ' week number; any other shape skips the interval lookup and keeps the passed model.
         Dim sKW As String = EvrovanCalendar.DateToWeek(datum)
         Dim kw As String() = sKW.Split("/"c)
         If kw.Count = 2 Then
            Dim Jahr As Integer = UtilInt.NZ(kw(0))
            Dim KW_ As Integer = UtilInt.NZ(kw(1))
            ' Finds a week-model interval for this employee (ObjID) whose VonKW..BisKW range
            ' covers the week in that year; the values are concatenated into the SQL text.
            Dim neuerWochenModellID As Integer = SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE Jahr = " & Jahr & " AND VonKW <= " & KW_ & " AND BisKW >= " & KW_ & " AND ObjID = " & Ma)
            ' A result of 0 keeps the model passed in AZ; any other value replaces it for the
            ' query below.
            If neuerWochenModellID <> 0 Then
               AZ = neuerWochenModellID
            End If
         End If
         ' Reads KategorieID, Beginn, Ende and Pause for the chosen model and the same Monday=1 …
         ' Sunday=7 weekday number used above.
         dt = SqlConnector.GetData("SELECT KategorieID, Beginn, Ende, Pause FROM ZeitErf_WochenModell WHERE WochenID = " & AZ & " And Wochentag = " & IIf(datum.DayOfWeek = DayOfWeek.Sunday, 7, datum.DayOfWeek))
         ' Both branches return the table, so an empty DataTable reaches the caller when neither
         ' source has data; callers must check Rows.Count.
         If dt.Rows.Count > 0 Then
            Return dt
         Else
            Return dt
         End If
      End If
   End Function

   '***************************************************************************
   '  Daten in die Datenbank Buchen
   '***************************************************************************
   Public Sub inDBBuchen(ByVal SatzID As Integer, ByVal BuchungsDatumVon As String, ByVal BuchungsDatumBis As String,
                         ByVal dvon As String, ByVal dbis As String, ByVal intMitarbeiter As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double,
                         ByVal intLohnart As Integer, ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                         ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                         ByVal dblTage As Double, ByVal intAusloeseID As Integer, ByVal BuchungsTypen As ZeitErfBuchungsTypen)
      ' Every failure from here on, including temp table setup, holiday inserts or the procedure,
      ' is caught below and ends in EndBuchenEr.
      Try
         Dim Sqlc As New System.Data.SqlClient.SqlCommand()

         ' Computer and user identifiers are sent to the procedure as @RechnerID and @UserID with
         ' the booking.
         Dim rechnerID As String = SqlConnect.GetSqlComputerId() ' ID wird aus "zt_Computer eingetragen"
         Dim userID As String = GetCurrentUserName()

         Dim objSQLParams As New Dictionary(Of String, String)
         objSQLParams.Add("Typ", "integer")
         objSQLParams.Add("Datum", "datetime")
         ' The table is created and then emptied so it holds only the holidays inserted for this
         ' run, with an integer Typ and a datetime Datum per row.
         CreateTempTable("tmpFeiertageBlockBuchen", objSQLParams)
         ClearTempTable("tmpFeiertageBlockBuchen")

         ' Holidays come from a Feiertag built on the booking start date; each entry's Key is
         ' written as Datum and its Value as Typ.
         Dim feiertage = New Feiertag(UtilDate.NZ(BuchungsDatumVon, DateTime.Now))
         For Each element In feiertage.GetFeiertageFreigegeben
            ' The '#' prefix makes this a SQL Server local temp table, visible only within the
            ' same session, so the procedure can read these rows only when it runs on the same
            ' connection session.
            SqlConnector.RunSql("INSERT INTO #tmpFeiertageBlockBuchen (Typ, Datum) VALUES (" + CStr(element.Value) + ",'" + CStr(element.Key) + "')")
         Next

         With Sqlc
            .Connection = SqlConnector.GetSqlCon()
            .CommandType = CommandType.StoredProcedure
            .CommandText = "ZeitErf_ZeitenBuchenBlockzeit"
            .Parameters.AddWithValue("@RechnerID", UtilString.NZ(rechnerID))
            .Parameters.AddWithValue("@UserID", UtilString.NZ(userID))
            .Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            .Parameters.AddWithValue("@DatumVon", UtilDate.NZ(BuchungsDatumVon))
            .Parameters.AddWithValue("@DatumBis", UtilDate.NZ(BuchungsDatumBis))
            .Parameters.AddWithValue("@ZeitVon", UtilDate.NZ(dvon))
            .Parameters.AddWithValue("@ZeitBis", UtilDate.NZ(dbis))
            .Parameters.AddWithValue("@Mitarbeiter", UtilInt.NZ(intMitarbeiter))
            ' Group is always sent as "4" here; the MitarbeiterGruppe property is not used by this
            ' writer.
            .Parameters.AddWithValue("@Gruppe", "4")
            .Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            .Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            .Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            .Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            .Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            .Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            .Parameters.AddWithValue("@AzModell", UtilInt.NZ(intAzModell))
            .Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            .Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            .Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            ' The overtime value arrives as an Integer (0 from Buchen and KolonneBuchen) and is
            ' sent as a Double.
            .Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            .Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            .Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            .Parameters.AddWithValue("@Tage", UtilDouble.NZ(dblTage))
            .Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            ' SollGleichIst becomes 1; AnfangsEndzeit, the only other type routed here, becomes 0.
            If BuchungsTypen = ZeitErfBuchungsTypen.SollGleichIst Then
               .Parameters.AddWithValue("@SollGleichIst", 1)
            Else
               .Parameters.AddWithValue("@SollGleichIst", 0)
            End If
         End With

         ' The procedure's result table is passed on unchanged to EndBuchenE, which hands it to
         ' NachBuchen.
         Dim DTa As DataTable = SqlConnector.GetData(Sqlc)
         EndBuchenE(DTa)
      Catch ex As Exception
         ' The exception object is not inspected, rethrown or stored; the user only sees the error
         ' message and the form is refreshed.
         EndBuchenEr()
      End Try
   End Sub

   '***************************************************************************
   '  Daten in die Datenbank Buchen
   '***************************************************************************
   Private Sub KolonneinDBBuchen(ByVal SatzID As Integer, ByVal BuchungsDatumVon As String, ByVal BuchungsDatumBis As String,
                         ByVal dvon As String, ByVal dbis As String, ByVal intKolonnenID As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double,
                         ByVal intLohnart As Integer, ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                         ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                         ByVal dblTage As Double, ByVal intAusloeseID As Integer, ByVal BuchungsTypen As ZeitErfBuchungsTypen)
      ' Same steps as inDBBuchen, but it calls ZeitErf_KolonneZeitenBuchenBlockzeit and identifies
      ' the Kolonne instead of an employee.
      Try
         Dim Sqlc As New System.Data.SqlClient.SqlCommand()

         Dim rechnerID As String = SqlConnect.GetSqlComputerId() ' ID wird aus "zt_Computer eingetragen"
         Dim userID As String = GetCurrentUserName()

         Dim objSQLParams As New Dictionary(Of String, String)
         objSQLParams.Add("Typ", "integer")
         objSQLParams.Add("Datum", "datetime")
         CreateTempTable("tmpFeiertageBlockBuchen", objSQLParams)
         ClearTempTable("tmpFeiertageBlockBuchen")

         Dim feiertage = New Feiertag(UtilDate.NZ(BuchungsDatumVon, DateTime.Now))
         For Each element In feiertage.GetFeiertageFreigegeben
            SqlConnector.RunSql("INSERT INTO #tmpFeiertageBlockBuchen (Typ, Datum) VALUES (" + CStr(element.Value) + ",'" + CStr(element.Key) + "')")
         Next

         With Sqlc
            .Connection = SqlConnector.GetSqlCon()
            .CommandType = CommandType.StoredProcedure
            .CommandText = "ZeitErf_KolonneZeitenBuchenBlockzeit"
            .Parameters.AddWithValue("@RechnerID", UtilString.NZ(rechnerID))
            .Parameters.AddWithValue("@UserID", UtilString.NZ(userID))
            .Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            .Parameters.AddWithValue("@DatumVon", UtilDate.NZ(BuchungsDatumVon))
            .Parameters.AddWithValue("@DatumBis", UtilDate.NZ(BuchungsDatumBis))
            .Parameters.AddWithValue("@ZeitVon", UtilDate.NZ(dvon))
            .Parameters.AddWithValue("@ZeitBis", UtilDate.NZ(dbis))
            ' The Kolonne id takes the place of @Mitarbeiter; the procedure receives no employee
            ' number from this writer.
            .Parameters.AddWithValue("@Kolonne", UtilInt.NZ(intKolonnenID))
            .Parameters.AddWithValue("@Gruppe", "4")
            .Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            .Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            .Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            .Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            .Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            .Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            .Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            .Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            .Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            .Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            .Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            .Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            .Parameters.AddWithValue("@Tage", UtilDouble.NZ(dblTage))
            .Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            ' Same flag rule as in inDBBuchen: 1 for SollGleichIst, 0 otherwise.
            If BuchungsTypen = ZeitErfBuchungsTypen.SollGleichIst Then
               .Parameters.AddWithValue("@SollGleichIst", 1)
            Else
               .Parameters.AddWithValue("@SollGleichIst", 0)
            End If
         End With

         Dim DTa As DataTable = SqlConnector.GetData(Sqlc)
         EndBuchenE(DTa)
      Catch ex As Exception
         EndBuchenEr()
      End Try
   End Sub
   '***************************************************************************
   '  Daten in die Datenbank Buchen
   '***************************************************************************
   Private Sub inDBBuchenArbZeit(ByVal SatzID As Integer, ByVal BuchungsDatumVon As String, ByVal BuchungsDatumBis As String,
                          ByVal dvon As String, ByVal dbis As String, ByVal intMitarbeiter As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double,
                          ByVal intLohnart As Integer, ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                          ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                          ByVal dblTage As Double, ByVal intAusloeseID As Integer)
      ' Hours mode for one employee: same holiday table and end handling as inDBBuchen, but
      ' @ZeitVon, @ZeitBis and @SollGleichIst are not sent, so the procedure works from
      ' @Arbeitszeit rather than start and end times.
      Try
         Dim Sqlc As New System.Data.SqlClient.SqlCommand()

         Dim rechnerID As String = SqlConnect.GetSqlComputerId() ' ID wird aus "zt_Computer eingetragen"
         Dim userID As String = GetCurrentUserName()

         Dim objSQLParams As New Dictionary(Of String, String)
         objSQLParams.Add("Typ", "integer")
         objSQLParams.Add("Datum", "datetime")
         CreateTempTable("tmpFeiertageBlockBuchen", objSQLParams)
         ClearTempTable("tmpFeiertageBlockBuchen")

         Dim feiertage = New Feiertag(UtilDate.NZ(BuchungsDatumVon, DateTime.Now))
         For Each element In feiertage.GetFeiertageFreigegeben
            SqlConnector.RunSql("INSERT INTO #tmpFeiertageBlockBuchen (Typ, Datum) VALUES (" + CStr(element.Value) + ",'" + CStr(element.Key) + "')")
         Next

         With Sqlc
            .Connection = SqlConnector.GetSqlCon()
            .CommandType = CommandType.StoredProcedure
            ' A separate procedure handles hours-based employee bookings.
            .CommandText = "ZeitErf_BuchenArbeitszeitBlockzeit"
            .Parameters.AddWithValue("@RechnerID", UtilString.NZ(rechnerID))
            .Parameters.AddWithValue("@UserID", UtilString.NZ(userID))
            .Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            .Parameters.AddWithValue("@DatumVon", UtilDate.NZ(BuchungsDatumVon))
            .Parameters.AddWithValue("@DatumBis", UtilDate.NZ(BuchungsDatumBis))
            .Parameters.AddWithValue("@Mitarbeiter", UtilInt.NZ(intMitarbeiter))
            .Parameters.AddWithValue("@Gruppe", "4")
            .Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            .Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            .Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            .Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            .Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            .Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            .Parameters.AddWithValue("@AzModell", UtilInt.NZ(intAzModell))
            .Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            .Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            .Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            .Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            .Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            .Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            .Parameters.AddWithValue("@Tage", UtilDouble.NZ(dblTage))
            .Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
         End With

         Dim DTa As DataTable = SqlConnector.GetData(Sqlc)
         EndBuchenE(DTa)
      Catch ex As Exception
         EndBuchenEr()
      End Try
   End Sub
   Private Sub KolonneinDBBuchenArbeitszeit(ByVal SatzID As Integer, ByVal BuchungsDatumVon As String, ByVal BuchungsDatumBis As String,
                        ByVal intKolonnenID As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double,
                        ByVal intLohnart As Integer, ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                        ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                        ByVal dblTage As Double, ByVal intAusloeseID As Integer)
      ' Hours mode for a Kolonne: same holiday setup and end handling, with @Kolonne instead of an
      ' employee and no time or SollGleichIst parameters.
      Try
         Dim Sqlc As New System.Data.SqlClient.SqlCommand()

         Dim rechnerID As String = SqlConnect.GetSqlComputerId() ' ID wird aus "zt_Computer eingetragen"
         Dim userID As String = GetCurrentUserName()

         Dim objSQLParams As New Dictionary(Of String, String)
         objSQLParams.Add("Typ", "integer")
         objSQLParams.Add("Datum", "datetime")
         CreateTempTable("tmpFeiertageBlockBuchen", objSQLParams)
         ClearTempTable("tmpFeiertageBlockBuchen")

         Dim feiertage = New Feiertag(UtilDate.NZ(BuchungsDatumVon, DateTime.Now))
         For Each element In feiertage.GetFeiertageFreigegeben
            SqlConnector.RunSql("INSERT INTO #tmpFeiertageBlockBuchen (Typ, Datum) VALUES (" + CStr(element.Value) + ",'" + CStr(element.Key) + "')")
         Next

         With Sqlc
            .Connection = SqlConnector.GetSqlCon()
            .CommandType = CommandType.StoredProcedure
            ' A separate procedure handles hours-based Kolonne bookings.
            .CommandText = "ZeitErf_KolonneArbeitsZeitenBuchenBlockzeit"
            .Parameters.AddWithValue("@RechnerID", UtilString.NZ(rechnerID))
            .Parameters.AddWithValue("@UserID", UtilString.NZ(userID))
            .Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            .Parameters.AddWithValue("@DatumVon", UtilDate.NZ(BuchungsDatumVon))
            .Parameters.AddWithValue("@DatumBis", UtilDate.NZ(BuchungsDatumBis))
            .Parameters.AddWithValue("@Kolonne", UtilInt.NZ(intKolonnenID))
            .Parameters.AddWithValue("@Gruppe", "4")
            .Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            .Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            .Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            .Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            .Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            .Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            .Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            .Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            .Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            .Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            .Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            .Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            .Parameters.AddWithValue("@Tage", UtilDouble.NZ(dblTage))
            .Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
         End With

         Dim DTa As DataTable = SqlConnector.GetData(Sqlc)
         EndBuchenE(DTa)
      Catch ex As Exception
         EndBuchenEr()
      End Try
   End Sub
   ''' <summary>
   ''' Success path shared by all four writers: it removes the holiday table, reports success once,
   ''' post-processes the result and refreshes the input form.
   ''' </summary>
   Private Sub EndBuchenE(dt As DataTable)
      ' Dropped first so the next booking in the same session starts by creating the table again.
      ZeitErfConnect.DropTempTable("tmpFeiertageBlockBuchen")

      If blnNachrichtAnz Then
         ' Cleared before showing the message, so even a second successful booking through this
         ' instance stays silent.
         blnNachrichtAnz = False
         EvrovanMsgBox.Show("Buchen erfolgreich ausgeführt.", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "ZeiterfBuchBlockzeitEing", "BuchungErfolgreich", "Buchen erfolgreich!")
      End If
      Dim tbk = New ZeitErfBuchenClass
      ' NachBuchen receives this object and the procedure's result table, so it can read all
      ' booking properties alongside the returned rows.
      tbk.NachBuchen(Me, dt)

      ' The parent form reloads its data only after post-processing has finished.
      Main.refreshafterBuchen()
   End Sub
   ''' <summary>
   ''' Failure path for all four writers: same cleanup and refresh as EndBuchenE, with an error
   ''' message instead and no call to NachBuchen.
   ''' </summary>
   Private Sub EndBuchenEr()
      ZeitErfConnect.DropTempTable("tmpFeiertageBlockBuchen")
      ' Shown on every failure, independent of blnNachrichtAnz, using the BuchungFehler message
      ' key.
      EvrovanMsgBox.Show("Buchen mit Fehler beendet", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "ZeiterfBuchBlockzeitEing", "BuchungFehler", "Buchen erfolgreich!")
      Main.refreshafterBuchen()
   End Sub

End Class
