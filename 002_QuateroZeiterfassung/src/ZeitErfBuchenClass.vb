' Passes booked working times, allowances and equipment times to the cost monitoring in the
' database, then checks how much of a job's calculated labour time is already used up. Each
' NachBuchen overload copies one booking into the private properties, then calls Kostenüberwachung
' and KalkulierteZeitHinweis in that order. Both methods read that shared state, and
' Kostenüberwachung may rewrite KST, Lohn, VorgangsArt, VorgangsNr and AusstattungsAdrNummer
' before the time check runs. Single bookings run one stored procedure per record ID. Block
' bookings collect valid IDs in a session temp table and make one procedure call.
' BuchungsZeitInSaisonAZ is a separate check that asks the user whether a date outside the
' employee's season working time should still be booked.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Zeiterfassung.Velbefen

Public Class ZeitErfBuchenClass


  ''' <summary>
  ''' Start date of the booking. For block bookings this is the start of the range, and
  ''' BuchungsDatumBis is its end.
  ''' </summary>
  Private Property BuchungsDatum As Date
  Private Property BuchungsDatumBis As Date
  Private Property VorgangsArt As String
  Private Property VorgangsNr As String
  Private Property MitarbeiterNr As Integer
  Private Property Arbeitszeit As Double
  Private Property Lohn As Double
  Private Property KST As String
  Private Property Bemerkung As String
  ''' <summary>
  ''' Equipment number. It is sent as VorgangsNr when SonderTyp is Ausstattung.
  ''' </summary>
  Private Property Ausstattungsnummer As Integer = 0
  Private Property AusstattungsAdrNummer As Integer = 0

  Private Property SonderTyp As ZeitErfSonderTypen
  ''' <summary>
  ''' Selects the block path in Kostenüberwachung. Only the block overload of NachBuchen sets it to
  ''' True, and nothing in this class sets it back to False.
  ''' </summary>
  Private Property Blockzeit As Boolean = False

  Sub New()

  End Sub

  ''' <summary>
  ''' Books one single time entry. dtSatzIDs holds the record IDs already written to the time
  ''' tables, one per row, in column 0. The success message box is always requested, and the time
  ''' hint is shown in its dialog form.
  ''' </summary>
  Public Sub NachBuchen(ByVal objZeitErfBuchen As Quatero.Zeiterfassung.ZeitErfBuchen, dtSatzIDs As DataTable)
    VorgangsArt = objZeitErfBuchen.VorgangsArt
    VorgangsNr = objZeitErfBuchen.VorgangsNr
    Arbeitszeit = objZeitErfBuchen.Arbeitszeit
    SonderTyp = objZeitErfBuchen.SonderTyp
    MitarbeiterNr = objZeitErfBuchen.MitarbeiterNr
    Lohn = objZeitErfBuchen.Lohn
    KST = objZeitErfBuchen.KST
    Bemerkung = objZeitErfBuchen.Bemerkung
    ' CDate throws if Datum cannot be converted. The exception is not caught here, so neither
    ' follow-up step runs.
    BuchungsDatum = CDate(objZeitErfBuchen.Datum)
    Ausstattungsnummer = objZeitErfBuchen.AusstattungNr
    AusstattungsAdrNummer = objZeitErfBuchen.AusstattungAdrNr

    Kostenüberwachung(dtSatzIDs, True)
    KalkulierteZeitHinweis()
    'hier Neue hinweise und Berechnungen ggf. erstellen
  End Sub

  ''' <summary>
  ''' Same as the single booking, but for a date range. Setting Blockzeit makes Kostenüberwachung
  ''' collect all IDs and call the block procedure once instead of once per row.
  ''' </summary>
  Public Sub NachBuchen(ByVal objZeitErfBuchenBlockzeit As Quatero.Zeiterfassung.ZeitErfBuchenBlockzeit, dtSatzIDs As DataTable)
    VorgangsArt = objZeitErfBuchenBlockzeit.VorgangsArt
    VorgangsNr = objZeitErfBuchenBlockzeit.VorgangsNr
    Arbeitszeit = objZeitErfBuchenBlockzeit.Arbeitszeit
    SonderTyp = objZeitErfBuchenBlockzeit.SonderTyp
    MitarbeiterNr = objZeitErfBuchenBlockzeit.MitarbeiterNr
    Lohn = objZeitErfBuchenBlockzeit.Lohn
    KST = objZeitErfBuchenBlockzeit.KST
    Bemerkung = objZeitErfBuchenBlockzeit.Bemerkung
    BuchungsDatum = CDate(objZeitErfBuchenBlockzeit.DatumVon)
    BuchungsDatumBis = CDate(objZeitErfBuchenBlockzeit.DatumBis)
    Ausstattungsnummer = objZeitErfBuchenBlockzeit.AusstattungNr
    AusstattungsAdrNummer = objZeitErfBuchenBlockzeit.AusstattungAdrNr
    Blockzeit = True

    Kostenüberwachung(dtSatzIDs, True)
    KalkulierteZeitHinweis()
    'hier Neue hinweise und Berechnungen ggf. erstellen
  End Sub

  ''' <summary>
  ''' Variant for mobile time data. All values come as parameters, and objMobileZeiten is not read.
  ''' The caller chooses whether the success box appears. Instead of showing a dialog, it returns
  ''' the time hint, or Nothing when none is due.
  ''' </summary>
  Public Function NachBuchen(ByVal objMobileZeiten As MobileZeiten, dtSatzIDs As DataTable, mVorgangsart As String, mVorgangsNr As String, mArbeitszeit As String, mSondertyp As ZeitErfSonderTypen, mMitarbeiterNr As Integer, mLohn As Double, mKST As String, mBemerkung As String, mDatum As Date, mAusstattungNr As Integer, mAusstattungAdrNr As Integer, mMsgBoxAnz As Boolean) As clsZeitErfBuchenVorgangZeitenHinweis
    VorgangsArt = mVorgangsart
    VorgangsNr = mVorgangsNr
    ' mArbeitszeit arrives as a string. CDbl converts it using the current culture and throws on
    ' text that is not numeric.
    Arbeitszeit = CDbl(mArbeitszeit)
    SonderTyp = mSondertyp
    MitarbeiterNr = mMitarbeiterNr
    Lohn = mLohn
    KST = mKST
    Bemerkung = mBemerkung
    BuchungsDatum = mDatum
    Ausstattungsnummer = mAusstattungNr
    AusstattungsAdrNummer = mAusstattungAdrNr

    Kostenüberwachung(dtSatzIDs, mMsgBoxAnz)
    ' Runs after Kostenüberwachung, so VorgangsArt and VorgangsNr may already be rewritten, for
    ' example W to R. The hint therefore reflects the values that were booked.
    Dim hinweis As clsZeitErfBuchenVorgangZeitenHinweis = KalkulierteZeitHinweis(False)
    If hinweis IsNot Nothing Then
      Dim dtZeit As New DataTable
      ' A one-row table holds the date, type, number and cost centre, so the caller can show which
      ' entry the hint belongs to.
      dtZeit.Columns.Add("Datum", GetType(Date)) : dtZeit.Columns.Add("Art") : dtZeit.Columns.Add("VorgangsNummer") : dtZeit.Columns.Add("KST")
      hinweis.ZeitRow = dtZeit.Rows.Add(mDatum, mVorgangsart, mVorgangsNr, mKST)
    End If
    Return hinweis
    'hier Neue hinweise und Berechnungen ggf. erstellen
  End Function

  ''' <summary>
  ''' Sends the booked records to cost monitoring. It only runs when the setting chkZeitenInKÜ is on
  ''' and VorgangsArt is P, R or W. Every exception, including database errors, is logged as
  ''' critical and never reaches the caller.
  ''' </summary>
  Private Sub Kostenüberwachung(ByVal SatzID As DataTable, MsgBoxAnz As Boolean)
    Try
      If UtilBool.NZ(Vorgabe.GetVorgabewert("chkZeitenInKÜ"), False) Then
        If (VorgangsArt.Equals("P") = False And VorgangsArt.Equals("R") = False And VorgangsArt.Equals("W") = False) Then
          Exit Sub
        End If

        Dim VorgangsartKÜ As String = VorgangsArt
        If (VorgangsartKÜ = "W") And (SonderTyp <> ZeitErfSonderTypen.Ausstattung) Then VorgangsartKÜ = "R"

        ' -1 means no usable ID. UtilInt.Convert falls back to -1 for values that cannot be
        ' converted, so an empty table or a bad first cell both give -1.
        Dim SatzIDInt As Integer = -1

        If Blockzeit = False Then
          If SatzID.Rows.Count > 0 Then
            SatzIDInt = UtilInt.Convert(SatzID.Rows(0)(0), -1)
          End If

          ' In this branch Blockzeit is False, so only the SatzIDInt test can match. An invalid
          ' first ID cancels the whole transfer.
          If (Blockzeit = False And SatzIDInt <= -1) Or (Blockzeit = True And SatzID.Rows.Count <= 0) Then
            MessageBox.Show("Bei der Ermittlung der SatzID sind Fehler aufgetreten." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "SatzID nicht gefunden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
          End If

          ' Allowance records live in ZF_Personal_Ausloese and are matched on ID there. All other
          ' types are matched on SatzID in ZF_Personal_Zeiten.
          If SonderTyp = ZeitErfSonderTypen.Auslöse Then
            KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Ausloese WHERE ID = " & SatzIDInt))
          Else
            KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDInt))
          End If

          ' Only an empty string aborts. If the conversion yields Nothing, the check passes and
          ' the transfer continues.
          If KST IsNot Nothing AndAlso KST.Equals("") Then
            MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, muss eine Kostenstelle angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Kostenstelle nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
          End If

          ' Negative wages abort. A wage of 0 passes and is later replaced by a value read from
          ' the database.
          If Lohn <> 0 Then
            If Lohn <= 0 Then
              MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, muss eine Stundenlohn für den Monteur angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Stundenlohn nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
              Exit Sub
            End If
          End If

          ' Only allowance bookings with negative hours abort. Comparing SonderTyp to Nothing
          ' compares the enum to its zero value.
          If Arbeitszeit <> 0 Then
            If Not SonderTyp = Nothing Then
              If SonderTyp = ZeitErfSonderTypen.Auslöse Then
                If Arbeitszeit <= 0 Then
                  MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, müssen Stunden angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Stunden nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                  Exit Sub
                End If
              End If
            End If
          End If

          ' Allowances keep their values. Equipment bookings are sent as type W with the equipment
          ' number. All other types drop the equipment address and are sent as R instead of W.
          ' These changes stay in the properties after this method returns.
          If SonderTyp = ZeitErfSonderTypen.Auslöse Then
          ElseIf SonderTyp = ZeitErfSonderTypen.Ausstattung Then
            VorgangsArt = "W"
            VorgangsNr = UtilString.NZ(Ausstattungsnummer)
          Else
            AusstattungsAdrNummer = 0
            If VorgangsArt = "W" Then VorgangsArt = "R"
          End If

          ' One stored procedure call per record ID. KST and the wage fallback still use the first
          ' row's ID, while quantity, factor, remark and address are read per row.
          For Each Satz As DataRow In SatzID.Rows
            Dim SatzIDKÜ As Integer = -1
            ' CInt throws on a null or non-numeric cell. The outer Catch then logs it, and the
            ' remaining rows are not booked.
            SatzIDKÜ = CInt(Satz.Item(0))

            Dim BuchCmd As New SqlClient.SqlCommand
            BuchCmd.Connection = SqlConnector.GetSqlCon
            BuchCmd.CommandType = CommandType.StoredProcedure
            BuchCmd.CommandText = "ZeitErf_KostenUeberwachungBuchen"

            Dim zuBuchendeMenge As Double = 0
            Dim Multi As Double = 1
            Dim Bemerkungstext As String = ""
            ' Defaults to the employee number. The per-row lookups fall back to it when no address
            ' number can be converted.
            Dim zuBuchendeAdrNr As Integer = MitarbeiterNr

            If SonderTyp = ZeitErfSonderTypen.Auslöse Then
              ' _KST is the backing field of the KST property, so this overwrites KST with the
              ' cost centre of the first record.
              _KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Ausloese WHERE ID = " & SatzIDInt))
              ' Once Lohn is filled in, it is no longer 0, so later rows reuse the first row's
              ' value instead of querying again.
              If Lohn = 0 Then
                Lohn = UtilDouble.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Ausloese FROM ZF_Personal_Ausloese WHERE ID = " & SatzIDInt))
              End If
              zuBuchendeAdrNr = UtilInt.Convert(SqlConnector.GetOneValue("SELECT TOP 1 AdrNummer FROM ZF_Personal_Ausloese WHERE SatzID = " & SatzIDKÜ), MitarbeiterNr)
              ' An allowance is always booked as quantity 1, priced at the allowance amount.
              zuBuchendeMenge = 1
              Bemerkungstext = "Auslöse"
            Else
              _KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDInt))
              If Lohn = 0 Then
                Lohn = UtilDouble.NZ(SqlConnector.GetOneValue("SELECT TOP 1 LohnkostenProStunde FROM Adressen WHERE Gruppe = 4 AND Nummer = " & MitarbeiterNr))
              End If
              zuBuchendeMenge = UtilDouble.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Menge FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDKÜ))
              ' Factors below 1, including a missing value converted to 0, are raised to 1. With
              ' Lohn 40 and Multi 1.5, both prices become 60. With Multi 0.5, they become 40.
              Multi = UtilDouble.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Multi FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDKÜ), 1)
              If Multi < 1 Then Multi = 1
              Bemerkungstext = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Bemerkung FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDKÜ))
              zuBuchendeAdrNr = UtilInt.Convert(SqlConnector.GetOneValue("SELECT TOP 1 AdrNummer FROM ZF_Personal_Zeiten WHERE SatzID = " & SatzIDKÜ), MitarbeiterNr)
            End If

            BuchCmd.Parameters.AddWithValue("@Sondertyp", SonderTyp)
            BuchCmd.Parameters.AddWithValue("@SatzID", SatzIDKÜ)
            BuchCmd.Parameters.AddWithValue("@VorgangsArt", VorgangsArt)
            BuchCmd.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
            BuchCmd.Parameters.AddWithValue("@KST", _KST)
            BuchCmd.Parameters.AddWithValue("@Menge", zuBuchendeMenge)
            BuchCmd.Parameters.AddWithValue("@Bemerkung", Bemerkungstext)
            BuchCmd.Parameters.AddWithValue("@MitarbeiterNr", zuBuchendeAdrNr)
            BuchCmd.Parameters.AddWithValue("@BuchungsDatum", BuchungsDatum)
            BuchCmd.Parameters.AddWithValue("@AusstattungsAdrNummer", AusstattungsAdrNummer)
            BuchCmd.Parameters.AddWithValue("@BruttoEinzelPreis", Lohn * Multi)
            BuchCmd.Parameters.AddWithValue("@NettoEinzelPreis", Lohn * Multi)

            ' A failed call for one row only shows the stack trace. The loop continues with the
            ' next record.
            Try
              BuchCmd.ExecuteNonQuery()
            Catch ex As Exception
              MsgBox("FEHLER: " & ex.StackTrace)
            End Try
          Next

        Else 'BLOCKZEIT
          Dim BuchCmd As New SqlClient.SqlCommand
          BuchCmd.Connection = SqlConnector.GetSqlCon
          BuchCmd.CommandType = CommandType.StoredProcedure
          BuchCmd.CommandText = "ZeitErf_KostenUeberwachungBuchenBlockzeit"

          ' Column definition for the temp table: the name SatzID with SQL type integer.
          Dim viewColumnsSatzID As New Dictionary(Of String, String)
          viewColumnsSatzID.Add("SatzID", "integer")

          ' A #-prefixed table is local to its SQL Server session. The create, clear, insert and
          ' drop steps only meet each other if they run on the same connection the command uses.
          CreateTempTable("SatzIDKostenueberwachungBlock", viewColumnsSatzID)

          ' Clearing removes IDs that may be left over from an earlier call in the same session.
          ClearTempTable("SatzIDKostenueberwachungBlock")

          ' Each record is checked on its own. A failed check only excludes that ID and shows its
          ' message, so one invalid record produces a message box but does not stop the others.
          For Each Satz As DataRow In SatzID.Rows
            Dim BuchungDurchfuehren As Boolean = True

            Dim TempSatzID As Integer = UtilInt.Convert(Satz(0), -1)
            If TempSatzID <= -1 Then
              MessageBox.Show("Bei der Ermittlung der SatzID sind Fehler aufgetreten." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "SatzID nicht gefunden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
              BuchungDurchfuehren = False
            End If

            If SonderTyp = ZeitErfSonderTypen.Auslöse Then
              KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Ausloese WHERE ID = " & TempSatzID))
            Else
              KST = UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Kostenstelle FROM ZF_Personal_Zeiten WHERE SatzID = " & TempSatzID))
            End If

            If KST IsNot Nothing AndAlso KST.Equals("") Then
              MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, muss eine Kostenstelle angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Kostenstelle nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
              BuchungDurchfuehren = False
            End If

            ' Negative hourly wages stored for the record exclude it. A value of 0 does not.
            Dim TempLohn As Double = UtilDouble.Convert(SqlConnector.GetOneValue("SELECT TOP 1 LohnkostenEinzel FROM ZF_Personal_Zeiten WHERE SatzID = " & TempSatzID))
            If TempLohn <> 0 Then
              If TempLohn <= 0 Then
                MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, muss eine Stundenlohn füf den Monteur angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Stundenlohn nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                BuchungDurchfuehren = False
              End If
            End If

            Dim tempMenge As Double = CDbl(UtilString.Convert(SqlConnector.GetOneValue("SELECT TOP 1 Menge FROM ZF_Personal_Zeiten WHERE SatzID = " & TempSatzID)))
            ' Arbeitszeit is the total for the whole block, so a negative value excludes every
            ' record, each with its own message.
            If Arbeitszeit <> 0 Then
              If Arbeitszeit <= 0 Then
                MessageBox.Show("Um Daten in die Kostenüberwachung zu übergeben, müssen Stunden angegeben werden." & vbNewLine & "Die Daten wurden nicht an die Kostenüberwachung übergeben.", "Stunden nicht angegeben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                BuchungDurchfuehren = False
              End If
            End If

            If BuchungDurchfuehren = True Then
              ' The ID is an Integer, so concatenating it into the INSERT yields a plain number.
              SqlConnector.RunSql("INSERT INTO #SatzIDKostenueberwachungBlock (SatzID) VALUES (" & TempSatzID & ")")
            End If
          Next

          ' One wage applies to the whole block. If none was passed, it is read from the
          ' employee's address, meaning address group 4 with Nummer equal to MitarbeiterNr.
          If Lohn = 0 Then
            Lohn = UtilDouble.NZ(SqlConnector.GetOneValue("SELECT TOP 1 LohnkostenProStunde FROM Adressen WHERE Gruppe = 4 AND Nummer = " & MitarbeiterNr))
          End If

          BuchCmd.Parameters.AddWithValue("@Sondertyp", SonderTyp)
          BuchCmd.Parameters.AddWithValue("@SatzID", SatzIDInt)
          BuchCmd.Parameters.AddWithValue("@VorgangsArt", VorgangsArt)
          BuchCmd.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
          BuchCmd.Parameters.AddWithValue("@KST", KST)
          ' The block call sends the total Arbeitszeit and the caller's remark, not values read
          ' per record.
          BuchCmd.Parameters.AddWithValue("@Menge", Arbeitszeit)
          BuchCmd.Parameters.AddWithValue("@Bemerkung", Bemerkung)
          BuchCmd.Parameters.AddWithValue("@MitarbeiterNr", MitarbeiterNr)
          BuchCmd.Parameters.AddWithValue("@BuchungsDatum", BuchungsDatum)
          BuchCmd.Parameters.AddWithValue("@BuchungsDatumBis", BuchungsDatumBis)
          BuchCmd.Parameters.AddWithValue("@AusstattungsAdrNummer", AusstattungsAdrNummer)
          BuchCmd.Parameters.AddWithValue("@BruttoEinzelPreis", Lohn)
          BuchCmd.Parameters.AddWithValue("@NettoEinzelPreis", Lohn)

          Try
            BuchCmd.ExecuteNonQuery()
          Catch ex As Exception
            MsgBox("FEHLER: " & ex.StackTrace)
          Finally
            ' The temp table is dropped in the Finally block, so it is removed even when the
            ' procedure fails.
            DropTempTable("SatzIDKostenueberwachungBlock")
          End Try
        End If

        ' Reached whenever neither branch left early through Exit Sub, including when a single
        ' procedure call failed and was only reported.
        If MsgBoxAnz = True Then MessageBox.Show("Satz wurde erfolgreich in die Kostenüberwachung gebucht.", "Erfolgreich gebucht", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
    Catch ex As Exception
      ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, "NachBuchen: " & ex.Message & "; " & ex.StackTrace, ProgLog.Wichtigkeit.kritisch)
    End Try
  End Sub

  ''' <summary>
  ''' Looks up the search name of an employee. Employees are addresses in group 4.
  ''' </summary>
  Private Function GetMitarbeiterName(ByVal intAdrNummer As Integer) As String
    Return UtilString.NZ(SqlConnector.GetOneValue("SELECT Top 1 suchname FROM Adressen WHERE Gruppe = 4 and Nummer = " & intAdrNummer))
  End Function

  Private Sub BucheAusstattung(ByVal intSatzID As Integer, ByVal strProjektArt As String, ByVal strAusstattungNr As String, ByVal intAusstattunAdrNummer As Integer, ByVal strKST As String, ByVal dblNettoPreis As Double, ByVal dblBruttoPreis As Double, ByVal dblMenge As Double, ByVal strBemerkung As String, ByVal intPersonalID As Integer, ByVal dtBuchungsdatum As Date)

  End Sub

  Private Sub BucheAusloese(ByVal intSatzID As Integer, ByVal strProjektArt As String, ByVal strProjektNr As String, ByVal strKST As String, ByVal dblNettoPreis As Double, ByVal dblBruttoPreis As Double, ByVal dblMenge As Double, ByVal strBemerkung As String, ByVal intPersonalID As Integer, ByVal dtBuchungsDatum As Date)

  End Sub

  Private Sub BuchenZeiterfassung(ByVal intSatzID As Integer, ByVal strProjektArt As String, ByVal strProjektNr As String, ByVal strKST As String, ByVal dblNettoPreis As Double, ByVal dblBruttoPreis As Double, ByVal dblMenge As Double, ByVal strBemerkung As String, ByVal intPersonalID As Integer, ByVal dtBuchungsDatum As Date)

  End Sub

  Private Sub BuchenAusZFInObjektüberwachung(ByVal strBuchungLinkTabelle As String, ByVal intSatzID As Integer, ByVal strProjektArt As String, ByVal strProjektNr As String, ByVal strKST As String, ByVal dblNettoPreis As Double, ByVal dblBruttoPreis As Double, ByVal dblMenge As Double, ByVal strBemerkung As String, ByVal intPersonalId As Integer, ByVal dtBuchungsDatum As Date, Optional ByVal intAusstattungAdrNummer As Integer = 0)

  End Sub

  ''' <summary>
  ''' Compares hours already booked on the job with its calculated labour hours. When the share
  ''' reaches the configured percentage, it either opens the notice (hinweis True, then returns
  ''' Nothing) or returns the data for the caller to show (hinweis False). Nothing happens unless
  ''' the setting chkMeldungAb is on.
  ''' </summary>
  Private Function KalkulierteZeitHinweis(Optional hinweis As Boolean = True) As clsZeitErfBuchenVorgangZeitenHinweis
    'Hinweis bei Erreichen einer Prozentzahl der Kalkulierten Zeit
    '1. Anzahl noch offener Stunden eines Projektes oder Aufmessung für Montage berechnen
    '2. Ist Istzeit - offene Zeit >= gewählter Prozentzahl in Zeiterfassungseinstellungen?
    If UtilBool.NZ(Vorgabe.GetVorgabewert("chkMeldungAb"), False) Then
      ' Sums all hours booked on this number and type, with quotes doubled for the SQL text. When
      ' there are no rows the SUM is NULL, and NZ turns it into a number.
      Dim dblGebZeit As Double = UtilDouble.NZ(SqlConnector.GetOneValue("SELECT SUM(Menge) FROM ZF_Personal_Zeiten WHERE ProjektNr = '" & Replace(UtilString.NZ(VorgangsNr), "'", "''") & "' AND Art = '" & Replace(UtilString.NZ(VorgangsArt), "'", "''") & "'"))
      Dim dblKalkZeit As Double = 0
      'Vorgangsart unterscheiden nach Projekt und Montage
      If VorgangsArt = "P" Then
        dblKalkZeit = CDbl(GetKalkZeiten_Projekt(VorgangsNr))
      Else
        ' Non-project types look up the project of the small-parts order, and the time is compared
        ' against that project's calculation. Without a linked project the calculated time stays
        ' 0, and no hint appears.
        Dim TempProjektNr As String = UtilString.Convert(SqlConnector.GetOneValue($"SELECT ProjektNummer FROM KleinteilKopf WHERE Nummer = '{Replace(VorgangsNr, "'", "''")}'"))
        If Not UtilString.IsStringLeer(TempProjektNr) Then
          dblKalkZeit = CDbl(GetKalkZeiten_Projekt(TempProjektNr))
        End If
      End If

      Dim blnMeldung = False

      ' A calculated time of 0 would divide by zero, so no hint is checked then.
      If dblKalkZeit > 0 Then
        'Vorgabe in Prozent wird hier umgerechnet
        Dim dblProzVorgabe As Double = UtilInt.NZ(Vorgabe.GetVorgabewert("txtMeldungAb")) / 100
        ' Example: setting 80 gives 0.8. With 45 hours booked against 50 calculated, 45 / 50 = 0.9
        ' is at least 0.8, so the hint is due. With 35 hours, 0.7 is below 0.8, so no hint.
        Dim dblProzIst As Double = dblGebZeit / dblKalkZeit

        If dblProzIst >= dblProzVorgabe Then
          If hinweis Then
            blnMeldung = True
          Else
            Return New clsZeitErfBuchenVorgangZeitenHinweis With {.VorgangsArt = VorgangsArt, .VorgangsNr = VorgangsNr, .KalkZeit = dblKalkZeit, .BisGebZeit = dblGebZeit}
          End If
        End If
      End If

      If blnMeldung Then
        ' The hint object is only created here. Any display must happen inside its constructor,
        ' since the instance is not used afterwards.
        Dim Neuhinweis As New ZeitErfBuchenVorgangZeitenHinweis(New clsZeitErfBuchenVorgangZeitenHinweis With {.VorgangsArt = VorgangsArt, .VorgangsNr = VorgangsNr, .KalkZeit = dblKalkZeit, .BisGebZeit = dblGebZeit})
      End If
    End If

    Return Nothing
  End Function

  ''' <summary>
  ''' Runs the order calculation stored procedure and returns its result as a table. When the
  ''' setting StdLohnKalkArt converts to a nonzero number, AB_Kalkulieren_V2 is used instead of
  ''' AB_Kalkulieren. The optional parameters are passed on unchanged, and the sequence number range
  ''' defaults to 000001 through 999999.
  ''' </summary>
  Private Function Call_AuftragKalkulieren(ByVal AuftragsNr As String, ByVal SonstKey As String, ByVal AuftragsStatus As Integer, Optional MengeAusAufmass As Boolean = False, Optional NurAufmassBlätter As Boolean = False, Optional VonAufmassBlatt As String = "", Optional BisAufmassBlatt As String = "", Optional VonLFDNummer As String = "000001", Optional BisLFDNummer As String = "999999", Optional VonZuschlagGr As String = "", Optional BisZuschlagGr As String = "", Optional OhneZuschlagGr As Boolean = False, Optional VonNachTrKZ As String = "", Optional BisNachTrKZ As String = "", Optional PosNeuÜbernehmen As Boolean = True) As DataTable
    Dim AufmassCmd As New SqlClient.SqlCommand
    AufmassCmd.Connection = SqlConnector.GetSqlCon
    AufmassCmd.CommandType = CommandType.StoredProcedure
    If CDbl(Vorgaben.Vorgabe.GetVorgabewert("StdLohnKalkArt", "-1")) <> 0 Then
      AufmassCmd.CommandText = "AB_Kalkulieren_V2"
    Else
      AufmassCmd.CommandText = "AB_Kalkulieren"
    End If
    AufmassCmd.Parameters.AddWithValue("@AuftragNr", AuftragsNr)
    AufmassCmd.Parameters.AddWithValue("@SonstKey", SonstKey)
    AufmassCmd.Parameters.AddWithValue("@AuftragStatus", AuftragsStatus)
    AufmassCmd.Parameters.AddWithValue("@MengeAusAufmass", MengeAusAufmass)
    AufmassCmd.Parameters.AddWithValue("@NurAufmassBlätter", NurAufmassBlätter)
    AufmassCmd.Parameters.AddWithValue("@VonAufmassBlatt", VonAufmassBlatt)
    AufmassCmd.Parameters.AddWithValue("@BisAufmassBlatt", BisAufmassBlatt)
    AufmassCmd.Parameters.AddWithValue("@VonLfdNummer", VonLFDNummer)
    AufmassCmd.Parameters.AddWithValue("@BisLfdNummer", BisLFDNummer)
    AufmassCmd.Parameters.AddWithValue("@VonZuschlagGr", VonZuschlagGr)
    AufmassCmd.Parameters.AddWithValue("@BisZuschlagGr", BisZuschlagGr)
    AufmassCmd.Parameters.AddWithValue("@OhneZuschlagGr", OhneZuschlagGr)
    AufmassCmd.Parameters.AddWithValue("@VonNachTrKZ", VonNachTrKZ)
    AufmassCmd.Parameters.AddWithValue("@BisNachTrKZ", BisNachTrKZ)
    AufmassCmd.Parameters.AddWithValue("@PosNeuÜbernehmen", PosNeuÜbernehmen)
    AufmassCmd.Parameters.AddWithValue("@KeinResultSELECT", 0)
    Return SqlConnector.GetData(AufmassCmd)
  End Function

  ''' <summary>
  ''' Returns the calculated labour hours of the order-confirmation positions for an order. The
  ''' return type is Object, so callers convert it with CDbl. Any exception, such as an unknown
  ''' order, gives 0, and KalkulierteZeitHinweis then skips the hint.
  ''' </summary>
  Private Function GetKalkZeiten_Projekt(ByVal AuftragNr As String)
    Try
      Dim objClsProjektauftrag As New clsProjektauftrag(AuftragNr)
      Dim KolPositionen = DirectCast(objClsProjektauftrag.PositionenZuStatus(Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False), clsPositionCollection)
      Return UtilDouble.Convert(KolPositionen.Gesamtkalkulation.KalkDetails.LohnStundenPlusLohnMinuten, 0)
    Catch ex As Exception
      Return 0
    End Try
  End Function

  ''' <summary>
  ''' Returns True when booking may go ahead. Employees without a season period, or with a missing
  ''' start or end, always pass. Only the first row of ZF_Personal_SollArbeitszeiten is used.
  ''' </summary>
  Public Function BuchungsZeitInSaisonAZ(ByVal intMitarbeiter As Integer, ByVal dtBuchungsdatumStart As Date, Optional ByVal dtBuchungsdatumEnde As Date = #12:00:00 AM#) As Boolean
    'Letzt Änderung 05.12.2017
    'Überprüfung ob für den Monteur eine Saisonarbeitszeit hinterlegt ist
    'wenn ja, Prüfung ob die Buchung in der Saisonarbeitszeit liegt
    'wenn Buchung außerhalb liegt, Nachfrage noch buchen zu wollen

    Dim blnDateRange As Boolean = True
    ' #12:00:00 AM# is the default Date value and marks a missing end date. The check then runs
    ' for the single start date, and the message text speaks of one date instead of a range.
    If dtBuchungsdatumEnde = #12:00:00 AM# Then
      dtBuchungsdatumEnde = dtBuchungsdatumStart
      blnDateRange = False
    End If


    Dim SaisonAZDt As DataTable = SqlConnector.GetData("SELECT ArbeitBeginn, ArbeitEnde FROM ZF_Personal_SollArbeitszeiten WHERE AdrNummer = " & intMitarbeiter)

    If SaisonAZDt.Rows.Count > 0 AndAlso ((IsDBNull(SaisonAZDt.Rows(0).Item("ArbeitBeginn")) = False) And (IsDBNull(SaisonAZDt.Rows(0).Item("ArbeitEnde")) = False)) Then
      Dim datSaisonAZBeginn As Date = CDate(SaisonAZDt.Rows(0).Item("ArbeitBeginn"))
      Dim datSaisonAZEnde As Date = CDate(SaisonAZDt.Rows(0).Item("ArbeitEnde"))

      ' Both ends are inclusive, and both dates must fall inside. For a season of 1 April to 31
      ' October, a range of 30 October to 2 November fails because its end lies outside, so the
      ' user is asked.
      If (dtBuchungsdatumStart >= datSaisonAZBeginn And dtBuchungsdatumStart <= datSaisonAZEnde) And (dtBuchungsdatumEnde >= datSaisonAZBeginn And dtBuchungsdatumEnde <= datSaisonAZEnde) Then
        Return True
      Else
        'davor(Mitarbeiter hat SAZ außerhalb der Buchungszeit)
        If blnDateRange Then
          If MessageBox.Show("Der eingegebene Datumsbereich liegt außerhalb der Saisonsarbeitszeit." & vbNewLine & "Möchten Sie die Zeiten trotzdem buchen?", "Saisonarbeitszeit", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Return True
          Else
            Return False
          End If
        Else
          If MessageBox.Show("Das eingegebene Datum liegt außerhalb der Saisonsarbeitszeit." & vbNewLine & "Möchten Sie die Zeiten trotzdem buchen?", "Saisonarbeitszeit", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Return True
          Else
            Return False
          End If
        End If
      End If
    End If
    Return True
  End Function

End Class
