' Wraps the database calls of the receivables screens. Every shared method builds a SqlCommand on
' the connection of the shared SqlConnector, fills parameters from a filter object or its
' arguments, and either returns rows or runs a write. Several selection calls work in two steps: a
' stored procedure runs with the computer id from GetSqlComputerId, then the same command is
' switched to text and reads a temp table filtered by that id, so each workstation reads only its
' own selection. The booking procedures also receive only that id, so they work on what an earlier
' selection step left for this computer. The rest opens DebiVerw windows and the options dialog,
' and one instance method serves the FiBuConnect interface.
Imports System.Data.SqlClient
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.FiBu
Imports Quatero.Basis.ZugriffRecht
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Every member except the interface method is shared, so callers use the class without an
''' instance; only the interface needs an object.
''' </summary>
Public Class DebiConnect
  Implements FiBuConnect.IDebiConnectFiBuBase
  ''' <summary>
  ''' Single connector shared by all calls here: it supplies the connection, the computer id that
  ''' keys the temp tables, and the GetData/GetDataEdit/GetOneValue readers.
  ''' </summary>
  Public Shared Property SqlConnector() As New SqlConnector

  Public Shared Function GetDebitoren_OPListe(ByVal Filter As DebiGetOPFilter) As DataTable
    Dim Cmd As New SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "GetDebitoren_OPListe"

    Cmd.Parameters.AddWithValue("@Art", Filter.Art)
    Cmd.Parameters.AddWithValue("@Grp", Filter.Grp)
    Cmd.Parameters.AddWithValue("@KdName", Filter.KdName)
    Cmd.Parameters.AddWithValue("@KdNr", Filter.KdNr)
    Cmd.Parameters.AddWithValue("@VorgNr", Filter.VorgNr)
    Cmd.Parameters.AddWithValue("@RechNr", Filter.RechNr)
    Cmd.Parameters.AddWithValue("@RechDatumVon", Filter.RechDatumVon)
    Cmd.Parameters.AddWithValue("@RechDatumBis", Filter.RechDatumBis)
    Cmd.Parameters.AddWithValue("@OPBetragVon", Filter.OPBetragVon)
    Cmd.Parameters.AddWithValue("@OPBetragBis", Filter.OPBetragBis)
    Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
    Cmd.Parameters.AddWithValue("@Result", True)
    ' Allows 300 seconds instead of the 30-second SqlCommand default, because the procedure may
    ' scan many bookings.
    Cmd.CommandTimeout = 300
    Return DebiConnect.SqlConnector.GetData(Cmd)

  End Function


  ''' <summary>
  ''' Returns the open-item columns with no rows: WHERE 1=0 makes the server send only the column
  ''' schema, so a grid can be bound to an empty table before any search has run.
  ''' </summary>
  Public Shared Function GetDebitoren_OPListeLeer() As DataTable
    Dim Cmd As New SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.Text
    Cmd.CommandText = " SELECT TEMP.[RechNr], TEMP.[KdNr], TEMP.[KdName], TEMP.[VorgNr], [Rech].[RechDatum], TEMP.[RechBetrag], TEMP.[OPBetrag]  " &
             " " & vbTab & vbTab & "FROM [DebiVerw_Temp_RechnungAuswahl] As TEMP  " &
             " " & vbTab & vbTab & "LEFT OUTER JOIN [DebiVerw_Rechnungen] As Rech ON Rech.RechNr = TEMP.RechNr " &
             "       WHERE 1=0 "
    Cmd.CommandTimeout = 60
    Return DebiConnect.SqlConnector.GetData(Cmd)

  End Function

  ''' <summary>
  ''' With NeuLaden True the procedure is run first with the full filter; with False it is skipped
  ''' and the query below reads whatever rows the last run left for this computer id.
  ''' </summary>
  Public Shared Function GetDebitoren_ZahlungGefiltert(ByVal Filter As DebiFilter, ByVal NeuLaden As Boolean) As SqlConnectResult
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    If NeuLaden Then
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "GetDebitoren_ZahlungGefiltert"
      Cmd.Parameters.AddWithValue("@VonKdNr", Filter.VonKdNr)
      Cmd.Parameters.AddWithValue("@BisKdNr", Filter.BisKdNr)
      Cmd.Parameters.AddWithValue("@VonKdName", Filter.VonKdName)
      Cmd.Parameters.AddWithValue("@BisKdName", Filter.BisKdName)
      Cmd.Parameters.AddWithValue("@VonRechNr", Filter.VonRechNr)
      Cmd.Parameters.AddWithValue("@BisRechNr", Filter.BisRechNr)
      Cmd.Parameters.AddWithValue("@VonVorgNr", Filter.VonVorgNr)
      Cmd.Parameters.AddWithValue("@BisVorgNr", Filter.BisVorgNr)
      Cmd.Parameters.AddWithValue("@VonRechDatum", Filter.VonRechDatum)
      Cmd.Parameters.AddWithValue("@BisRechDatum", Filter.BisRechDatum)
      Cmd.Parameters.AddWithValue("@VonZahlDatum", Filter.VonZahlDatum)
      Cmd.Parameters.AddWithValue("@BisZahlDatum", Filter.BisZahlDatum)
      Cmd.Parameters.AddWithValue("@VonKonto", Filter.VonKonto)
      Cmd.Parameters.AddWithValue("@BisKonto", Filter.BisKonto)
      Cmd.Parameters.AddWithValue("@VonGegenkonto", Filter.VonGegenKonto)
      Cmd.Parameters.AddWithValue("@BisGegenkonto", Filter.BisGegenKonto)
      Cmd.Parameters.AddWithValue("@Bankeinzug", Filter.Bankeinzug)
      Cmd.Parameters.AddWithValue("@Mahnfähige", Filter.Mahnfägig)
      Cmd.Parameters.AddWithValue("@Fällig", Filter.Fällig)
      Cmd.Parameters.AddWithValue("@BisFälligDatum", Filter.BisFälligDatum)
      Cmd.Parameters.AddWithValue("@Mahnstufe", Filter.MahnstufenOption)
      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      Cmd.CommandTimeout = 300
      Cmd.ExecuteNonQuery()
    End If

    ' The same command object is reused for the read, so its type and text are switched after the
    ' optional procedure call.
    Cmd.CommandType = CommandType.Text
    Cmd.CommandText = vbTab & "SELECT Id, Auswahl, RechNr, Zahlbetrag, SkontoEingabe, MinderungEingabe, SicherheitEingabe, OPBetrag, KdNr, KdName, " &
      " VorgNr, RechDatum, ZahlZiel, RechBetrag, ZahlungBisher, ZahlDatum, " &
      " Mahngebühr, Mahnstufe, Mahndatum, Mahnen, FälligAm, VertragBeginn, VertragEnde, Bemerkung, ExtBemerkung  FROM DebiVerw_TempAuswahlErweitert WHERE [RechnerId] = @RechnerId"
    ' Clear drops the procedure's many parameters so the text query carries only @RechnerId; on
    ' the NeuLaden False path the collection is already empty and Clear does nothing.
    Cmd.Parameters.Clear()
    Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
    ' GetDataEdit is used here instead of GetData and returns a SqlConnectResult rather than a
    ' bare DataTable.
    Return DebiConnect.SqlConnector.GetDataEdit(Cmd)

  End Function


  ''' <summary>
  ''' Reverses a credit booking with up to three deletes, each run only when its number is not
  ''' empty. Example with RechNr R1, GsNr G1, Betrag 50: removes the R1 booking on
  ''' D_VERBUCHTEGUTSCHRIFT with Betrag 50, the G1 booking on D_GUTSCHRIFTVERBUCHUNG with Betrag
  ''' -50, and the link row R1/G1 with Betrag 50. With Betrag -50 the first delete looks for -50,
  ''' because only the last two force a sign.
  ''' </summary>
  Public Shared Function Debitoren_GutschriftAusbuchen(ByVal RechNr As String, ByVal GsNr As String, ByVal Betrag As Double) As Boolean
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Try

      ' The log entry is written before any delete, so the attempt is recorded even if a delete
      ' then fails.
      ProgLog.Anlegen(ProgLog.EvrovanModul.Fibu_Export, "Debitor Gs " & GsNr & " ausbuchen: " & RechNr & ", " & Betrag, ProgLog.Wichtigkeit.unkritisch)

      If Not IsStringLeer(RechNr) Then
        ' Each DELETE removes every row matching account, number and exact amount, so identical
        ' duplicate bookings all go at once.
        Cmd.CommandText = "DELETE FROM DebiVerw_Buchungen WHERE KontoEvrovan=@FiBuKonto AND RechNr=@RechNr AND Betrag=@Betrag"
        Cmd.Parameters.AddWithValue("@FiBuKonto", FiBuKonten.D_VERBUCHTEGUTSCHRIFT)
        Cmd.Parameters.AddWithValue("@RechNr", RechNr)
        Cmd.Parameters.AddWithValue("@Betrag", Betrag)
        Cmd.ExecuteNonQuery()
      End If

      If Not IsStringLeer(GsNr) Then
        Cmd.CommandText = "DELETE FROM DebiVerw_Buchungen WHERE KontoEvrovan=@FiBuKonto AND RechNr=@GsNr AND Betrag=@Betrag"
        ' Clear is needed because the first step's @RechNr and @FiBuKonto would otherwise stay on
        ' the command; @FiBuKonto is then added again with the other account.
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@FiBuKonto", FiBuKonten.D_GUTSCHRIFTVERBUCHUNG)
        Cmd.Parameters.AddWithValue("@GsNr", GsNr)
        Cmd.Parameters.AddWithValue("@Betrag", Math.Abs(Betrag) * -1)
        Cmd.ExecuteNonQuery()
      End If

      ' The link row in DebiVerw_VerbuchteGutschriften is touched only when both numbers are
      ' given.
      If Not IsStringLeer(GsNr) AndAlso Not IsStringLeer(RechNr) Then
        Cmd.CommandText = "DELETE FROM [DebiVerw_VerbuchteGutschriften] WHERE RechNr=@RechNr AND GsNr=@GsNr AND Betrag=@Betrag"
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("@RechNr", RechNr)
        Cmd.Parameters.AddWithValue("@GsNr", GsNr)
        Cmd.Parameters.AddWithValue("@Betrag", Math.Abs(Betrag))
        Cmd.ExecuteNonQuery()
      End If

    Catch ex As Exception
      ' No transaction wraps the three deletes, so when a later one throws, the earlier ones stay
      ' applied and the method returns False.
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_GutschriftAusbuchen", ex)
      Return False
    End Try
    Return True

  End Function

  ''' <summary>
  ''' The procedure prepares this computer's credit selection for the customer and invoice; the text
  ''' query then reads DebiVerw_TempGsAuswahl for the same computer id. There is no Try, so database
  ''' errors reach the caller.
  ''' </summary>
  Public Shared Function GetDebitoren_GutschriftenZumVerbuchen(ByVal KdNr As Integer, ByVal RechNr As String) As SqlConnectResult
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "GetDebitoren_GutschriftenZumVerbuchen"
    Cmd.Parameters.AddWithValue("@KdNr", KdNr)
    Cmd.Parameters.AddWithValue("@RechNr", RechNr)
    Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
    Cmd.ExecuteNonQuery()

    ' The procedure's parameters are not cleared; the text query references only @RechnerId, which
    ' is among them.
    Cmd.CommandType = CommandType.Text
    Cmd.CommandText = "SELECT ID, Auswahl, VerbuchBetrag, VerbuchRechNr, GsNr, GsBetrag, KdNr, KdName, VorgNr, Datum, Beschreibung " &
      " FROM DebiVerw_TempGsAuswahl WHERE RechnerId=@RechnerId"
    Return DebiConnect.SqlConnector.GetDataEdit(Cmd)

  End Function


  ''' <summary>
  ''' Books the credit rows selected for this computer. It returns True whenever ExecuteNonQuery
  ''' returns; an exception goes to the caller instead of becoming False.
  ''' </summary>
  Public Shared Function Debitoren_GutschriftenAuswahl_Verbuchen() As Boolean
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "Debitoren_GutschriftAuswahl_Verbuchen"

    Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
    Cmd.ExecuteNonQuery()
    Return True

  End Function

  ''' <summary>
  ''' Books the payments on this computer's selection, passing separate counter accounts for
  ''' payment, discount, reduction and security plus the booking account and date.
  ''' </summary>
  Public Shared Function Debitoren_ZahlungsausgangBuchen(ByVal ZahlDatum As Date, ByVal ZahlGegenkonto As String, ByVal SkontoGegenkonto As String, ByVal MinderungGegenkonto As String, ByVal SicherheitGegenkonto As String, ByVal ZahlTyp As DebiZahlTyp, ByVal Konto As String) As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_ZahlungsausgangBuchen"

      Cmd.Parameters.AddWithValue("@ZahlDatum", ZahlDatum)
      Cmd.Parameters.AddWithValue("@ZahlGegenKonto", ZahlGegenkonto)
      Cmd.Parameters.AddWithValue("@SkontoGegenKonto", SkontoGegenkonto)
      Cmd.Parameters.AddWithValue("@MinderungGegenKonto", MinderungGegenkonto)
      Cmd.Parameters.AddWithValue("@SicherheitGegenKonto", SicherheitGegenkonto)
      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      ' The enum goes in as its underlying integer: Stapelbuchung is 0 and DTAUSErstellt is 1.
      Cmd.Parameters.AddWithValue("@ZahlTyp", ZahlTyp)
      Cmd.Parameters.AddWithValue("@Konto", Konto)

      ' 600 seconds, because the procedure books every selected row in one call.
      Cmd.CommandTimeout = 600
      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_ZahlungsausgangBuchen", ex)
      Return False
    End Try
    Return True

  End Function

  ''' <summary>
  ''' Books the reminders selected for this computer with the given counter account and reminder
  ''' date.
  ''' </summary>
  Public Shared Function Debitoren_MahnungenBuchen(ByVal MahnGegenkonto As String, ByVal MahnDatum As Date) As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_MahnungenBuchen"

      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      Cmd.Parameters.AddWithValue("@MahnGegenkonto", MahnGegenkonto)
      Cmd.Parameters.AddWithValue("@MahnDatum", MahnDatum)
      ' Passes the inverse of the DebiMahn_NetDrke setting (default False): with the setting off,
      ' @GedrucktEgal is True; with it on, it is False.
      Cmd.Parameters.AddWithValue("@GedrucktEgal", IIf(VorgabeBool.GetVorgabewert("DebiMahn_NetDrke", False), False, True))

      Cmd.CommandTimeout = 600
      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahnungenBuchen", ex)
      Return False
    End Try
    Return True

  End Function
  ''' <summary>
  ''' Runs one procedure over this computer's selection and turns any exception into an error box
  ''' and False; the next three methods follow the same shape with other procedures.
  ''' </summary>
  Public Shared Function Debitoren_MahngebürenZusammenfassen() As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_MahngebürenZusammenfassen"

      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      Cmd.CommandTimeout = 600
      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahngebürenZusammenfassen", ex)
      Return False
    End Try
    Return True

  End Function
  Public Shared Function Debitoren_MahngebührenAusbuchen() As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_MahngebührenAusbuchen"

      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      Cmd.CommandTimeout = 600
      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahngebührenAusbuchen", ex)
      Return False
    End Try
    Return True

  End Function
  Public Shared Function Debitoren_MahnstufeZurück() As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_MahnstufeZurück"

      Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)
      Cmd.CommandTimeout = 600
      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahnstufeZurück", ex)
      Return False
    End Try
    Return True

  End Function
  Public Shared Function Debitoren_MahnstufeErhöhen(ByVal RechNr As String) As Boolean
    Try
      Dim MahnDaten As DebitorMahnkosten = Debitor.GetNeueMahngebühr(RechNr)

      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_MahnstufeErhöhen"

      Cmd.Parameters.AddWithValue("@RechNr", RechNr)
      Cmd.Parameters.AddWithValue("@NeueMahngebühr", MahnDaten.Betrag_Gebühren + MahnDaten.Betrag_Verzugszins)
      ' The output bit has no input value, so it is added with an explicit SqlDbType and read only
      ' after ExecuteNonQuery has filled it.
      Cmd.Parameters.Add("@MahnstufeErhöht", SqlDbType.Bit)
      Cmd.Parameters("@MahnstufeErhöht").Direction = ParameterDirection.Output
      Cmd.ExecuteNonQuery()
      ' Returns False when the procedure's flag, converted through UtilBool.NZ, is not set.
      If Not UtilBool.NZ(Cmd.Parameters("@MahnstufeErhöht").Value) Then Return False
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahnstufeErhöhen", ex)
      Return True
    End Try
    Return True

  End Function

  ''' <summary>
  ''' Reads the securities of one type and state; on an exception it shows the error box and returns
  ''' Nothing, which callers must handle before touching Rows.
  ''' </summary>
  Public Shared Function GetDebitoren_Sicherheiten(Typ As DebiVerwSicherheiten.SicherheitTyp, Art As DebiVerwSicherheiten.SicherheitArt) As DataTable
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "GetDebitoren_Sicherheiten"
      Cmd.Parameters.AddWithValue("@Art", Art)
      Cmd.Parameters.AddWithValue("@Typ", Typ)

      Return SqlConnector.GetData(Cmd)

    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_MahngebührenAusbuchen", ex)
      Return Nothing
    End Try

  End Function

  Public Shared Function GetDebitoren_AllRechnungenGefiltert(ByVal Filter As DebiFilter) As SqlConnectResult
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "GetDebitoren_AllRechnungenGefiltert"

    Cmd.Parameters.AddWithValue("@RechnungsTyp", Filter.RechnungsArt)
    Cmd.Parameters.AddWithValue("@Mahnstufe", Filter.Mahnstufe)
    Cmd.Parameters.AddWithValue("@VonKdNr", Filter.VonKdNr)
    Cmd.Parameters.AddWithValue("@BisKdNr", Filter.BisKdNr)
    Cmd.Parameters.AddWithValue("@VonKdName", Filter.VonKdName)
    Cmd.Parameters.AddWithValue("@BisKdName", Filter.BisKdName)
    Cmd.Parameters.AddWithValue("@VonRechNr", Filter.VonRechNr)
    Cmd.Parameters.AddWithValue("@BisRechNr", Filter.BisRechNr)
    Cmd.Parameters.AddWithValue("@VonVorgNr", Filter.VonVorgNr)
    Cmd.Parameters.AddWithValue("@BisVorgNr", Filter.BisVorgNr)
    Cmd.Parameters.AddWithValue("@Sachbearbeiter", Filter.Sachbearbeiter)
    Cmd.Parameters.AddWithValue("@VonRechDatum", Filter.VonRechDatum)
    Cmd.Parameters.AddWithValue("@BisRechDatum", Filter.BisRechDatum)
    Cmd.Parameters.AddWithValue("@VonZahlDatum", Filter.VonZahlDatum)
    Cmd.Parameters.AddWithValue("@BisZahlDatum", Filter.BisZahlDatum)
    Cmd.Parameters.AddWithValue("@VonFaelligDatum", Filter.VonFälligAmDatum)
    Cmd.Parameters.AddWithValue("@BisFaelligDatum", Filter.BisFälligAmDatum)
    Cmd.Parameters.AddWithValue("@FiBuExportiert", Filter.FiBuExportiert)
    Cmd.Parameters.AddWithValue("@Gutschriften", Filter.Gutschrfiten)
    Cmd.Parameters.AddWithValue("@VonKonto", Filter.VonKonto)
    Cmd.Parameters.AddWithValue("@BisKonto", Filter.BisKonto)
    Cmd.Parameters.AddWithValue("@VonKST", Filter.VonKST)
    Cmd.Parameters.AddWithValue("@BisKST", Filter.BisKST)
    Cmd.Parameters.AddWithValue("@VonGegenkonto", Filter.VonGegenKonto)
    Cmd.Parameters.AddWithValue("@BisGegenkonto", Filter.BisGegenKonto)
    Cmd.Parameters.AddWithValue("@VonUST", Filter.VonUST)
    Cmd.Parameters.AddWithValue("@BisUST", Filter.BisUST)
    Cmd.Parameters.AddWithValue("@Gruppierung", Filter.Sortierung)
    Cmd.Parameters.AddWithValue("@Sicherheit", Filter.Sicherheit)
    Cmd.Parameters.AddWithValue("@Detialbuchungen", Filter.Detailbuchungen)
    Cmd.Parameters.AddWithValue("@MwStOption", Filter.MwStOption)
    Cmd.Parameters.AddWithValue("@RechnerId", DebiConnect.SqlConnector.GetSqlComputerId)

    Cmd.CommandTimeout = 600
    Cmd.ExecuteNonQuery()

    ' The parameters are kept on the command, and the text query uses the @RechnerId value already
    ' added for the procedure.
    Cmd.CommandType = CommandType.Text
    Cmd.CommandText = "SELECT ID, KdNr, KdName, KdSuchname, RechNr, VorgNr, RechDatum, SH, RechBetrag, RechBetragNetto, UST, USTBetrag, " & _
     " Mahngebühr, Mahnstufe, Mahndatum, Mahnen, ZahlungBisher, ZahlDatum, FälligAm, Gegenkonto, Konto, Kostenstelle, [KST_Buchung], Skonto, " & _
     " Minderung, [Sicherheit/Gew], Gutschrift, Bürgschaft, Fremdleistung, Lohn, Material, Sonderwartung, Wartung, OPBetrag, Auswahl, " & _
     " KontoEvrovan, Bemerkung, ExtBemerkung, Sachbearbeiter, Zahlungsziel, Skontoziel  " & _
     " FROM [DebiVerw_TempAuswahl] WHERE RechnerID = @RechnerID "

    Return DebiConnect.SqlConnector.GetDataEdit(Cmd)

  End Function

  ''' <summary>
  ''' Returns the credit selection for the given option and customer number straight from the
  ''' procedure, without a temp table step.
  ''' </summary>
  Public Shared Function GetDebitoren_GutschriftenAuswahl(ByVal Art As DebiVerwGutschriftenAuswahlOption, ByVal KdNr As String) As DataTable
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "GetDebitoren_GutschriftenAuswahl"

    Cmd.Parameters.AddWithValue("@Art", Art)
    Cmd.Parameters.AddWithValue("@KdNr", KdNr)
    Return DebiConnect.SqlConnector.GetData(Cmd)

  End Function

  ''' <summary>
  ''' Filters credits by type, customer and an amount range, all passed to the procedure as they
  ''' are.
  ''' </summary>
  Public Shared Function GetDebitoren_GutschriftenGefiltert(ByVal Filter As DebiVerwGutschriftenFilter) As DataTable
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "GetDebitoren_GutschriftenGefiltert"

    Cmd.Parameters.AddWithValue("@Art", Filter.Art)
    Cmd.Parameters.AddWithValue("@KdNr", Filter.KdNr)
    Cmd.Parameters.AddWithValue("@KdName", Filter.KdName)
    Cmd.Parameters.AddWithValue("@GsBetragVon", Filter.GsBetragVon)
    Cmd.Parameters.AddWithValue("@GsBetragBis", Filter.GsBetragBis)
    Return DebiConnect.SqlConnector.GetData(Cmd)

  End Function


  ''' <summary>
  ''' Open amount per invoice is the negated sum of its bookings flagged OPBerechnung. Example:
  ''' bookings -100 and +40 sum to -60, giving OPBetrag 60. A fully paid invoice sums to 0 and
  ''' HAVING drops it. The INNER JOIN drops bookings with no matching row in DebiVerw_Rechnungen,
  ''' and the rows come oldest invoice date first.
  ''' </summary>
  Public Shared Function GetOffeneDebitoren(ByVal KdNr As Integer) As DataTable
    Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    cmd.CommandText = "SELECT b.RechNr, b.KdNr, b.VorgNr, r.RechDatum, SUM(b.Betrag) * -1 As OPBetrag " _
      & " FROM DebiVerw_Buchungen As b INNER JOIN DebiVerw_Rechnungen As r " _
      & " ON b.RechNr = r.RechNr  " _
      & " WHERE(b.OPBerechnung = 1 And b.KdNr = @KdNr) " _
      & " GROUP BY  b.RechNr, b.KdNr, b.VorgNr, r.RechDatum " _
      & " HAVING (SUM(b.Betrag) * -1) > 0 " _
      & " ORDER BY r.RechDatum "
    cmd.Parameters.AddWithValue("@KdNr", KdNr)
    Return DebiConnect.SqlConnector.GetData(cmd)
  End Function

  ''' <summary>
  ''' Books one credit against one invoice through the procedure; exceptions become an error box and
  ''' False.
  ''' </summary>
  Public Shared Function Debitoren_Gutschrift_Verbuchen(ByVal GsNr As String, ByVal RechNr As String) As Boolean
    Try
      Dim Cmd As New SqlClient.SqlCommand()
      Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
      Cmd.CommandType = CommandType.StoredProcedure
      Cmd.CommandText = "Debitoren_Gutschrift_Verbuchen"

      Cmd.Parameters.AddWithValue("@GsNr", GsNr)
      Cmd.Parameters.AddWithValue("@RechNr", RechNr)

      Cmd.ExecuteNonQuery()
    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_Gutschrift_Verbuchen", ex)
      Return False
    End Try
    Return True

  End Function

  ''' <summary>
  ''' Collects due warranties and due guarantees into one message and shows it once, only when at
  ''' least one row exists and the registry switch (default True) is on. If
  ''' GetDebitoren_Sicherheiten returns Nothing, the Rows access throws and lands in this method's
  ''' own catch.
  ''' </summary>
  Public Shared Sub Debitoren_CheckFälligeSicherheiten()
    Try
      Dim dt As DataTable
      Dim Msg As String = ""
      Dim TextAndere As Boolean
      'Gewährleitung
      dt = GetDebitoren_Sicherheiten(DebiVerwSicherheiten.SicherheitTyp.Gewährleistung, DebiVerwSicherheiten.SicherheitArt.Fällige)
      For Each dr As DataRow In dt.Rows
        If dr IsNot Nothing Then
          Msg &= dr("KdNr") & "  " & dr("KdName") & "  " & dr("RechNr") & "  " & dr("Betrag") & vbCrLf
          TextAndere = True
        End If
      Next

      'Bürgschaften
      dt = GetDebitoren_Sicherheiten(DebiVerwSicherheiten.SicherheitTyp.Bürgschaft, DebiVerwSicherheiten.SicherheitArt.Fällige)
      For Each dr As DataRow In dt.Rows
        If dr IsNot Nothing Then
          Msg &= dr("KdNr") & " " & dr("KdName") & "  " & dr("RechNr") & "  " & dr("Betrag") & vbCrLf
          TextAndere = True
        End If
      Next

      'Warnung anzeigen
      If TextAndere Then
        If RegistryBool.GetSetting(RegistrySection.Debitoren, "DebiVerw_CheckFälligeSicherheiten", True) Then MsgBox("Folgende Gewährleisung(en)/Bürgschaft(en) sind fällig:" & vbCrLf & vbCrLf & Msg & vbCrLf & "Buchen Sie diese in der Sicherheitenverwaltung aus.", MsgBoxStyle.OkOnly, "Hinweis")
      End If

    Catch ex As Exception
      EvrovanErrorBox.Show("DebiConnect", "Debitoren_CheckFälligeSicherheiten", ex)
    End Try

  End Sub

  ''' <summary>
  ''' Search procedure using only the name and number fields of the open-item filter; the other
  ''' filter fields are not sent.
  ''' </summary>
  Public Shared Function Debitoren_Suche(ByVal Filter As DebiGetOPFilter) As DataTable
    Dim Cmd As New SqlClient.SqlCommand()
    Cmd.Connection = DebiConnect.SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "Debitoren_Suche"
    Cmd.Parameters.AddWithValue("@Art", Filter.Art)
    Cmd.Parameters.AddWithValue("@KdName", Filter.KdName)
    Cmd.Parameters.AddWithValue("@KdNr", Filter.KdNr)
    Cmd.Parameters.AddWithValue("@VorgNr", Filter.VorgNr)
    Cmd.Parameters.AddWithValue("@RechNr", Filter.RechNr)
    Cmd.CommandTimeout = 300
    Return DebiConnect.SqlConnector.GetData(Cmd)

  End Function

  ''' <summary>
  ''' Deletes invoice rows that have no booking whose KontoEvrovan is Schlussrechnung,
  ''' Abschlagrechnung or Gutschrift.
  ''' </summary>
  Public Shared Function CheckFehlerhafteSätze() As Boolean
    SqlConnector.RunSql("DELETE FROM DebiVerw_Rechnungen  " &
           " WHERE NOT EXISTS(SELECT * FROM DebiVerw_Buchungen As b WHERE b.RechNr=DebiVerw_Rechnungen.RechNr " &
           " AND (b.KontoEvrovan='Schlussrechnung' OR b.KontoEvrovan='Abschlagrechnung' OR b.KontoEvrovan='Gutschrift')) ")

  End Function

  ''' <summary>
  ''' Payment kind passed to Debitoren_ZahlungsausgangBuchen; with no explicit values the members
  ''' are 0 and 1.
  ''' </summary>
  Public Enum DebiZahlTyp
    Stapelbuchung
    DTAUSErstellt
  End Enum

  ''' <summary>
  ''' Counts this computer's DebiVerw_DTAUS rows marked 'FRST'; UtilInt.NZ turns the scalar result
  ''' into an Integer.
  ''' </summary>
  Public Shared Function GetDebiVerwDTAUS_FirstSequenzCount() As Integer
    Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    cmd.CommandText = "SELECT COUNT(*) As Anzahl FROM DebiVerw_DTAUS WHERE RechnerId=@RechnerId AND Lastschriftsequenz='FRST' "
    cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
    Return UtilInt.NZ(SqlConnector.GetOneValue(cmd))
  End Function

  ''' <summary>
  ''' Sets Lastschriftsequenz to 'RCUR' on addresses of Gruppe 1 whose Nummer appears as KundNummer
  ''' in a 'FRST' row of this computer's DebiVerw_DTAUS. It changes only Adressen, so the DTAUS rows
  ''' themselves keep 'FRST'.
  ''' </summary>
  Public Shared Sub DebitorenDTAUSAdressen_SetFirstToRecurrent()
    Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
    cmd.CommandText = " UPDATE Adressen SET Adressen.Lastschriftsequenz='RCUR' " &
           "  WHERE Adressen.Gruppe=1 AND  " &
           " EXISTS(SELECT DISTINCT KundNummer FROM DebiVerw_DTAUS  " &
           " " & vbTab & "WHERE RechnerId=@RechnerId AND Lastschriftsequenz='FRST' AND DebiVerw_DTAUS.KundNummer=Adressen.Nummer) "
    cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
    cmd.ExecuteNonQuery()

  End Sub

  ''' <summary>
  ''' Opens the program options at the Debitoren node under Vorgaben.
  ''' </summary>
  Public Shared Sub OpenEinstellungen()
    ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Debitoren.ToString, "Vorgaben", Nothing, Nothing, False, Nothing, ProgramOptionsNavBaum.Evrovan)
  End Sub

  ''' <summary>
  ''' Interface entry for the FiBu side; it forwards to the shared overload, so it behaves exactly
  ''' like DebitorenNeuÖffnen(RechNr).
  ''' </summary>
  Public Function DebitorenVerwNeuÖffnen(ByVal RechNr As String) As FiBuConnect.IDebiVerwBase Implements FiBuConnect.IDebiConnectFiBuBase.DebitorenVerwNeuÖffnen
    Return DebitorenNeuÖffnen(RechNr)
  End Function

  Public Shared Function DebitorenNeuÖffnen() As DebiVerw
    Return DebitorenNeuÖffnen(Nothing)
  End Function
  ''' <summary>
  ''' The stored Top and Left grow by 15 before CreateNeuÖffnen runs, and the state is reset to
  ''' Normal. A form that reads these settings therefore opens offset from the last one; repeated
  ''' calls keep adding, e.g. Top 100 becomes 115, then 130.
  ''' </summary>
  Public Shared Function DebitorenNeuÖffnen(RechNr As String) As DebiVerw

    'neues Fenster leicht versetzt zum ersten
    RegistryInt.SaveSetting(RegistrySection.DebitorenEinstellungen, "DebiVerw_Top", RegistryInt.GetSetting(RegistrySection.DebitorenEinstellungen, "DebiVerw_Top") + 15)
    RegistryInt.SaveSetting(RegistrySection.DebitorenEinstellungen, "DebiVerw_Left", RegistryInt.GetSetting(RegistrySection.DebitorenEinstellungen, "DebiVerw_Left") + 15)
    RegistryInt.SaveSetting(RegistrySection.DebitorenEinstellungen, "DebiVerw_WindowState", CInt(FormWindowState.Normal))

    Dim frm As DebiVerw = DebiVerw.CreateNeuÖffnen
    ' The form is returned even when no invoice is shown. Only a Nothing RechNr skips ShowDebitor;
    ' an empty string is still passed on.
    DebitorenNeuÖffnen = frm
    frm.Show()
    If RechNr IsNot Nothing Then frm.ShowDebitor(RechNr)

  End Function

  ''' <summary>
  ''' Same as DebitorenNeuÖffnen(RechNr), under another name.
  ''' </summary>
  Public Shared Function ShowDebitorNeuÖffnen(RechNr As String) As DebiVerw
    Return DebitorenNeuÖffnen(RechNr)
  End Function

  ''' <summary>
  ''' Returns silently when the Debitoren access check fails. Otherwise it uses DebiVerw.Create
  ''' rather than a new offset window, makes the form visible, restores it from minimized, and runs
  ''' ShowDebitor on the form's thread through FormManagerInvoke.
  ''' </summary>
  Public Shared Sub ShowDebitor(RechNr As String)
    If Not Berechtigt(ZurgriffsRechtTyp.Debitoren, True) Then Return
    Dim frmDebi As DebiVerw = DebiVerw.Create
    frmDebi.Visible = True
    If frmDebi.WindowState = FormWindowState.Minimized Then frmDebi.WindowState = FormWindowState.Normal
    Dim frmManager = New FormManagerInvoke(frmDebi)
    ' The object array must hold the arguments in the delegate's order, form first, then invoice
    ' number.
    frmManager.RunInFormThread(New DebiVerw_ShowDebitorDelegate(AddressOf ShowDebitorOnDebiVerw_MessageLoop),
                               New Object() {frmDebi, RechNr})

  End Sub
  ''' <summary>
  ''' Signature must match ShowDebitorOnDebiVerw_MessageLoop for AddressOf to bind.
  ''' </summary>
  Private Delegate Sub DebiVerw_ShowDebitorDelegate(frmDebi As DebiVerw, RechNr As String)
  Private Shared Sub ShowDebitorOnDebiVerw_MessageLoop(frmDebi As DebiVerw, RechNr As String)
    frmDebi.ShowDebitor(RechNr)
  End Sub


End Class
