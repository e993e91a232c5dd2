' Provides the account-lookup, export-selection and status-update helpers of the financial
' accounting export, all as shared members over one shared SqlConnector. Combo helpers fill
' two-column account pickers from the Konto, Auftrag_Kreditoren_Gegenkonto and FiBu_Konten tables.
' GetFiBu_ExportEingrenzung queries export rows by filter ranges, and the status methods update
' only rows marked Auswahl = 1 in FiBu_Export_Auswahl for the current computer's id. Debitor and
' Kreditor windows are opened through interfaces on instances that ClassLoader creates from
' separate assemblies.
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.CFG.Basis

Public Class FiBuConnect
    ''' <summary>
    ''' Shared by every method here, so all queries go through the same connector and the same
    ''' computer id.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector

    Public Shared Sub FiBuComboSetzenAlleKonten(ByVal combo As EvrovanMCComboBox)
        ' The Auftrag_Kreditoren_Gegenkonto part is wrapped in a derived table because SQL Server
        ' accepts ORDER BY there only together with TOP. UNION ALL keeps duplicate account numbers
        ' that appear in more than one table.
        combo.MehrspaltigeComboBoxSetzen(" " & _
                                         "SELECT Konto.Konto, Konto.Bezeichnung " & _
                                         "FROM Konto " & _
                                         " UNION ALL " & _
                                         "(SELECT k.Konto, k.Bezeichnung FROM " & _
                                         "  (SELECT TOP 999 AufragKonto.Konto, AufragKonto.Bezeichnung FROM Auftrag_Kreditoren_Gegenkonto As AufragKonto " & _
                                         "ORDER BY AufragKonto.Konto) " & _
                                         "  As k) " & _
                                         "  UNION ALL " & _
                                         "(SELECT f.Konto, f.Bezeichnung FROM FiBu_Konten As f) " & _
                                         "", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        ' Matches the summed column widths 50 + 300 from the "50;300" layout string.
        combo.DropDownWidth = 350
    End Sub

    Public Shared Sub FiBuComboSetzenAllg(ByVal combo As EvrovanMCComboBox)
        combo.MehrspaltigeComboBoxSetzen("SELECT Konto.Konto, Konto.Bezeichnung FROM Konto", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        combo.DropDownWidth = 350
    End Sub

    Public Shared Sub FiBuComboSetzenDebi(ByVal combo As EvrovanMCComboBox)
        combo.MehrspaltigeComboBoxSetzen("SELECT Konto.Konto, Konto.Bezeichnung FROM Konto", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        combo.DropDownWidth = 350
    End Sub

    Public Shared Sub FiBuComboSetzenDebiUndAllg(ByVal combo As EvrovanMCComboBox)
        ' Debitor and general accounts are stacked with UNION ALL, so an account present in both
        ' tables is listed twice.
        combo.MehrspaltigeComboBoxSetzen("SELECT Konto.Konto, Konto.Bezeichnung FROM Konto " & _
                                         "UNION ALL " & _
                                         "SELECT f.Konto, f.Bezeichnung FROM FiBu_Konten As f " & _
                                         "", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        combo.DropDownWidth = 350
    End Sub

    Public Shared Sub FiBuComboSetzenKredi(ByVal combo As EvrovanMCComboBox)
        combo.MehrspaltigeComboBoxSetzen("SELECT AufragKonto.Konto, AufragKonto.Bezeichnung FROM Auftrag_Kreditoren_Gegenkonto As AufragKonto", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        combo.DropDownWidth = 350
    End Sub

    Public Shared Sub FiBuComboSetzenKrediUndAllg(ByVal combo As EvrovanMCComboBox)
        ' Same two-column layout as the other pickers, with Kreditor counter-accounts first and
        ' FiBu_Konten rows after them.
        combo.MehrspaltigeComboBoxSetzen("SELECT AufragKonto.Konto, AufragKonto.Bezeichnung FROM Auftrag_Kreditoren_Gegenkonto As AufragKonto " & _
                                         "UNION ALL " & _
                                         "SELECT f.Konto, f.Bezeichnung FROM FiBu_Konten As f " & _
                                         "", 2, New String() {"Konto", "Bezeichnung"}, "50;300", False)
        combo.DropDownWidth = 350
    End Sub

	''' <summary>
	''' Runs the stored procedure with every From/To pair of the filter, the computer id and the
	''' module, and returns the editable result from GetDataEdit.
	''' </summary>
	Public Shared Function GetFiBu_ExportEingrenzung(Filter As FiBuExportFilter) As SqlConnectResult

		Dim cmd As New SqlClient.SqlCommand
		cmd.Connection = SqlConnector.GetSqlCon
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "GetFiBu_ExportEingrenzung"

		cmd.Parameters.AddWithValue("@VonAdrNummer", Filter.VonAdrNummer)
		cmd.Parameters.AddWithValue("@BisAdrNummer", Filter.BisAdrNummer)
		cmd.Parameters.AddWithValue("@VonAdrName", Filter.VonAdrName)
		cmd.Parameters.AddWithValue("@BisAdrName", Filter.BisAdrName)
		cmd.Parameters.AddWithValue("@VonRechNr", Filter.VonRechNr)
		cmd.Parameters.AddWithValue("@BisRechNr", Filter.BisRechNr)
		cmd.Parameters.AddWithValue("@VonVorgNr", Filter.VonVorgNr)
		cmd.Parameters.AddWithValue("@BisVorgNr", Filter.BisVorgNr)
		cmd.Parameters.AddWithValue("@VonBelegNr", Filter.VonBelegNr)
		cmd.Parameters.AddWithValue("@BisBelegNr", Filter.BisBelegNr)
		cmd.Parameters.AddWithValue("@VonKonto", Filter.VonKonto)
		cmd.Parameters.AddWithValue("@BisKonto", Filter.BisKonto)
		cmd.Parameters.AddWithValue("@VonGegenKonto", Filter.VonGegenKonto)
		cmd.Parameters.AddWithValue("@BisGegenKonto", Filter.BisGegenKonto)
		cmd.Parameters.AddWithValue("@VonUST", Filter.VonUST)
		cmd.Parameters.AddWithValue("@BisUST", Filter.BisUST)
		cmd.Parameters.AddWithValue("@Sachbearbeiter", Filter.Sachbearbeiter)
		cmd.Parameters.AddWithValue("@VonBuchDatum", Filter.VonBuchDatum)
		cmd.Parameters.AddWithValue("@BisBuchDatum", Filter.BisBuchDatum)
		cmd.Parameters.AddWithValue("@FiBuExportiert", Filter.FiBuExportiert)

        ' The computer id scopes the selection to this workstation; the status methods below
        ' filter FiBu_Export_Auswahl by the same RechnerId.
        cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId())

        cmd.Parameters.AddWithValue("@Modul", Filter.Modul)

		' Allows 300 seconds instead of the ADO.NET default of 30 for large selection ranges.
		cmd.CommandTimeout = 300
		Return SqlConnector.GetDataEdit(cmd)

	End Function

    ''' <summary>
    ''' Values written into the FiBuGebucht column by FiBuExportStatusSetzen.
    ''' </summary>
    Public Enum ExportStatus
        NichtGebucht = 0
        Gebucht = 1
    End Enum

    ''' <summary>
    ''' Marks every booking selected for this computer as booked or not booked, in the Debitor or
    ''' Kreditor booking table chosen by Modul. Returns False after showing the error box if
    ''' anything throws.
    ''' </summary>
    Public Shared Function FiBuExportStatusSetzen(Modul As FiBuExportFilter.ModulOption, Status As ExportStatus) As Boolean

        Try
            Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            cmd.CommandType = CommandType.Text
            If Modul = FiBuExportFilter.ModulOption.Debitoren Then
                ' The join on IDBuchTab limits the update to bookings whose selection row has
                ' Auswahl = 1 and this RechnerId. The numeric value of Status becomes the new
                ' FiBuGebucht value.
                cmd.CommandText = _
                    "UPDATE DebiVerw_Buchungen " &
                    "SET DebiVerw_Buchungen.FiBuGebucht = " & Status & " " &
                    "FROM DebiVerw_Buchungen " &
                    "INNER JOIN FiBu_Export_Auswahl ON (DebiVerw_Buchungen.ID=FiBu_Export_Auswahl.IDBuchTab)  " &
                    "WHERE FiBu_Export_Auswahl.Auswahl = 1 AND FiBu_Export_Auswahl.RechnerId=@RechnerID"
            ElseIf Modul = FiBuExportFilter.ModulOption.Kreditoren Then
                ' Same statement as the Debitor branch, against KrediVerw_Buchungen. For any other
                ' module no statement text is set here.
                cmd.CommandText = _
                    "UPDATE KrediVerw_Buchungen " &
                    "SET KrediVerw_Buchungen.FiBuGebucht = " & Status & " " &
                    "FROM KrediVerw_Buchungen " &
                    "INNER JOIN FiBu_Export_Auswahl ON (KrediVerw_Buchungen.ID=FiBu_Export_Auswahl.IDBuchTab)  " &
                    "WHERE FiBu_Export_Auswahl.Auswahl = 1 AND FiBu_Export_Auswahl.RechnerId=@RechnerID"
            End If
            cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId())
            cmd.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            EvrovanErrorBox.Show("FiBuConnect", "FiBuExportStatusSetzen", ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Stamps GoBDGesperrt with the server time on each selected Debitor invoice that has no stamp
    ''' yet, and logs how many were stamped.
    ''' </summary>
    Public Shared Function FiBuExportDebitorenGoBDGesperrtSetzen() As Boolean

        Try

            Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            cmd.CommandType = CommandType.Text

            ' The count runs before the update. Afterwards the stamped rows no longer match
            ' GoBDGesperrt IS NULL, so counting later would give 0.
            cmd.CommandText = _
                    " SELECT COUNT(*)  " &
                    " FROM DebiVerw_Rechnungen " &
                    "INNER JOIN FiBu_Export_Auswahl ON (DebiVerw_Rechnungen.RechNr=FiBu_Export_Auswahl.RechNr)   " &
                    " WHERE DebiVerw_Rechnungen.GoBDGesperrt IS NULL " &
                    "AND FiBu_Export_Auswahl.Auswahl = 1 AND FiBu_Export_Auswahl.RechnerId=@RechnerID "

            cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId())

            Dim Anzahl As Integer = NZ(cmd.ExecuteScalar)


            ' Reuses the same command, so the @RechnerID parameter added above still applies.
            ' Invoices stamped earlier keep their original timestamp.
            cmd.CommandText = _
                    " UPDATE DebiVerw_Rechnungen SET DebiVerw_Rechnungen.GoBDGesperrt=GETDATE()  " &
                    " FROM DebiVerw_Rechnungen " &
                    "INNER JOIN FiBu_Export_Auswahl ON (DebiVerw_Rechnungen.RechNr=FiBu_Export_Auswahl.RechNr)   " &
                    " WHERE DebiVerw_Rechnungen.GoBDGesperrt IS NULL " &
                    "AND FiBu_Export_Auswahl.Auswahl = 1 AND FiBu_Export_Auswahl.RechnerId=@RechnerID "
                cmd.ExecuteNonQuery()

            ' Anzahl comes from the count before the update, e.g. 3 unstamped selected invoices
            ' give "3 Debitoren GoBD gesperrt."
            ProgLog.Anlegen(ProgLog.EvrovanModul.Fibu_Export, Anzahl & " Debitoren GoBD gesperrt.", ProgLog.Wichtigkeit.unkritisch)
            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("FiBuConnect", "FiBuExportGoBDGesperrtSetzen", ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the FIBUs_Dateinamen table from the FIBUK*.CFG files in the CFG folder under the
    ''' data path, one row per distinct short name.
    ''' </summary>
    Public Shared Sub FiBuUpdateVerfügbareFiBus()
        Dim FiBuKonfigPfad As String = BackslashAnhängen(BackslashAnhängen(App.ProgPfad.DatenPfad) & "CFG")
        Dim FiBus As String() = Directory.GetFiles(FiBuKonfigPfad, "FIBUK*.CFG")
        Dim FiBu, FiBuCFG As String
        Dim FiBusAdapter As New tblKontoTableAdapters.FIBUs_DateinamenTableAdapter
        Dim FiBuLines As String()
        Dim FiBuBeschreibung As String = "ohne Beschreibung"
        Dim gefundeneFiBus As New List(Of String)

        ' All existing rows are removed first, so only configurations whose files exist now remain
        ' afterwards.
        FiBusAdapter.DeleteAll()

        For Each filename As String In FiBus
            ' Removes the folder part, leaving only the file name, e.g. "FIBUK001.CFG".
            FiBuCFG = filename.Replace(FiBuKonfigPfad, "")

            ' Splitting on both CR and LF with RemoveEmptyEntries turns each CRLF into a single
            ' break with no blank entries.
            FiBuLines = CFGBasis.GetCFGBeschreibung(filename).Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' Only a description with at least two lines is used. Its first line is cut to at most
            ' 40 characters.
            If FiBuLines.Count > 1 Then
                If FiBuLines(0).Length > 40 Then
                    FiBuBeschreibung = FiBuLines(0).Substring(0, 40)
                Else
                    FiBuBeschreibung = FiBuLines(0)
                End If
            End If

            ' Mid is 1-based, so it takes the three characters after "FIBUK", e.g. "001" from
            ' "FIBUK001.CFG".
            FiBu = Mid(FiBuCFG, 6, 3)
            If FiBu.Length > 10 Then
                FiBu = FiBu.Substring(0, 10)
            End If
            ' Duplicates are compared in lower case, so the first file of a short name is inserted
            ' and later ones are skipped.
            If Not gefundeneFiBus.Contains(FiBu.ToLower) Then
                FiBusAdapter.Insert(FiBuBeschreibung, FiBu)
                gefundeneFiBus.Add(FiBu.ToLower)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Builds a query for the distinct non-null UST values of tableName, from highest to lowest.
    ''' tableName goes into the SQL text unchanged, so it must name a table or view with a UST
    ''' column.
    ''' </summary>
    Public Shared Function GetUSTComboSqlString(ByVal tableName As String) As String
        ' TOP lets the derived table keep its ORDER BY. The value is converted through DOUBLE
        ' PRECISION to text, then the '.' becomes ',' and 'E0' is removed, so 7.5 is shown as
        ' "7,5".
        Dim sql As String = "SELECT REPLACE(REPLACE(CONVERT(varchar(50), CONVERT(DOUBLE PRECISION, tmp.UST), 128), '.', ','), 'E0', '') As UST FROM (SELECT DISTINCT TOP 99999999 UST FROM "
        sql += tableName
        sql += " WHERE UST IS NOT NULL ORDER BY UST DESC) As tmp"
        Return sql
    End Function

    ''' <summary>
    ''' Contract for the object that ClassLoader creates from the Kreditor assembly in
    ''' KreditorenNeuÖffnen.
    ''' </summary>
    Public Interface IKrediConnectFiBuBase
        Function KreditorenVerwNeuÖffnen(RechNr As String, LiefNr As String) As IKrediVerwBase
    End Interface

    Public Interface IKrediVerwBase
        Sub ShowKreditor(RechNr As String, LiefNr As String)
        ReadOnly Property IsVisible As Boolean
    End Interface

    ''' <summary>
    ''' Contract for the object that ClassLoader creates from the Debitor assembly in
    ''' DebitorenNeuÖffnen.
    ''' </summary>
    Public Interface IDebiConnectFiBuBase
        Function DebitorenVerwNeuÖffnen(RechNr As String) As IDebiVerwBase
    End Interface

    Public Interface IDebiVerwBase
        Sub ShowDebitor(RechNr As String)
        ReadOnly Property IsVisible As Boolean
    End Interface

    ''' <summary>
    ''' Creates the DebiConnect type from the Debitor assembly and asks it to open the management
    ''' view for RechNr.
    ''' </summary>
    Public Shared Function DebitorenNeuÖffnen(RechNr As String) As IDebiVerwBase
        Dim loader As New ClassLoader("Quatero.Debitoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=a67efc8137fb78e4",
                                      "C:\quatero.net\DLLs\Quatero.Debitoren.dll", "Quatero.Debitoren.DebiConnect")

        ' TryCast gives Nothing when the created object does not implement IDebiConnectFiBuBase.
        ' The caller then gets Nothing and has to check for it.
        Dim connection As IDebiConnectFiBuBase = TryCast(loader.GetInctance, IDebiConnectFiBuBase)
        If connection IsNot Nothing Then
            Return connection.DebitorenVerwNeuÖffnen(RechNr)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Same late-bound pattern as DebitorenNeuÖffnen, with the Kreditor assembly and both invoice
    ''' and supplier number.
    ''' </summary>
    Public Shared Function KreditorenNeuÖffnen(RechNr As String, LiefNr As String) As IKrediVerwBase
        Dim loader As New ClassLoader("Quatero.Kreditoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=ddf963a67c59f82d",
                                      "C:\quatero.net\DLLs\Quatero.Kreditoren.dll", "Quatero.Kreditoren.KrediConnect")

        ' Returns Nothing when the instance does not implement IKrediConnectFiBuBase, so callers
        ' must test the result before using it.
        Dim connection As IKrediConnectFiBuBase = TryCast(loader.GetInctance, IKrediConnectFiBuBase)
        If connection IsNot Nothing Then
            Return connection.KreditorenVerwNeuÖffnen(RechNr, LiefNr)
        Else
            Return Nothing
        End If

    End Function

End Class
