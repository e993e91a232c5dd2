' Wraps the stock database work for one article or stock location. Each method builds a
' SqlCommand, mostly for a stored procedure, from the current property values (Hkz, Bestellnr,
' LagerNummer, LetzteInventur, Lagerfach) and returns the first result row, an output parameter or
' a whole DataTable. The constructor reads behaviour switches from the global defaults once, and
' the quantity queries pass these flags on unchanged. The nested DatenBerechnen class keeps a
' reference to one Lager_Funktionen instance and reads its properties at call time, so callers set
' Hkz, Bestellnr and LagerNummer first. Several methods write defaults such as -1 or "*" back into
' those shared properties.
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen

Public Class Lager_Funktionen
    ''' <summary>
    ''' Key properties are plain auto-properties with no checks on assignment; every query reads
    ''' them when it runs, so they must be filled before the call that needs them.
    ''' </summary>
    Public Property LagerNummer As Integer
    Public Property Hkz As String
    Public Property Bestellnr As String
    Public Property LagerartikelIdent As Integer
    Public Property ArtikelIdent As Integer
    Public Property Lagerfach As String
    Public Property LetzteInventur As Date

    ''' <summary>
    ''' The three flags are snapshots taken in the constructor; later changes to the global defaults
    ''' reach this object only if the flags are set again or a new instance is created.
    ''' </summary>
    Public Property VerplantBeiDisponibleAbziehen As Boolean
    Public Property MitReferenzMengen_Verplant As Boolean
    Public Property MitReferenzMengen_Bestellt As Boolean

    Public Sub New()
        ' One year before the configured inventory date: a setting in year N gives the same day
        ' and month in year N-1.
        LetzteInventur = DateAdd(DateInterval.Year, -1, Artikel.Suchen.VorgabenVerwalten.globalVorgaben().InventurDatum)
        ' Inverted setting: when the default BeiBestandGleichBuchen is True, planned quantities
        ' are not subtracted in Artikel_GetLagerDisponibel.
        VerplantBeiDisponibleAbziehen = Not Artikel.Suchen.VorgabenVerwalten.globalVorgaben().BeiBestandGleichBuchen
        MitReferenzMengen_Verplant = Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Lager_VerplantMitReferenzArtikel
        MitReferenzMengen_Bestellt = Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Lager_BestelltMitReferenzMengen
    End Sub

    Sub ArtikelInfoAnzeige()
        ' Does not filter by LagerNummer, so every stock location holding this HKZ/BestellNr pair
        ' shows up as its own row.
        Dim Sql = "SELECT LagerKopf.HKZ, LagerKopf.BestellNr, LagerKopf.Lagernummer, LagerKopf.Lagerbestand FROM LagerKopf "
        Sql &= " WHERE LagerKopf.HKZ=@HKZ AND Lagerkopf.BestellNr=@BestellNr"
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Sql)
        SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
        ' NZ turns a Nothing property into a value that can be bound, so the query runs even
        ' before Hkz or Bestellnr are set.
        SqlCmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(Hkz))
        SqlCmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(Bestellnr))
        Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

        ' The data window opens only when at least one row came back; with no match the method
        ' does nothing and gives no message.
        If Not DT Is Nothing Then
            If DT.Rows.Count > 0 Then
                Dim FD As New Basis.Forms.FormData(DT, False, "Quatero")
                FD.Show()
            End If
        End If
    End Sub

    Function LagerArtikelLöschen(ByVal WhereEingrenzung As String, ByVal Loeschen As Boolean) As DataTable
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        ' 1800 seconds, ten times the 180 used by the price procedures, because this procedure
        ' receives a free filter and may touch many rows.
        SqlCmd.CommandTimeout = 1800
        SqlCmd.Connection = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.GetSqlCon
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "[Lager_DatenLöschen]"

        ' WhereEingrenzung goes to the procedure unchanged as a filter text, so it must already be
        ' valid for the procedure's query.
        SqlCmd.Parameters.AddWithValue("@Wherestr", WhereEingrenzung)
        SqlCmd.Parameters.AddWithValue("@Loeschen", Loeschen)

        Dim DT As DataTable = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.GetData(SqlCmd)

        ' The log entry is written only when Loeschen is True and records the filter text used;
        ' with False the call returns the procedure's table and writes no log.
        If Loeschen = True Then Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "Lagerartikel löschen: " & WhereEingrenzung, Basis.ProgLog.Wichtigkeit.unkritisch)

        Return DT
    End Function

    Function Lager_VK_PreiseNeuKalkulieren(Optional ByVal NeuenPreisSchreiben As Boolean = True) As Double
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim VKListe As Double = 0
        Try
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandTimeout = 180
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_VK_PreiseNeuKalkulieren"
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", Hkz)
            ' Calls the same procedure as KalkuliertenVKInArtikelStammEintragen, but with an empty
            ' order number in place of Bestellnr.
            SqlCmd.Parameters.AddWithValue("@IN_BestellNr", "")
            SqlCmd.Parameters.AddWithValue("@IN_NeuenPreisSchreiben", NeuenPreisSchreiben)
            SqlCmd.Parameters.AddWithValue("@OUT_VkListe", VKListe)

            ' AddWithValue creates an input parameter, so the direction is switched afterwards;
            ' InputOutput also sends the initial 0 to the procedure.
            SqlCmd.Parameters("@OUT_VkListe").Direction = ParameterDirection.InputOutput

            SqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors show the full exception text and return 0.
            MsgBox(ex.ToString)
            Return 0
        End Try

    End Function

    Function Lager_DurchEkBerechnen_AlleArtikel() As Double
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Try
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandTimeout = 180
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_DurchEKBerechnen_AlleArtikel"
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", Hkz)
            ' Covers the whole HKZ: no order number is passed, only the inventory cut-off.
            SqlCmd.Parameters.AddWithValue("@IN_LetzteInventur", LetzteInventur)
            SqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try

    End Function

    Function KalkuliertenVKInArtikelStammEintragen(Optional ByVal InStammSchreiben As Boolean = True) As Double
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim VKPrice As Double
        Try
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandTimeout = 180
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_VK_PreiseNeuKalkulieren"
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", Hkz)
            SqlCmd.Parameters.AddWithValue("@IN_BestellNr", Bestellnr)
            SqlCmd.Parameters.AddWithValue("@IN_NeuenPreisSchreiben", InStammSchreiben)
            SqlCmd.Parameters.AddWithValue("@OUT_VkListe", VKPrice)

            SqlCmd.Parameters("@OUT_VkListe").Direction = ParameterDirection.InputOutput
            SqlCmd.ExecuteNonQuery()

            ' NZ maps a DBNull output (procedure set no price) to 0, so callers cannot tell "no
            ' price" from a failure, which also returns 0.
            VKPrice = UtilDouble.NZ(SqlCmd.Parameters("@OUT_VkListe").Value)

            Return VKPrice
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try

    End Function

    Function Lager_DurchEkBerechnen() As Double
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim ek As Double
        Try
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandTimeout = 180
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_DurchEKBerechnen"
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", Hkz)
            SqlCmd.Parameters.AddWithValue("@IN_BestellNr", Bestellnr)
            SqlCmd.Parameters.AddWithValue("@IN_LetzteInventur", LetzteInventur)
            SqlCmd.Parameters.AddWithValue("@OUT_DurchEK", ek)

            SqlCmd.Parameters("@OUT_DurchEK").Direction = ParameterDirection.InputOutput
            SqlCmd.ExecuteNonQuery()

            ek = UtilDouble.NZ(SqlCmd.Parameters("@OUT_DurchEK").Value)

            Return ek
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sets the return value before the optional write, so the caller gets the computed average EK
    ''' even when InStammSchreiben is False or the average is empty.
    ''' </summary>
    Function DurchschnittsEKInArtikelStammEintragen(Optional ByVal InStammSchreiben As Boolean = True) As Double
        Dim ek As Double = UtilDouble.NZ(Lager_DurchEkBerechnen, 0)
        DurchschnittsEKInArtikelStammEintragen = ek

        ' An empty average leaves the Netto price in Artikel unchanged instead of overwriting it.
        If Not UtilDouble.NumLeer(ek) And InStammSchreiben Then
            ' PreisPer is the article's price unit; Netto is stored per that unit, so the average
            ' EK per piece is multiplied by it. Single quotes in HKZ and BestellNr are doubled so
            ' the values sit inside the SQL string literals.
            Dim Menge As Double = UtilDouble.NZ(Artikel.Utilities.Artikel_GlobalVar.SqlConnector.DLookUp("PreisPer", "Artikel", "HKZ='" & Replace(Hkz, "'", "''") & "' AND BestellNr='" & Replace(Bestellnr, "'", "''") & "'"), 0)
            ' A missing or empty price unit counts as 1, so Netto then equals the per-piece
            ' average.
            If UtilDouble.NumLeer(Menge) = True Then Menge = 1
            ' Worked example: ek 2.5 and PreisPer 100 write Netto = 250; the product goes through
            ' UtilString.ReplaceKomma before it is embedded in the statement text.
            Artikel.Utilities.Artikel_GlobalVar.SqlConnector.RunSql("UPDATE Artikel SET Netto=" & UtilString.ReplaceKomma(ek * Menge) & " WHERE HKZ='" & Replace(Hkz, "'", "''") & "' AND BestellNr='" & Replace(Bestellnr, "'", "''") & "'")
        End If

    End Function

    Sub Lager_VKCheck(ProzentAbweichung As Double)
        Try
            Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_VkCheck_Neu"
            ' The procedure takes HKZ as an integer, so Hkz is converted with UtilInt.NZ; the
            ' parameter name @ProzentAbweichnung must stay spelled exactly as the procedure
            ' declares it.
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", UtilInt.NZ(Hkz))
            SqlCmd.Parameters.AddWithValue("@ProzentAbweichnung", UtilDouble.NZ(ProzentAbweichung))
            ' The program id goes with the call, so the procedure can tag the rows it produces for
            ' this run.
            SqlCmd.Parameters.AddWithValue("@ProgID", UtilString.NZ(SharedFunktionen.GetProgId))
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Only the message is shown here, under a fixed "#Lager_VKCheck:#" marker, and the
            ' error is not passed to the caller.
            MsgBox("#Lager_VKCheck:# " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub Lager_EKCheck(ProzentAbweichung As Double)
        Try
            Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_DurchEkCheck_Neu"
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", UtilInt.NZ(Hkz))
            ' Same shape as Lager_VKCheck, plus the inventory cut-off, which the EK check needs
            ' for its average-price comparison.
            SqlCmd.Parameters.AddWithValue("@IN_LetzteInventur", UtilDate.NZ(LetzteInventur))
            SqlCmd.Parameters.AddWithValue("@ProzentAbweichnung", UtilDouble.NZ(ProzentAbweichung))
            SqlCmd.Parameters.AddWithValue("@ProgID", UtilString.NZ(SharedFunktionen.GetProgId))
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("#Lager_EKCheck:# " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Function Get_ExportDaten(ByVal WhereStr As String) As DataTable
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "Lager_GetExportDaten"
        ' The filter text is passed on as is; NZ only turns Nothing into a usable value.
        SqlCmd.Parameters.AddWithValue("@WhereStr", UtilString.NZ(WhereStr))
        Return Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)
    End Function

    Function Get_LagerDoppelte_DT() As DataTable
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "Lager_DoppelCheck"
        ' An empty LagerNummer is replaced by -1 and written back to the property, so later calls
        ' on this instance (also through DatenBerechnen) see -1 too.
        If UtilInt.NumLeer(LagerNummer) Then LagerNummer = -1
        SqlCmd.Parameters.AddWithValue("@IN_Lager", UtilInt.NZ(LagerNummer))
        Return Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)
    End Function

    Function Get_Lager_KonsistenzCheck_DT() As DataTable
        Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "Lager_KonsistenzCheck"
        ' Same defaulting as in Get_LagerDoppelte_DT, with the same lasting side effect on
        ' LagerNummer.
        If UtilInt.NumLeer(LagerNummer) Then LagerNummer = -1
        SqlCmd.Parameters.AddWithValue("@IN_Lager", UtilInt.NZ(LagerNummer))
        Return Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)
    End Function

    Public Function GetLagerArtikelIdent() As Integer
        ' Next ident is the current maximum plus one; with an empty Lagerkopf DMax gives no value,
        ' NZ makes it 0 and the result is 1. Example: max 41 gives 42. The value is kept in
        ' LagerartikelIdent and also returned.
        LagerartikelIdent = UtilInt.NZ(Artikel_SqlConnector.SqlConnector.DMax("LagerartikelIdent", "Lagerkopf", ""), 0) + 1
        Return LagerartikelIdent
    End Function

    Public Function LagerBeständeSichern(Optional ByVal Zurücksichern As Boolean = False) As Boolean
        Try
            ' Preset to True, so reaching the end without an exception reports success; the Catch
            ' branch returns False.
            LagerBeständeSichern = True

            Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_BestandSichern"
            ' LagerNummer is passed raw here, without the -1 defaulting used by the check methods,
            ' unless one of those ran earlier on this instance.
            SqlCmd.Parameters.AddWithValue("@IN_Lager", LagerNummer)
            ' Saving and restoring use one procedure; @IN_Restore chooses the direction, and the
            ' default False is used when the argument is omitted.
            SqlCmd.Parameters.AddWithValue("@IN_Restore", Zurücksichern)
            SqlCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Read-only calculations over the owning instance's key fields; a Nothing passed to the
    ''' constructor leads to a NullReferenceException on the first method call.
    ''' </summary>
    Public Class DatenBerechnen
        ''' <summary>
        ''' Shared with the caller, not a copy: values written here (such as "*" in GetLagerWert)
        ''' change the outer instance.
        ''' </summary>
        Private m_Lager_Funktionen As Lager_Funktionen
        ''' <summary>
        ''' Chooses which value column GetLagerWert reads from the first result row.
        ''' </summary>
        Public Enum WertAls
            Durchwert = 1
            ArtikelEk = 2
        End Enum

        Public Function GetLagerWert(Optional ByVal WertAnzeigen As WertAls = WertAls.ArtikelEk) As Double
            ' Defaults widen the query: -1 for the stock location and "*" for HKZ and shelf. They
            ' are written back into the shared instance, so a later Get_Lager_Bestand_Info would
            ' search for HKZ "*".
            If UtilInt.NumLeer(m_Lager_Funktionen.LagerNummer) Then m_Lager_Funktionen.LagerNummer = -1
            If UtilString.IsStringLeer(m_Lager_Funktionen.Hkz) Then m_Lager_Funktionen.Hkz = "*"
            If UtilString.IsStringLeer(m_Lager_Funktionen.Lagerfach) Then m_Lager_Funktionen.Lagerfach = "*"


            Dim Wert As Double
            Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

            SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            SqlCmd.CommandType = CommandType.StoredProcedure
            SqlCmd.CommandText = "Lager_GetLagerWert"
            SqlCmd.Parameters.AddWithValue("@IN_Lager", UtilInt.NZ(m_Lager_Funktionen.LagerNummer))
            SqlCmd.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(m_Lager_Funktionen.Hkz))
            SqlCmd.Parameters.AddWithValue("@IN_Fach", UtilString.NZ(m_Lager_Funktionen.Lagerfach))

            Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)
            If Not DT Is Nothing Then
                If DT.Rows.Count > 0 Then
                    ' Only the first row is used; an empty or Nothing table leaves Wert at 0.
                    Select Case WertAnzeigen
                        Case WertAls.ArtikelEk
                            Wert = UtilDouble.NZ(DT.Rows.Item(0).Item("LagerwertArtikelEK"))
                        Case WertAls.Durchwert
                            Wert = UtilDouble.NZ(DT.Rows.Item(0).Item("LagerwertDurchEK"))
                    End Select
                End If
            End If

            Return Wert
        End Function

        Public Function GetLagerBestand() As Double
            Return LagerBestand_Ermitteln()
        End Function

        Private Function LagerBestand_Ermitteln() As Double
            'Aktuelle Lagermenge raussuchen
            Dim LK As New LagerKopf_Satz
            ' The record reads by HKZ plus order number, as LeseArt sets; the stock number is
            ' filled in as well before Lesen.
            LK.HKZ = m_Lager_Funktionen.Hkz
            LK.BestellNr = m_Lager_Funktionen.Bestellnr
            LK.Lagernummer = m_Lager_Funktionen.LagerNummer
            LK.LeseArt = Funktionen.LeseArt.HKZ_Bestellnummer
            LK.Lesen("")
            ' NZ gives 0 when the read finds no record or a null stock value.
            Return UtilDouble.NZ(LK.Lagerbestand)
        End Function

        Public Function GetLieferdatum() As Date
            Try
                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "Bestellung_GetLieferDatumFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        ' A null delivery date comes back as the time-only value
                        ' CDate("00:00:00"), with no date part set.
                        Return UtilDate.NZ(DT.Rows.Item(0).Item("Lieferdatum"), CDate("00:00:00"))
                    Else
                        ' Nothing on a Date gives its default value. When the table itself is
                        ' Nothing, or an exception is shown, the function ends without an explicit
                        ' Return and also yields the Date default.
                        Return Nothing
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Function

        Public Function GetVerplanteMenge(Optional ByVal DatenVon As Integer = -1, Optional ByVal VorgangsNummer As String = "") As Double
            Try
                ' DatenVon picks the document prefix: 1 makes "AB 1234" from "1234", 0 makes "RG
                ' 1234", and any other value (such as the default -1) drops the number, so all
                ' documents are counted.
                If DatenVon = 1 Then
                    VorgangsNummer = "AB " & VorgangsNummer
                ElseIf DatenVon = 0 Then
                    VorgangsNummer = "RG " & VorgangsNummer
                Else
                    VorgangsNummer = ""
                End If

                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "Bestellung_GetVerplanteMengeFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)
                ' Uses the MitReferenzMengen_Verplant flag, unlike the info and ordered-quantity
                ' queries below, which pass MitReferenzMengen_Bestellt.
                SqlCmd.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", m_Lager_Funktionen.MitReferenzMengen_Verplant)
                SqlCmd.Parameters.AddWithValue("@IN_VorgangsNummer", VorgangsNummer)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        Return UtilDouble.NZ(DT.Rows.Item(0).Item("VerplanteMenge"))
                    Else
                        Return 0
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return 0
            End Try
        End Function

        Public Function Artikel_GetLagerDisponibel() As Double
            Try
                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "Lager_GetDisponibleMengeFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)
                SqlCmd.Parameters.AddWithValue("@IN_LagerNummer", UtilInt.NZ(m_Lager_Funktionen.LagerNummer))
                ' Both switches come from the constructor snapshot.
                ' @IN_Lager_VerplantMitReferenzArtikel is filled from MitReferenzMengen_Bestellt,
                ' so changing that property also changes this result.
                SqlCmd.Parameters.AddWithValue("@IN_Lager_VerplantVonBestandAbziehen", m_Lager_Funktionen.VerplantBeiDisponibleAbziehen)
                SqlCmd.Parameters.AddWithValue("@IN_Lager_VerplantMitReferenzArtikel", m_Lager_Funktionen.MitReferenzMengen_Bestellt)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        Return UtilDouble.NZ(DT.Rows.Item(0).Item("Disponibel"))
                    Else
                        Return 0
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return 0
            End Try
        End Function

        Public Function GetBestellteMenge_Info() As String
            Try
                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                ' Returns descriptive text for the open orders, not a quantity; only the "Info"
                ' column of the first row is used.
                SqlCmd.CommandText = "Bestellung_GetVorgängeFuer_BestellteMengeFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)
                SqlCmd.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", m_Lager_Funktionen.MitReferenzMengen_Bestellt)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        Return UtilString.NZ(DT.Rows.Item(0).Item("Info"))
                    Else
                        Return ""
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return ""
            End Try
        End Function

        Public Function GetVerplanteMenge_Info() As String
            Try
                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "Bestellung_GetVorgängeFuer_VerplanteMengeFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)
                ' Passes MitReferenzMengen_Bestellt rather than MitReferenzMengen_Verplant, so the
                ' listed documents follow the ordered-quantity switch, not the one
                ' GetVerplanteMenge uses.
                SqlCmd.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", m_Lager_Funktionen.MitReferenzMengen_Bestellt)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        Return UtilString.NZ(DT.Rows.Item(0).Item("Info"))
                    Else
                        Return ""
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return ""
            End Try
        End Function

        Public Function GetBestellteMenge() As Double
            Try
                Dim SqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                SqlCmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                SqlCmd.CommandType = CommandType.StoredProcedure
                SqlCmd.CommandText = "Bestellung_GetBestellteMengeFuerArtikel"
                SqlCmd.Parameters.AddWithValue("@IN_HKZ", m_Lager_Funktionen.Hkz)
                SqlCmd.Parameters.AddWithValue("@IN_BestellNr", m_Lager_Funktionen.Bestellnr)
                SqlCmd.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", m_Lager_Funktionen.MitReferenzMengen_Bestellt)

                Dim DT As DataTable = Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

                If Not DT Is Nothing Then
                    If DT.Rows.Count > 0 Then
                        ' First row's BestellteMenge, 0 on null, on an empty result or after an
                        ' error message.
                        Return UtilDouble.NZ(DT.Rows.Item(0).Item("BestellteMenge"))
                    Else
                        Return 0
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return 0
            End Try
        End Function

        Public Function Get_Lager_Bestand_Info() As String
            ' Read straight from Lagerkopf by HKZ and order number only, without LagerNummer,
            ' unlike LagerBestand_Ermitteln; quotes are doubled for the SQL literals.
            Dim LagerBestand As Double = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.DLookUp("LagerBestand", "Lagerkopf", "HKZ='" & Replace(m_Lager_Funktionen.Hkz, "'", "''") & "' AND BestellNr='" & Replace(m_Lager_Funktionen.Bestellnr, "'", "''") & "'")
            ' Despite its name, Bestellteinfo holds the ordered quantity, and VerplanteMenge_Info
            ' on the next line holds the planned quantity; the texts come from the two *_Info
            ' functions below. Each line is a separate database round trip.
            Dim Bestellteinfo As Double = GetBestellteMenge()
            Dim VerplanteMenge_Info As Double = GetVerplanteMenge(-1, "")
            Dim Disponibel As Double = Artikel_GetLagerDisponibel()
            Dim BestellteMenge_Info As String = UtilString.NZ(GetBestellteMenge_Info(), "")
            Dim VerplanteMenge_Info_Str As String = UtilString.NZ(GetVerplanteMenge_Info(), "")

            ' Layout: stock line, the ordered-documents text, "Bestellt: n", the planned-documents
            ' text, "Verplant: n", "Disponibel: n", with blank lines between the groups. Numbers
            ' use the current culture's ToString format.
            Dim Info As String = "Lagerbestand: " & LagerBestand.ToString & vbNewLine & vbNewLine
            Info &= BestellteMenge_Info & vbNewLine
            Info &= "Bestellt: " & Bestellteinfo.ToString & vbNewLine & vbNewLine
            Info &= VerplanteMenge_Info_Str & vbNewLine
            Info &= "Verplant: " & VerplanteMenge_Info.ToString & vbNewLine & vbNewLine
            Info &= "Disponibel: " & Disponibel.ToString & vbNewLine
            Return Info
        End Function

        Public Sub New(ByVal LagerFunk As Lager_Funktionen)
            ' Stores the reference only; nothing is read until a method is called.
            m_Lager_Funktionen = LagerFunk
        End Sub
    End Class
End Class
