' Imports Datanorm article files into the article database in stages and keeps track of which
' files are due. DatanormDateienEinlesen scans a source folder and registers each file in
' DatanormDateienEingespielt, using DatenInTabelleSchreiben and EinspielTabelleFuellen.
' DatanormEinspielen then walks the marked rows grouped by Hkz and has a stored procedure read
' each copied file. After each group it calls DatanormÜbernehmenSql, ArtikelEksBerechnen and the
' text search rebuild once. Every stored procedure runs through the shared m_objAsyncQryDatanorm
' while the UI thread polls a flag that the finish, cancel and error callbacks clear, so only one
' such query may run at a time. Vorgaben carries the current file, Hkz and options between all
' steps, and Option Compare Text makes = and <> on strings case-insensitive throughout.
Option Compare Text
Option Explicit On

Imports Quatero.Basis.Datentypen
Imports System.IO
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities
Imports System.Text


''' <summary>
''' Each instance holds one set of Vorgaben that the steps overwrite file by file.
''' EinspielTabelleFuellen reads headers through a second instance so that the caller's current file
''' stays untouched.
''' </summary>
Public Class Datanorm
  Private m_Vorgaben As DatanormVorgaben
  ''' <summary>
  ''' Path of the local copy built by DatanormTxtDateiAufSqlServer. DatanormEinspielen clears it
  ''' before each file and compares it with the source path to decide whether there is a separate
  ''' copy to delete.
  ''' </summary>
  Private m_EingeleseneDatei As String

  ''' <summary>
  ''' These values are handed to the web service as OnlineTyp by OnlineZugangTesten.
  ''' </summary>
  Public Enum OnlineZungangsArt
    Datanorm = 1
    IDS = 2

  End Enum

  ''' <summary>
  ''' Wait flag for the staging and transfer queries. It is set True before StartQuery, cleared by
  ''' the three Einspielen callbacks, and polled by the loops in DatanormTxtDateiAufSqlServer and
  ''' DatanormÜbernehmenSql.
  ''' </summary>
  Private m_blnDatanormEinspielenLäuft As Boolean
  ''' <summary>
  ''' Separate wait flag for the purchase price query in ArtikelEksBerechnen. Only the EkBerechnung
  ''' callbacks clear it, so the two kinds of query never end each other's wait.
  ''' </summary>
  Private m_blnEKBerechnungLäuft As Boolean

  ''' <summary>
  ''' Set only by the second constructor. When it is Nothing, the error callbacks show no message
  ''' and only clear their flag.
  ''' </summary>
  Private m_frmDatanorm As EvrovanForm

  ''' <summary>
  ''' Total size divided by the measured seconds in ZeitMessungErgebnisSchreiben. No method shown
  ''' here assigns it.
  ''' </summary>
  Public Property GesamtGrößeDatanormDateien As Long

  Public Property Vorgaben() As DatanormVorgaben
    Get
      Return m_Vorgaben
    End Get
    Set(ByVal value As DatanormVorgaben)
      m_Vorgaben = value
    End Set
  End Property

  ''' <summary>
  ''' Cancel callback for the purchase price query. Clearing the flag lets the wait loop in
  ''' ArtikelEksBerechnen exit.
  ''' </summary>
  Private Sub EkBerechnungAbgebrochen()
    Call EvrovanMsgBox.Show("Einspielen wurde unerwartet beendet - eventuell sind die Datanormdateien beschädigt")
    m_blnEKBerechnungLäuft = False
  End Sub

  Private Sub EkBerechnungFertig()
    m_blnEKBerechnungLäuft = False
  End Sub


  Public Delegate Sub delEkBerechnungFehlerAnzeigen()

  ''' <summary>
  ''' Runs on the form's thread when EkBerechnungFehler passes it to Invoke.
  ''' </summary>
  Public Sub EkBerechnungFehlerAnzeigen()
    Call EvrovanMsgBox.Show("EKBerechnung kam auf Fehler")
  End Sub

  ''' <summary>
  ''' Error callback for the purchase price query. The message is marshalled onto the form's thread
  ''' through Invoke, then the flag is cleared so the wait loop can end.
  ''' </summary>
  Private Sub EkBerechnungFehler()
    If Not m_frmDatanorm Is Nothing Then
      m_frmDatanorm.Invoke(New delEkBerechnungFehlerAnzeigen(AddressOf EkBerechnungFehlerAnzeigen))
    End If
    m_blnEKBerechnungLäuft = False
  End Sub

  ''' <summary>
  ''' Cancel callback for staging and transfer. Clearing m_blnDatanormEinspielenLäuft ends the
  ''' current wait loop.
  ''' </summary>
  Private Sub EinspielenAbgebrochen()
    Call EvrovanMsgBox.Show("Einspielen wurde unerwartet beendet - eventuell sind die Datanormdateien beschädigt")
    m_blnDatanormEinspielenLäuft = False
  End Sub

  ''' <summary>
  ''' Finish callback for staging and transfer. It only ends the wait; success is not recorded
  ''' anywhere.
  ''' </summary>
  Private Sub EinspielenFertig()
    m_blnDatanormEinspielenLäuft = False
  End Sub

  Public Delegate Sub delEinspielenFehlerAnzeigen()

  Public Sub EinspielenFehlerAnzeigen()
    Call EvrovanMsgBox.Show("Einspielen kam auf Fehler")
  End Sub

  ''' <summary>
  ''' Error callback for staging and transfer. It shows its message through the form when one was
  ''' given, then ends the wait like the other callbacks.
  ''' </summary>
  Private Sub EinspielenFehler()
    If Not m_frmDatanorm Is Nothing Then
      m_frmDatanorm.Invoke(New delEinspielenFehlerAnzeigen(AddressOf EinspielenFehlerAnzeigen))
    End If
    m_blnDatanormEinspielenLäuft = False
  End Sub

  ''' <summary>
  ''' Reads the stored throughput for this machine, keyed by GetProgId() with quotes doubled for the
  ''' SQL literal. Returns 0 when no row exists.
  ''' </summary>
  Public Shared Function GetEinspielDurchZeit() As Double
    Dim lngZeit As Integer
    lngZeit = UtilDouble.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Durchschnittlich", "Artikel_Datanorm_ZeitTest", "RechnerID='" & Replace(GetProgId(), "'", "''") & "'"), 0)

    Return lngZeit
  End Function

  ''' <summary>
  ''' Records how fast this machine loaded files. The first call for a RechnerID inserts a row;
  ''' later calls update that row and average the new rate with the stored one.
  ''' </summary>
  Public Sub ZeitMessungErgebnisSchreiben(ByVal ZeitSekunden As Integer)
    ' Returns without writing when UtilInt.NumLeer reports the duration as empty. The rate below
    ' divides by this value.
    If UtilInt.NumLeer(ZeitSekunden) Then
      Exit Sub
    End If

    Try
      ' An empty lookup result means this machine has no row yet.
      If UtilString.IsStringLeer(Artikel_GlobalVar.SqlConnector.DLookUp("RechnerID", "Artikel_Datanorm_ZeitTest", "RechnerId='" & Replace(GetProgId(), "'", "''") & "'")) Then
        Dim objSQL As New SqlShortInsert("Artikel_Datanorm_ZeitTest")
        objSQL.AddFeldWithValue("Rechner", "Ihr aktuelles System")
        objSQL.AddFeldWithValue("Dateigröße", GesamtGrößeDatanormDateien)
        objSQL.AddFeldWithValue("Zeit", UtilInt.NZ(ZeitSekunden))
        ' Rate is size divided by seconds. For example, 6,000,000 over 30 seconds gives 200,000.
        objSQL.AddFeldWithValue("Durchschnittlich", UtilInt.NZ(GesamtGrößeDatanormDateien, 0) / UtilInt.NZ(ZeitSekunden))
        objSQL.AddFeldWithValue("RechnerID", GetProgId())
        objSQL.AddFeldWithValue("Datum", Now())
        objSQL.Execute()

      Else
        Dim dblDurchZ As Double
        dblDurchZ = UtilDouble.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Durchschnittlich", "Artikel_Datanorm_ZeitTest", "RechnerId='" & Replace(GetProgId(), "'", "''") & "'"), 0)
        Dim objSql As New SqlShortUpdate("Artikel_Datanorm_ZeitTest", "RechnerID='" & Replace(GetProgId(), "'", "''") & "'")

        objSql.AddFeldWithValue("Rechner", "Ihr aktuelles System")
        objSql.AddFeldWithValue("Dateigröße", GesamtGrößeDatanormDateien)
        objSql.AddFeldWithValue("Zeit", UtilInt.NZ(ZeitSekunden))
        ' Running average of the old and new rate: with 100,000 stored and a new rate of 200,000,
        ' the row gets 150,000. A stored value that NumLeer treats as empty is replaced by the new
        ' rate alone.
        If Not UtilInt.NumLeer(dblDurchZ) Then
          objSql.AddFeldWithValue("Durchschnittlich", (UtilInt.NZ(dblDurchZ, 0) + (UtilInt.NZ(GesamtGrößeDatanormDateien, 0) / UtilInt.NZ(ZeitSekunden))) / 2)
        Else
          objSql.AddFeldWithValue("Durchschnittlich", UtilInt.NZ(GesamtGrößeDatanormDateien, 0) / UtilInt.NZ(ZeitSekunden))
        End If

        objSql.AddFeldWithValue("Datum", Now())
        objSql.Execute()
      End If
    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try
  End Sub

  ''' <summary>
  ''' True when at least one registered file is marked for loading (Einspielen&lt;&gt;0), the same
  ''' filter DatanormEinspielen uses.
  ''' </summary>
  Public Function MarkierteDateienVorhanden() As Boolean
    Dim dt As DataTable
    dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM DatanormDateienEingespielt WHERE Einspielen<>0")
    Return UtilInt.NZ(dt.Rows.Count) > 0
  End Function

  ''' <summary>
  ''' Shared by the three stored procedure runs. Each run creates it, waits on its flag, then closes
  ''' it and sets it to Nothing, so runs must never overlap.
  ''' </summary>
  Private m_objAsyncQryDatanorm As evrovanAsyncCommand
  ''' <summary>
  ''' Created on demand by DateienWarteEinspielenAnzSetzen and released there by a call with
  ''' WarteFensterAnzeigen False.
  ''' </summary>
  Private m_frmWarteEinspielen As WarteFensterEinSpielen

  ''' <summary>
  ''' Step 2: runs Artikel_Datanorm_Übernehmen for the Hkz in Vorgaben once all files of that Hkz
  ''' are staged. AktDateiNummer and AnzahlDateien only feed the progress window.
  ''' </summary>
  Public Sub DatanormÜbernehmenSql(ByVal AktDateiNummer As Integer, ByVal AnzahlDateien As Integer)

    Try
      Call DateienWarteEinspielenAnzSetzen(True, AktDateiNummer, AnzahlDateien, "Step 2 - Start: Die Datanormdaten werden in die Artikeldatenbank übernommen - " & FormatDateTime(Now, DateFormat.GeneralDate))

      ' The price deviation check is switched on only when ProzAbweichung is non-zero.
      Dim blnPreisAbweichungÜberprüfen As Boolean = CBool(UtilDouble.NZ(Vorgaben.ProzAbweichung, 0) <> 0)

      Dim objCmdDeleteTest As New SqlCommand
      Dim objSqlCommand As New EvrovanSqlCommandBuilder
      objSqlCommand = New EvrovanSqlCommandBuilder
      ' The flag is raised before the query starts, so a callback that arrives quickly cannot be
      ' overwritten by a later assignment.
      m_blnDatanormEinspielenLäuft = True
      objSqlCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      If objSqlCommand.Connection.State <> ConnectionState.Open Then
        objSqlCommand.Connection.Open()
      End If

      ' The option flags in Vorgaben become procedure parameters one to one, except @SätzeFüllen,
      ' which is always 1.
      objSqlCommand.AddParameter("@HKZ", SqlDbType.VarChar, 4, Vorgaben.Hkz)
      objSqlCommand.AddParameter("@ProzAbweichung", SqlDbType.Float, Vorgaben.ProzAbweichung.ToString)
      objSqlCommand.AddParameter("@SätzeÜbernehmen", SqlDbType.Bit, Vorgaben.SätzeÜbernehmen.ToString)
      objSqlCommand.AddParameter("@MitPreisabweichung", SqlDbType.Bit, blnPreisAbweichungÜberprüfen.ToString)
      objSqlCommand.AddParameter("@SätzeFüllen", SqlDbType.Bit, "1")
      objSqlCommand.AddParameter("@MitMatchcode", SqlDbType.Bit, Vorgaben.MatchcodeÄndern.ToString)
      objSqlCommand.AddParameter("@MitKurzText", SqlDbType.Bit, Vorgaben.KurztextÄndern.ToString)
      objSqlCommand.AddParameter("@GesperrteNichtÄndern", SqlDbType.Bit, Vorgaben.GesperrtePreiseNichtÄndern.ToString)
      objSqlCommand.AddParameter("@LagerLöschen", SqlDbType.Bit, Vorgaben.LagerLöschen.ToString)
      objSqlCommand.AddParameter("@RechnerName", SqlDbType.VarChar, 100, Vorgaben.RechnerName)
      objSqlCommand.AddParameter("@MitHistorie", SqlDbType.Bit, Vorgaben.MitHistorie.ToString)
      objSqlCommand.AddParameter("@LohnminutenFaktor", SqlDbType.Bit, Vorgaben.FaktorLohnÄndern.ToString)

      m_objAsyncQryDatanorm = New evrovanAsyncCommand
      m_objAsyncQryDatanorm.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      m_objAsyncQryDatanorm.Command = objSqlCommand.GetStoredProcCommand("Artikel_Datanorm_Übernehmen")

      ' All three callbacks clear m_blnDatanormEinspielenLäuft, so the loop below ends alike on
      ' success, cancel or error.
      m_objAsyncQryDatanorm.CallBackCancelQuery(AddressOf EinspielenAbgebrochen)
      m_objAsyncQryDatanorm.CallBackQueryFinished(AddressOf EinspielenFertig)
      m_objAsyncQryDatanorm.CallBackQueryError(AddressOf EinspielenFehler)

      ' CommandTimeout is in seconds, so 18000 allows five hours.
      m_objAsyncQryDatanorm.Command.CommandTimeout = 18000
      m_objAsyncQryDatanorm.StartQuery("Datanormdateien für Händler:" & Vorgaben.Hkz & " werden verarbeitet", False, False)

      ' Checks every 500 ms and pumps Windows messages with DoEvents, so the progress window keeps
      ' repainting while the query runs.
      While m_blnDatanormEinspielenLäuft
        System.Threading.Thread.Sleep(500)
        System.Windows.Forms.Application.DoEvents()
      End While

      ' Closes and drops the command so that the next step can create its own.
      m_objAsyncQryDatanorm.Close()
      m_objAsyncQryDatanorm = Nothing

      Call DateienWarteEinspielenAnzSetzen(True, AktDateiNummer, AnzahlDateien, "Step 2 - Beendet: Die Datanormdaten wurden in die Artikeldatenbank übernommen - " & FormatDateTime(Now, DateFormat.GeneralDate))

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try


  End Sub

  ''' <summary>
  ''' Returns the header line of a Datanorm file, read as code page 1252. It returns "" when the
  ''' file is missing or reading fails, and "Kein Vorlaufsatz gefunden" when the file is empty.
  ''' Otherwise it returns the first line if that starts with "V", else the second line whatever it
  ''' holds, or the placeholder text if there is no second line.
  ''' </summary>
  Public Shared Function VorlaufSatzLesen(ByVal DatanormDateiMitPfad As String) As String

    Try
      VorlaufSatzLesen = ""
      If FileIO.FileSystem.FileExists(DatanormDateiMitPfad) Then
        Dim objReader As New StreamReader(DatanormDateiMitPfad, System.Text.Encoding.GetEncoding(1252))
        VorlaufSatzLesen = "Kein Vorlaufsatz gefunden"

        If Not objReader.EndOfStream Then
          Dim strZeile As String

          strZeile = objReader.ReadLine
          ' StartsWith is a .NET method and ignores Option Compare Text, so a line beginning with
          ' a lowercase "v" does not count as a header.
          If strZeile.StartsWith("V") Then
            VorlaufSatzLesen = strZeile
          Else
            If Not objReader.EndOfStream Then
              strZeile = objReader.ReadLine
              VorlaufSatzLesen = strZeile
            End If
          End If
        End If
        objReader.Close()

      End If
    Catch ex As Exception
      VorlaufSatzLesen = ""
    End Try
  End Function

  ''' <summary>
  ''' Same logic as the Shared overload, but it reads Vorgaben.DatanormDateiMitPfad.
  ''' EinspielTabelleFuellen calls it on a separate instance.
  ''' </summary>
  Public Function VorlaufSatzLesen() As String

    Try
      VorlaufSatzLesen = ""
      If FileIO.FileSystem.FileExists(Vorgaben.DatanormDateiMitPfad) Then
        Dim objReader As New StreamReader(Vorgaben.DatanormDateiMitPfad, System.Text.Encoding.GetEncoding(1252))
        VorlaufSatzLesen = "Kein Vorlaufsatz gefunden"

        If Not objReader.EndOfStream Then
          Dim strZeile As String

          strZeile = objReader.ReadLine
          If strZeile.StartsWith("V") Then
            VorlaufSatzLesen = strZeile
          Else
            If Not objReader.EndOfStream Then
              strZeile = objReader.ReadLine
              VorlaufSatzLesen = strZeile
            End If
          End If
        End If
        objReader.Close()

      End If
    Catch ex As Exception
      VorlaufSatzLesen = ""
    End Try
  End Function

  ''' <summary>
  ''' Checks the customer number in a K record that directly follows the V header. Returns True when
  ''' the file is missing or empty, or when its first two lines are not V then K. Only files that
  ''' carry such a K record are actually checked.
  ''' </summary>
  Private Function KSatzCheck() As Boolean

    KSatzCheck = True

    If FileIO.FileSystem.FileExists(Vorgaben.DatanormDateiMitPfad) Then
      Dim objReader As New StreamReader(Vorgaben.DatanormDateiMitPfad, System.Text.Encoding.GetEncoding(1252))
      If Not objReader.EndOfStream Then
        Dim strZeile As String

        strZeile = objReader.ReadLine
        If strZeile.StartsWith("V") Then
          If Not objReader.EndOfStream Then
            strZeile = objReader.ReadLine

            If strZeile.StartsWith("K") Then
              Dim feldArray() As String
              Dim strKdNummer As String
              feldArray = strZeile.Split(";"c)
              ' The third ";"-separated field is the customer number. For example, "K;x;12345"
              ' gives "12345".
              strKdNummer = feldArray(2)

              ' With no stored number, or with one that differs, the user is asked and the answer
              ' is kept in Vorgaben. The result below is True only if the answer now equals the
              ' file's number, compared case-insensitively.
              If UtilString.IsStringLeer(Vorgaben.KundenNrBeiHändler) Then
                Vorgaben.KundenNrBeiHändler = EvrovanEingabeBox.Show("Kundennummer:", "Bitte Kundennummer eingeben", "")
              Else
                If UtilString.NZ(Vorgaben.KundenNrBeiHändler) <> UtilString.NZ(strKdNummer) Then
                  Vorgaben.KundenNrBeiHändler = EvrovanEingabeBox.Show("Kundennummer:", "Falsche Kundennummer bitte korrigieren, ", Vorgaben.KundenNrBeiHändler)
                End If
              End If


              ' Closed here because Exit Function skips the Close at the end of the method.
              objReader.Close()
              KSatzCheck = Vorgaben.KundenNrBeiHändler = strKdNummer
              Exit Function
            End If
          End If
        End If
      End If
      objReader.Close()
    End If
  End Function

  ''' <summary>
  ''' Loads labour minutes from a fixed-width file into Artikel.Lohnminuten for the current Hkz.
  ''' Each line holds up to six 20-character slots: an order number in the first 15 characters, then
  ''' a 5-digit value in tenths in the next 5.
  ''' </summary>
  Private Sub LohnminutenDatei_Einlesen()

    If FileIO.FileSystem.FileExists(Vorgaben.DatanormDateiMitPfad) Then
      Try
        Dim strLohnBestellnr As String
        Dim dblLohn As Double
        Dim strSQL As String
        Dim objReader As New StreamReader(Vorgaben.DatanormDateiMitPfad, System.Text.Encoding.GetEncoding(1252))

        ' A factor of 0 would set every value to zero, so it is replaced by 1 and written back to
        ' Vorgaben.
        If Vorgaben.FaktorLohnÄndern = 0 Then
          Vorgaben.FaktorLohnÄndern = 1
        End If

        While Not objReader.EndOfStream
          Dim strZeile As String

          strZeile = objReader.ReadLine
          If Not UtilString.IsStringLeer(strZeile) Then
            For i As Integer = 0 To 5
              ' Slot i starts at character 1 + i*20. For i = 1, the order number is characters
              ' 21–35 and the value is characters 36–40.
              strLohnBestellnr = Trim(Mid(strZeile, 1 + i * 20, 15))

              If Not UtilString.IsStringLeer(strLohnBestellnr) Then
                ' The value is parsed with Val and divided by 10. For example, "00125" with factor
                ' 1 gives 12.5.
                dblLohn = Val(Mid(strZeile, 16 + i * 20, 5)) / 10 * Vorgaben.FaktorLohnÄndern

                ' Str formats the number with a dot regardless of culture. UtilString.ReplaceKomma
                ' is applied before the number goes into the SQL text.
                strSQL = "Update Artikel SET Lohnminuten=" & UtilString.ReplaceKomma(Str(dblLohn)) & " WHERE Hkz='" & Replace(Vorgaben.Hkz, "'", "''") & "' AND BestellNr='" & Replace(strLohnBestellnr, "'", "''") & "'"
                ' Unless LohnMinutenErsetzen is set, rows whose LohnMinutenManuell is not 0 keep
                ' their value.
                If Not Vorgaben.LohnMinutenErsetzen Then
                  strSQL = strSQL & " AND LohnMinutenManuell=0"
                End If

                Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
              End If
            Next i
          End If
        End While
        objReader.Close()
      Catch ex As Exception
        ' An exception on any line stops the rest of the file; updates already run stay in place.
        MsgBox("Fehler beim Lohnminuten einlesen")
        Exit Sub
      End Try
    End If
  End Sub

  Private Function DatanormTxtDateiAufSqlServer(Optional ByVal NurPrüfen As Boolean = False) As Boolean


    Try

      '#######################################################################################################
      '###                                                                                                 ###
      '###   Lokal kopierte Datanormdatei wird vorab in die Datenbank eingelesen                           ###
      '###   (vom SQL-Server aus)                                                                          ###
      '###                                                                                                 ###
      '#######################################################################################################


      '###   Lokalen Dateiname zusammensetzen   ###
      m_EingeleseneDatei = Vorgaben.PfadLokal
      ' A separator is added only to a non-empty folder. For example, "D:\Dn" and "DATANORM.001"
      ' give "D:\Dn\DATANORM.001", while an empty PfadLokal leaves just the file name.
      If Not UtilString.IsStringLeer(m_EingeleseneDatei) Then
        If Not m_EingeleseneDatei.EndsWith("\") Then
          m_EingeleseneDatei = m_EingeleseneDatei & "\"
        End If
      End If
      m_EingeleseneDatei = m_EingeleseneDatei & Vorgaben.DatanormDatei


      '###   Wenn Datanormdatei auf den lokalen Pfad kopieren (kann vorkommen, wenn Dateien nicht über Quatero kopiert werden müssen)   ###
      If Vorgaben.DatanormDateiMitPfad <> m_EingeleseneDatei Then
        ' An existing file at the target is removed before copying.
        If IO.File.Exists(m_EingeleseneDatei) Then IO.File.Delete(m_EingeleseneDatei)
        FileCopy(Vorgaben.DatanormDateiMitPfad, m_EingeleseneDatei)
      End If


      '###   Dateiname auf Pfade des SQL-Servers umschreiben   ###
      Dim DateiOnSqlserver As String
      DateiOnSqlserver = Vorgaben.PfadServer
      If Not UtilString.IsStringLeer(DateiOnSqlserver) Then
        If Not DateiOnSqlserver.EndsWith("\") Then
          DateiOnSqlserver = DateiOnSqlserver & "\"
        End If
      End If
      DateiOnSqlserver = DateiOnSqlserver & Vorgaben.DatanormDatei

      '###   Datenbank lesen   ###
      If Not NurPrüfen Then Call DateienWarteEinspielenAnzSetzen(True, 0, 0, "Step 1.1 - Kopierte Datei wird in Datenbank eingelesen - " & FormatDateTime(Now, DateFormat.GeneralDate))
      Dim objCmdDeleteTest As New SqlCommand
      Dim objSqlCommand As New EvrovanSqlCommandBuilder
      objSqlCommand = New EvrovanSqlCommandBuilder
      m_blnDatanormEinspielenLäuft = True
      objSqlCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      If objSqlCommand.Connection.State <> ConnectionState.Open Then
        objSqlCommand.Connection.Open()
      End If

      objSqlCommand.AddParameter("@Dateiname", SqlDbType.VarChar, 250, DateiOnSqlserver)
      ' VorEinspielenLöschen stays True only until the first file of a run has been staged; see
      ' DatanormEinspielen.
      objSqlCommand.AddParameter("@VorherLöschen", SqlDbType.Bit, Vorgaben.VorEinspielenLöschen.ToString)
      objSqlCommand.AddParameter("@CheckOnly", SqlDbType.Bit, NurPrüfen.ToString)

      m_objAsyncQryDatanorm = New evrovanAsyncCommand
      m_objAsyncQryDatanorm.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      m_objAsyncQryDatanorm.Command = objSqlCommand.GetStoredProcCommand("Artikel_Datanorm_txt_Einlesen")

      m_objAsyncQryDatanorm.CallBackCancelQuery(AddressOf EinspielenAbgebrochen)
      m_objAsyncQryDatanorm.CallBackQueryFinished(AddressOf EinspielenFertig)
      m_objAsyncQryDatanorm.CallBackQueryError(AddressOf EinspielenFehler)

      m_objAsyncQryDatanorm.Command.CommandTimeout = 18000
      m_objAsyncQryDatanorm.StartQuery("Datanormdatei: " & DateiOnSqlserver & " wird gelesen", False, False)

      While m_blnDatanormEinspielenLäuft
        System.Threading.Thread.Sleep(500)
        System.Windows.Forms.Application.DoEvents()
      End While

      m_objAsyncQryDatanorm.Close()
      m_objAsyncQryDatanorm = Nothing
      DatanormTxtDateiAufSqlServer = True
    Catch ex As Exception
      MsgBox(ex.ToString)
      DatanormTxtDateiAufSqlServer = False
      Exit Function
    End Try




  End Function

  Private Function GenugPlatzInDatenbank(Optional ByVal Benötigt As Integer = 1500, Optional ByVal MitMeldung As Boolean = True)

    Dim cmd As SqlCommand

    cmd = New SqlCommand
    cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
    cmd.CommandType = CommandType.StoredProcedure
    cmd.CommandText = "sqlUtil_GetFreeSpace"

    Dim intFrei As Integer
    ' Added with value 0 only to create the parameter; it is switched to output before the call.
    cmd.Parameters.AddWithValue("@Frei", intFrei)
    cmd.Parameters("@Frei").Direction = ParameterDirection.Output

    cmd.ExecuteNonQuery()

    intFrei = UtilInt.NZ(cmd.Parameters("@Frei").Value)


    ' A result of -1 counts as enough space whatever Benötigt is.
    GenugPlatzInDatenbank = UtilInt.NZ(intFrei) = -1 OrElse UtilInt.NZ(intFrei) > Benötigt

    If Not CBool(GenugPlatzInDatenbank) And MitMeldung Then
      If _
          EvrovanMsgBox.Show(
            "Achtung - In Ihrer Datenbank sind nur noch " & UtilString.NZ(intFrei.ToString) &
            " mb frei. Setzen Sie sich vor dem Einspielen bitte mit dem QUATERO Support in Verbindung.",
            CType(EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureInformation, EvrovanMsgBoxStyle), "Mit Einspielen fortfahren",
            "Abbrechen", "Platz wird knapp") = EvrovanMsgBoxResult.EvrovanYes Then
        GenugPlatzInDatenbank = True
      End If
    End If
  End Function


  ''' <summary>
  ''' Rejects a header that starts with "V;050;", showing a message and returning False. Any other
  ''' header passes, including "" from a failed read.
  ''' </summary>
  Public Shared Function DN5Check(ByVal strVorlaufSatz As String) As Boolean

    If UtilString.Left(strVorlaufSatz, 6) = "V;050;" Then
      EvrovanMsgBox.Show("Datanorm Version 5.0 kann nicht übernommen werden, bitte Datanorm Version 4.0 verwenden", EvrovanMsgBoxStyle.ButtonOKOnly, "Datanormversion wird nicht unterstützt")
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Runs a dry check: it clears DATANORM_Fehler, runs the staging procedure in check mode for each
  ''' marked file, then opens a window that lists DATANORM_Fehler.
  ''' </summary>
  Public Sub DatanormDatenPrüfen()
    '#################################################################################################################
    '###                                                                                                           ###
    '###   Prüfen ob das Einspielen mit den eingebuchten  n Datanormdateien möglich ist, aber nichts übernehmen  ###
    '###                                                                                                           ###
    '#################################################################################################################

    Dim blnEinspielenKannStarten As Boolean = False


    Try

      ' Cleared first so that the window shows only this run's entries.
      Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM DATANORM_Fehler")

      '####################################################################################
      '   Einzelne Kopien - üBERHOLEN
      '####################################################################################

      'Einlesenliste bearbeiten
      Dim DnRes As SqlConnectResult = Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM DatanormDateienEingespielt WHERE Einspielen<>0 ORDER BY HKZ")
      Dim DnTab As DataTable = DnRes.DataTable
      Dim intAnzahlDateien As Integer = UtilInt.NZ(DnTab.Rows.Count, 0)

      If UtilInt.NZ(intAnzahlDateien, 0) > 0 Then
        blnEinspielenKannStarten = False
        '###   Für jede Datanormdatei die Sätze prüfen   ###
        For Each objDatanormDatei As DataRow In DnTab.Rows

          ' Each row overwrites Vorgaben with its Hkz and file paths, which
          ' DatanormTxtDateiAufSqlServer then reads.
          Vorgaben.Hkz = CStr(objDatanormDatei.Item("Hkz"))
          m_EingeleseneDatei = ""

          Vorgaben.DatanormDateiMitPfad = UtilString.NZ(objDatanormDatei.Item("Datei"), "")
          Vorgaben.DatanormDatei = UtilString.NZ(objDatanormDatei.Item("Dateiname"), "")
          Dim blnLohnminuten As Boolean = CBool(objDatanormDatei.Item("Lohnminuten"))

          If Not UtilString.IsStringLeer(Vorgaben.DatanormDatei) Then
            If Not blnLohnminuten Then

              Dim strVorlaufSatz As String
              strVorlaufSatz = UtilString.NZ(VorlaufSatzLesen(Vorgaben.DatanormDateiMitPfad))

              ' Checks header version, then free space, then check-mode staging, stopping at the
              ' first that fails. A pass also clears VorEinspielenLöschen for the files that
              ' follow.
              If CBool(DN5Check(strVorlaufSatz) AndAlso CBool(GenugPlatzInDatenbank()) AndAlso CBool(DatanormTxtDateiAufSqlServer(True))) Then
                Vorgaben.VorEinspielenLöschen = False
                blnEinspielenKannStarten = True
              End If
            End If
          Else
            EvrovanMsgBox.Show("Datanormdateiname wurde nicht angegeben- einspielen nicht möglich")
            Exit For
          End If
          ' The flag is only ever set, never reset. The loop therefore stops at the first row that
          ' fails, and also at a labour minutes row reached before any file has passed.
          If Not blnEinspielenKannStarten Then Exit For
        Next
      Else
        EvrovanMsgBox.Show("Datanormdatei konnt nicht gefunden werden - einspielen nicht möglich")
      End If
      DnRes.DataTable.Clear()
      DnRes = Nothing

      Dim objFormDataDat As FormData
      Dim dtDueDatanorm As DataTable = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM DATANORM_Fehler")

      ' The answer to this box is not read; the result window opens either way.
      EvrovanMsgBox.Show("Prüfung der Datanormdateien startet jetzt - Bitte schließen Sie das gleich erscheinende Ergebnisfenster mit dem x.", CType(EvrovanMsgBoxStyle.ButtonYesNo, EvrovanMsgBoxStyle), "OK", "Abbrechen", "Datatnorm", "prüfenFenster")
      objFormDataDat = New FormData(dtDueDatanorm, True, "Ergebnis der Überprüfung")

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try

  End Sub

  ''' <summary>
  ''' Drives the progress window. With WarteFensterAnzeigen False, it pushes a last message to an
  ''' existing window, sets AnzStop and drops the reference, so the next call with True creates a
  ''' new window. With True, the window is created on demand and a counter is overwritten only when
  ''' UtilInt.NumLeer does not report it as empty. Steps 3 and 4 pass 0, 0 and so keep the counts
  ''' already shown.
  ''' </summary>
  Private Sub DateienWarteEinspielenAnzSetzen(ByVal WarteFensterAnzeigen As Boolean,
                                              ByVal AnzDateien As Integer, ByVal AnzDateienGesamt As Integer,
                                              ByVal Statusmeldung As String)

    Try

      If WarteFensterAnzeigen = False Then
        If Not m_frmWarteEinspielen Is Nothing Then

          m_frmWarteEinspielen.AnzahlDateien = AnzDateien
          m_frmWarteEinspielen.AnzahlDateienGesamt = AnzDateienGesamt
          m_frmWarteEinspielen.StatusMeldung = Statusmeldung
          m_frmWarteEinspielen.Show()
          m_frmWarteEinspielen.AnzStop = True
          'Timer-stoppen


          m_frmWarteEinspielen = Nothing
        End If
        Exit Sub
      End If

      If m_frmWarteEinspielen Is Nothing Then m_frmWarteEinspielen = New WarteFensterEinSpielen
      If Not UtilInt.NumLeer(AnzDateien) Then m_frmWarteEinspielen.AnzahlDateien = AnzDateien
      If Not UtilInt.NumLeer(AnzDateienGesamt) Then m_frmWarteEinspielen.AnzahlDateienGesamt = AnzDateienGesamt

      m_frmWarteEinspielen.StatusMeldung = Statusmeldung
      m_frmWarteEinspielen.Show()
      m_frmWarteEinspielen.ProtokollSetzen()

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try

  End Sub

  ''' <summary>
  ''' Step 3: runs Artikel_Datanorm_EkBerechnungNachEinlesen for one Hkz. It uses the same create,
  ''' start, poll and close pattern as the transfer, but waits on m_blnEKBerechnungLäuft with its
  ''' own callbacks.
  ''' </summary>
  Private Sub ArtikelEksBerechnen(ByVal Hkz As String)

    Call DateienWarteEinspielenAnzSetzen(True, 0, 0, "Step 3 - Start: Einkaufspreise werden berechnet - " & FormatDateTime(Now, DateFormat.GeneralDate))


    Try


      Dim objCmdDeleteTest As New SqlCommand
      Dim objSqlCommand As New EvrovanSqlCommandBuilder
      objSqlCommand = New EvrovanSqlCommandBuilder
      m_blnEKBerechnungLäuft = True
      objSqlCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      If objSqlCommand.Connection.State <> ConnectionState.Open Then
        objSqlCommand.Connection.Open()
      End If

      objSqlCommand.AddParameter("@HKZ", SqlDbType.VarChar, 4, Hkz)
      m_objAsyncQryDatanorm = New evrovanAsyncCommand
      m_objAsyncQryDatanorm.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
      m_objAsyncQryDatanorm.Command = objSqlCommand.GetStoredProcCommand("Artikel_Datanorm_EkBerechnungNachEinlesen")


      m_objAsyncQryDatanorm.CallBackCancelQuery(AddressOf EkBerechnungAbgebrochen)
      m_objAsyncQryDatanorm.CallBackQueryFinished(AddressOf EkBerechnungFertig)
      m_objAsyncQryDatanorm.CallBackQueryError(AddressOf EkBerechnungFehler)

      m_objAsyncQryDatanorm.Command.CommandTimeout = 18000
      ' The status text uses Vorgaben.Hkz while the procedure gets the Hkz argument;
      ' DatanormEinspielen passes the same value for both.
      m_objAsyncQryDatanorm.StartQuery("Einkaufspreise berechnen für Händler:" & Vorgaben.Hkz & " ", False, False)

      While m_blnEKBerechnungLäuft
        System.Threading.Thread.Sleep(500)
        System.Windows.Forms.Application.DoEvents()
      End While

      m_objAsyncQryDatanorm.Close()
      m_objAsyncQryDatanorm = Nothing

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try

    Call DateienWarteEinspielenAnzSetzen(True, 0, 0, "Step 3 - Beendet: Einkaufspreise wurden berechnet - " & FormatDateTime(Now, DateFormat.GeneralDate))

  End Sub

  ''' <summary>
  ''' Main run over all marked rows of DatanormDateienEingespielt, sorted by HKZ. Rows that share an
  ''' Hkz form a group, and each file in it is checked with KSatzCheck. A normal file is then staged
  ''' via DatanormTxtDateiAufSqlServer, while a labour minutes file is written directly. After each
  ''' group, transfer, purchase prices and text search run once. Only NachEinSpielenLöschen = 6
  ''' deletes source files; DatanormDateiEinspielen passes 7.
  ''' </summary>
  Public Sub DatanormEinspielen(ByVal NachEinSpielenLöschen As Integer)

    Dim dtDueDatanorm As DataTable
    Dim intAnzahlDateien As Integer
    Dim intAktuelleDatei As Integer

    Dim blnLohnminuten As Boolean
    Dim blnEinspielenKannStarten As Boolean

    blnEinspielenKannStarten = False


    Try


      '#################################################################################################################
      '#################################################################################################################
      '###                                                                                                           ###
      '###   Einspielen in die DATENBANK                                                                             ###
      '###                                                                                                           ###
      '#################################################################################################################
      '#################################################################################################################


      '####################################################################################
      '   Einzelne Kopien - üBERHOLEN
      '####################################################################################

      'Einlesenliste bearbeiten
      Dim DnRes As SqlConnectResult = Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM DatanormDateienEingespielt WHERE Einspielen<>0 ORDER BY HKZ")
      dtDueDatanorm = DnRes.DataTable
      intAnzahlDateien = UtilInt.NZ(dtDueDatanorm.Rows.Count, 0)

      ' Articles created or changed after this moment are counted for the summary built by
      ' GetEinspielErgebnis.
      Dim datStartZeitpunktEinspielen As DateTime = Now()

      If UtilInt.NZ(intAnzahlDateien, 0) > 0 Then

        Call DateienWarteEinspielenAnzSetzen(True, 0, intAnzahlDateien, "Initialisierung abgeschlossen")

        Call DateienWarteEinspielenAnzSetzen(True, 0, intAnzahlDateien, "Einspielen gestartet - " & FormatDateTime(Now, DateFormat.GeneralDate))

        intAktuelleDatei = 0
        ' Stays True only until the first file of the whole run is staged; it is passed on as
        ' @VorherLöschen.
        Vorgaben.VorEinspielenLöschen = True
        ' Cleared once here, not again for each group.
        blnEinspielenKannStarten = False

        '###   Für jede Datanormdatei Einspielen   ###

        While intAktuelleDatei <= intAnzahlDateien - 1

          Dim strTaHkz As String = CStr(dtDueDatanorm.Rows(intAktuelleDatei).Item("Hkz"))

          ' Inner loop over one Hkz. For example, rows A, A, B run this loop for rows 0 and 1,
          ' then steps 2 to 4 for A, then the same for B.
          While intAktuelleDatei <= intAnzahlDateien - 1 AndAlso strTaHkz = CStr(dtDueDatanorm.Rows(intAktuelleDatei).Item("Hkz"))

            Vorgaben.Hkz = CStr(dtDueDatanorm.Rows(intAktuelleDatei).Item("Hkz"))
            m_EingeleseneDatei = ""

            Vorgaben.DatanormDateiMitPfad = UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("Datei"), "")
            Vorgaben.DatanormDatei = UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("Dateiname"), "")
            ' The file name must be non-empty before KSatzCheck runs, and KSatzCheck may prompt
            ' the user for the customer number.
            blnLohnminuten = CBool(dtDueDatanorm.Rows(intAktuelleDatei).Item("Lohnminuten"))

            'Kundennummer im Datanormssatz prüfen und wenn nötig korrigieren
            If Not UtilString.IsStringLeer(Vorgaben.DatanormDatei) AndAlso KSatzCheck() Then
              If Not blnLohnminuten Then
                Dim strHändlerName As String
                strHändlerName = UtilString.NZ(Artikel_GlobalVar.SqlConnector.DLookUp("Name", "Händler", "Nummer='" & Replace(UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("HKZ"), ""), "'", "''") & "'"))
                Call DateienWarteEinspielenAnzSetzen(True, intAktuelleDatei + 1, intAnzahlDateien, "Step 1 - Datei: " & UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("Dateiname"), "") & " wird auf Server kopiert - " & FormatDateTime(Now, DateFormat.GeneralDate))
                ' The size is shown as Größe/1024 + 1, rounded. For example, 2048 bytes show as 3
                ' KB.
                Call DateienWarteEinspielenAnzSetzen(True, intAktuelleDatei + 1, intAnzahlDateien, "Händler: " & UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("HKZ"), "") & " " & strHändlerName & ", Größe der Datei: " & FormatNumber(UtilDouble.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("Größe") / 1024) + 1, 0) & " KB")
                Call DateienWarteEinspielenAnzSetzen(True, intAktuelleDatei + 1, intAnzahlDateien, UtilString.NZ(dtDueDatanorm.Rows(intAktuelleDatei).Item("Beschreibung"), ""))

                ' Free space is checked before staging. If either fails, the row stays marked and
                ' blnEinspielenKannStarten is left as it was.
                If CBool(GenugPlatzInDatenbank() AndAlso CBool(DatanormTxtDateiAufSqlServer())) Then
                  blnEinspielenKannStarten = True

                  ' Deletes only the copy made by DatanormTxtDateiAufSqlServer; the source file is
                  ' handled by the setting below.
                  If Vorgaben.DatanormDateiMitPfad <> m_EingeleseneDatei Then
                    Try
                      IO.File.Delete(m_EingeleseneDatei)
                    Catch ex As Exception
                      MsgBox("Datei konnte nicht gelöscht werden - evtl. schreibgeschützt")
                    End Try

                  End If
                  If NachEinSpielenLöschen = 6 Then
                    Try
                      IO.File.Delete(Vorgaben.DatanormDateiMitPfad)
                    Catch ex As Exception
                      MsgBox("Datei konnte nicht gelöscht werden - evtl. schreibgeschützt")
                    End Try
                  End If

                  Vorgaben.VorEinspielenLöschen = False

                  ' Marks the row as processed in the in-memory table; the change is saved through
                  ' SaveChanges after all groups.
                  dtDueDatanorm.Rows(intAktuelleDatei).Item("Datum_Verarbeitet") = Now()
                  dtDueDatanorm.Rows(intAktuelleDatei).Item("Einspielen") = False

                End If
                m_blnDatanormEinspielenLäuft = False
              Else
                ' Labour minutes rows skip staging and never set blnEinspielenKannStarten.
                m_blnDatanormEinspielenLäuft = False

                'Lohnminuten einspielen
                LohnminutenDatei_Einlesen()

                dtDueDatanorm.Rows(intAktuelleDatei).Item("Datum_Verarbeitet") = Now()
                dtDueDatanorm.Rows(intAktuelleDatei).Item("Einspielen") = False

                If NachEinSpielenLöschen = 6 Then
                  Try
                    IO.File.Delete(Vorgaben.DatanormDateiMitPfad)
                  Catch ex As Exception
                    MsgBox("Datei konnte nicht gelöscht werden - evtl. schreibgeschützt")
                  End Try
                End If
              End If
            Else
              ' Steps past the failed row and leaves the group. The outer loop then starts a new
              ' group at the next row, even if it has the same Hkz.
              EvrovanMsgBox.Show("Datanormdateiname wurde nicht angegeben oder Kundennummer falsch - einspielen nicht möglich")
              intAktuelleDatei = intAktuelleDatei + 1
              Exit While
            End If

            intAktuelleDatei = intAktuelleDatei + 1
          End While

          ' Steps 2 to 4 follow whenever any file has been staged since the run began.
          If blnEinspielenKannStarten Then 'Bei Fehlern o.ä. kein Einspielen
            ' intAktuelleDatei now points past the group's last row, and the progress window shows
            ' it as the current file number.
            Call DatanormÜbernehmenSql(intAktuelleDatei, intAnzahlDateien)
            ArtikelEksBerechnen(Vorgaben.Hkz)

            '   Suchtabelle füllen
            Call DateienWarteEinspielenAnzSetzen(True, 0, 0, "Step 4 - Start: Suchwortdatei aufbauen - " & FormatDateTime(Now, DateFormat.GeneralDate))
            ' The search index is rebuilt once after each group, not once per file.
            SharedFunktionen.Artikel_TextSucheAufbauen(False)
            Call DateienWarteEinspielenAnzSetzen(True, 0, 0, "Step 4 - Beendet: Suchwortdatei aufbauen - " & FormatDateTime(Now, DateFormat.GeneralDate))
          End If
        End While

        ' Calls with False show the totals and end the progress window.
        Call DateienWarteEinspielenAnzSetzen(False, intAnzahlDateien, intAnzahlDateien, GetEinspielErgebnis(datStartZeitpunktEinspielen))

        Call DateienWarteEinspielenAnzSetzen(False, intAnzahlDateien, intAnzahlDateien, "Einspielen abgeschlossen - " & FormatDateTime(Now, DateFormat.GeneralDate))
        ' Hands the edited table back so that processed dates and cleared marks are stored. When
        ' there were no rows, nothing is saved.
        DnRes.DataTable = dtDueDatanorm
        DnRes.SaveChanges()
      Else
        EvrovanMsgBox.Show("Datanormdatei konnt nicht gefunden werden - einspielen nicht möglich")
      End If
      DnRes.DataTable.Clear()
      DnRes = Nothing


      '#################################################################################################################
      '###                                                                                                           ###
      '###   12.2011      EINSPIELEN für excel -  Dateien                                                            ###
      '###                                                                                                           ###
      '#################################################################################################################

      DnRes = Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM DatanormDateienEingespielt WHERE Einspielen<>0 AND Lohnminuten=0 ORDER BY HKZ")

      dtDueDatanorm = DnRes.DataTable
      intAnzahlDateien = UtilInt.NZ(dtDueDatanorm.Rows.Count, 0)


      If UtilInt.NZ(intAnzahlDateien, 0) > 0 Then

      End If

      DnRes.DataTable.Clear()
      DnRes = Nothing

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Sub
    End Try

  End Sub

  ''' <summary>
  ''' Counts articles whose AnlageDatum, AenderungsDatum or PreisAenderungsDatum is later than
  ''' StartZeit and builds a summary, e.g. "Es wurden 3 Artikel angelegt, 10 Artikel geändert und
  ''' bei 7 Artikeln die Preise aktualisiert". When all three counts are empty, it returns just
  ''' "Übernahme abgeschlossen".
  ''' </summary>
  Public Shared Function GetEinspielErgebnis(ByVal StartZeit As DateTime) As String
    Dim lngAnzNeuAnlagen As Integer
    Dim lngAnzGeändert As Integer
    Dim lngAnzPreisänderungen As Integer

    lngAnzNeuAnlagen = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("Nummer", "Artikel", "AnlageDatum >'" & UtilDate.DateToSQLFormat(StartZeit) & "'"), 0)
    lngAnzGeändert = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("Nummer", "Artikel", "AenderungsDatum >'" & UtilDate.DateToSQLFormat(StartZeit) & "'"), 0)
    lngAnzPreisänderungen = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("Nummer", "Artikel", "PreisAenderungsDatum >'" & UtilDate.DateToSQLFormat(StartZeit) & "'"), 0)

    If UtilInt.NumLeer(lngAnzNeuAnlagen) And UtilInt.NumLeer(lngAnzGeändert) And UtilInt.NumLeer(lngAnzPreisänderungen) Then
      GetEinspielErgebnis = "Übernahme abgeschlossen"
    Else
      GetEinspielErgebnis = "Es wurden " & lngAnzNeuAnlagen.ToString & " Artikel angelegt, " &
                            lngAnzGeändert.ToString & " Artikel geändert und bei " &
                            lngAnzPreisänderungen & " Artikeln die Preise aktualisiert"
    End If

  End Function

  ''' <summary>
  ''' Registers one file as marked and runs the full load with 7, which keeps the source file. With
  ''' NurEineDateiEispielen, all other marks are cleared first. An empty path returns True without
  ''' doing anything, and a failed registration returns False.
  ''' </summary>
  Public Function DatanormDateiEinspielen(ByVal DateiMitPfad As String, Optional ByVal NurEineDateiEispielen As Boolean = False) As Boolean
    '#######################################################################################################################################
    '###                                                                                                                                 ###
    '###   Einspielt eine einzelne DatanormDatei in die Artikeldatenbank                                                                 ###
    '###                                                                                                                                 ###
    '#######################################################################################################################################

    If Not UtilString.IsStringLeer(DateiMitPfad) Then

      Dim objDatanorm As New Datanorm(Vorgaben.Hkz)
      If EinspielTabelleFuellen(DateiMitPfad, True, NurEineDateiEispielen) Then
        Call DatanormEinspielen(7)

        DatanormDateiEinspielen = True
      Else
        DatanormDateiEinspielen = False
      End If
    Else
      DatanormDateiEinspielen = True
    End If
  End Function

  ''' <summary>
  ''' Inserts one row into DatanormDateienEingespielt for a file. The row holds path, name, file
  ''' date, size in bytes, this instance's Hkz, the header line as Beschreibung, and the mark from
  ''' Einspielen. Returns True, or False after a message on any exception.
  ''' </summary>
  Private Function EinspielTabelleFuellen(ByVal DateiMitPfad As String, ByVal Einspielen As Boolean, Optional ByVal NurEineDateiEispielen As Boolean = False) As Boolean
    '#################################################################################################################
    '###                                                                                                           ###
    '###   Enspieltabelle füllen oder aktualisieren                                                                ###
    '###                                                                                                           ###
    '#################################################################################################################

    Try
      ' A separate instance reads the header, so this instance's current file in Vorgaben stays as
      ' it is.
      Dim objDatanorm As New Datanorm(Vorgaben.Hkz)
      Dim strDateiName As String


      strDateiName = UtilString.NZ(Path.GetFileName(DateiMitPfad))

      If NurEineDateiEispielen Then
        ' Clearing every mark first leaves the new row as the only one that DatanormEinspielen
        ' will pick up.
        Artikel_GlobalVar.SqlConnector.RunSql("UPDATE DatanormDateienEingespielt SET Einspielen=0")
      End If
      Dim objSql As New SqlShortInsert("DatanormDateienEingespielt")
      objDatanorm.Vorgaben.DatanormDateiMitPfad = DateiMitPfad


      Dim strVorlauf As String = UtilString.NZ(objDatanorm.VorlaufSatzLesen)

      objSql.AddFeldWithValue("Datei", DateiMitPfad)
      objSql.AddFeldWithValue("Dateiname", strDateiName)
      objSql.AddFeldWithValue("Datum_Datei", FileDateTime(DateiMitPfad))
      objDatanorm.Vorgaben.DatanormDateiMitPfad = DateiMitPfad
      objSql.AddFeldWithValue("Beschreibung", strVorlauf)
      objSql.AddFeldWithValue("Datum_Eingelesen", Now)
      objSql.AddFeldWithValue("Einspielen", Einspielen)
      objSql.AddFeldWithValue("Größe", UtilInt.NZ(FileLen(DateiMitPfad)))
      objSql.AddFeldWithValue("Hkz", Vorgaben.Hkz)

      ' A name containing "minuten" in any case marks the row as labour minutes, for example
      ' "Lohnminuten.txt".
      objSql.AddFeldWithValue("Lohnminuten", CBool(InStr(strDateiName, "minuten", CompareMethod.Text) <> 0))

      objSql.Execute()

      Return True

    Catch ex As Exception
      MsgBox(ex.ToString)
      Exit Function
    End Try
  End Function

  ''' <summary>
  ''' Registers scanned files. A name whose last three characters are not PDF, DOC, exe, rar or zip
  ''' (compared case-insensitively) becomes an unmarked row in DatanormDateienEingespielt. Files
  ''' ending in exe, rar or zip are listed in DatanormDateien_ZipExe, and PDF and DOC files are
  ''' skipped.
  ''' </summary>
  Private Sub DatenInTabelleSchreiben(ByVal oFiles() As System.IO.FileInfo)

    Dim objDatanorm As New Datanorm(Vorgaben.Hkz)
    For Each oFile As System.IO.FileInfo In oFiles
      If Not UtilString.IsStringLeer(oFile.Name) Then
        If UtilString.Right(oFile.FullName, 3) <> "PDF" AndAlso UtilString.Right(oFile.FullName, 3) <> "DOC" AndAlso UtilString.Right(oFile.FullName, 3) <> "exe" AndAlso UtilString.Right(oFile.FullName, 3) <> "rar" AndAlso UtilString.Right(oFile.FullName, 3) <> "zip" Then
          ' Skips a file when an unprocessed row with the same path, size and Hkz already exists.
          ' A file matched by several patterns in DatanormDateienEinlesen is therefore registered
          ' once.
          If UtilString.IsStringLeer(Artikel_GlobalVar.SqlConnector.DLookUp("Datei", "DatanormDateienEingespielt", "Datei='" & Replace(oFile.FullName, "'", "''") & "' AND Größe=" & oFile.Length & " AND HKZ='" & Replace(Vorgaben.Hkz, "'", "''") & "' AND Datum_Verarbeitet IS NULL")) Then
            EinspielTabelleFuellen(oFile.FullName, False, False)
          End If
        Else
          If UtilString.Right(oFile.FullName, 3) <> "PDF" AndAlso UtilString.Right(oFile.FullName, 3) <> "DOC" Then
            ' Archives are de-duplicated by path in the same way. For example, "Datanorm.zip"
            ' matches both "*Dat*.*" and "*.zip".
            If UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("ID", "DatanormDateien_ZipExe", "Datei='" & Replace(oFile.FullName, "'", "''") & "'"), 0) = 0 Then
              Dim objSql As New SqlShortInsert("DatanormDateien_ZipExe")
              objSql.AddFeldWithValue("Datei", oFile.FullName)
              objSql.Execute()
            End If
          End If
        End If
      End If
    Next

  End Sub

  ''' <summary>
  ''' Copies the given credentials and access type onto a web service object and returns the result
  ''' of its ZugangTesten.
  ''' </summary>
  Public Shared Function OnlineZugangTesten(ByVal FirmenNummer As Long, ByVal SHKKundenNummer As String,
                                     ByVal SHKBenutzerName As String, ByVal SHKPasswort As String,
                                     ByVal OnlineTyp As OnlineZungangsArt) As Boolean
    Dim objWebService As New Artikel_WebService
    Dim objOnline As New Artikel_WebService.DatanormOnline(objWebService)
    Dim blnZugangOK As Boolean = False

    objWebService.FirmenNummer = FirmenNummer
    objWebService.SHKConnect_BenutzerName = SHKBenutzerName
    objWebService.SHKConnect_Passwort = SHKPasswort
    objWebService.SHKConnect_KdnR = SHKKundenNummer
    objWebService.OnlineTyp = OnlineTyp


    blnZugangOK = objOnline.ZugangTesten()
    Return blnZugangOK

  End Function

  ''' <summary>
  ''' Scans Vorgaben.SourceVerzeichnis for Datanorm, archive and labour minutes files and registers
  ''' them through DatenInTabelleSchreiben. Returns at once when PfadNichtgefundenFrageGestellt is
  ''' set, and returns with a message when no folder is chosen or the folder is missing.
  ''' </summary>
  Public Sub DatanormDateienEinlesen()
    If Vorgaben.PfadNichtgefundenFrageGestellt Then Exit Sub

    '#################################################################################################################
    '###                                                                                                           ###
    '###   Liest Datanormdateien aus dem angegebnen Verzeichnis                                                    ###
    '#################################################################################################################

    '################################################################################################################
    '   Prüfungen
    '################################################################################################################
    If UtilString.IsStringLeer(Vorgaben.SourceVerzeichnis) Then
      EvrovanMsgBox.Show("Es wurde kein Verzeichnis gewählt")
      Exit Sub
    End If

    If Not Directory.Exists(Vorgaben.SourceVerzeichnis) Then
      EvrovanMsgBox.Show("Das Verzeichnis ist nicht angelegt: " & Vorgaben.SourceVerzeichnis)
      Exit Sub
    End If

    ' Registration stores an Hkz, so an empty one is replaced by "0000".
    If UtilString.IsStringLeer(Vorgaben.Hkz) Then Vorgaben.Hkz = "0000"


    ' A trailing "\" is removed, except for a three-character drive root such as "C:\".
    If Vorgaben.SourceVerzeichnis.EndsWith("\") And Vorgaben.SourceVerzeichnis.Length > 3 Then
      Vorgaben.SourceVerzeichnis = Vorgaben.SourceVerzeichnis.Substring(0, Vorgaben.SourceVerzeichnis.Length - 1)
    End If

    ' The archive list is cleared and rebuilt on every scan.
    Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM DatanormDateien_ZipExE")

    Dim oDirInfo As New System.IO.DirectoryInfo(Vorgaben.SourceVerzeichnis)
    Dim oFiles() As System.IO.FileInfo

    ' These patterns can overlap; the duplicate checks in DatenInTabelleSchreiben keep each file
    ' to one entry.
    oFiles = oDirInfo.GetFiles("*Dat*.*")
    Call DatenInTabelleSchreiben(oFiles)
    oFiles = oDirInfo.GetFiles("*.exe")
    Call DatenInTabelleSchreiben(oFiles)
    oFiles = oDirInfo.GetFiles("*.zip")
    Call DatenInTabelleSchreiben(oFiles)
    oFiles = oDirInfo.GetFiles("*.rar")
    Call DatenInTabelleSchreiben(oFiles)
    oFiles = oDirInfo.GetFiles("*minuten*.*")
    Call DatenInTabelleSchreiben(oFiles)


  End Sub

  ''' <summary>
  ''' Delegates to Vorgaben, which reloads its own settings.
  ''' </summary>
  Public Sub VorgabenNachlesen()
    Vorgaben.VorgabenNachlesen()

  End Sub

  ''' <summary>
  ''' Without a form, the error callbacks show no message.
  ''' </summary>
  Public Sub New(ByVal Hkz As String)
    Vorgaben = New DatanormVorgaben(Hkz)
    m_frmDatanorm = Nothing
  End Sub

  ''' <summary>
  ''' With a form, the error callbacks show their messages through it.
  ''' </summary>
  Public Sub New(ByVal Hkz As String, ByVal frmDatanorm As EvrovanForm)
    Vorgaben = New DatanormVorgaben(Hkz)
    m_frmDatanorm = frmDatanorm
  End Sub


End Class
