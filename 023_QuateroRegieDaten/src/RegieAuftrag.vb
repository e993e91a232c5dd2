' Holds one job header (Vorgang) in memory and moves it between the database and its parts: the
' work-site and invoice addresses, the order data, the hours and the current appointment.
' KopfLesen loads the KleinteilKopf row for VorgangsNummer into these objects, then loads hours
' and the appointment keyed by VorgangsNummer plus LfdNr_Termin. VorgangAnlegen creates a new
' header by drawing a number, applying global and then customer defaults, issuing a number for the
' document type, and writing the appointment, header and addresses in that order. All instances
' share the static SqlConnector. Init must run first, and both constructors call it.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.Regie.Utilities
Imports Quatero.Zeiterfassung.Mitarbeiterdaten

Partial Public Class RegieAuftrag

    Implements Basis.IRegieAuftrag


    ''' <summary>
    ''' Members start at 1, so a default Integer 0 matches none of them.
    ''' </summary>
    Public Enum DatenStandOrt
        Lokal = 1
        WEB = 2
    End Enum

    ''' <summary>
    ''' Only ReadRandom and Tabelle_ABA_Online change the query in GetRegieDT. Every other member
    ''' falls back to the unfiltered TOP 1 query.
    ''' </summary>
    Public Enum LeseArt
        ReadFirst = 1
        ReadNext = 2
        ReadPrev = 3
        ReadRandom = 4
        ReadLast = 5
        Tabelle_ABA_Online = 6
    End Enum

    ''' <summary>
    ''' VorgangArtSetzen and VorgangAnlegen store these numeric values directly in Auftrag.Art.
    ''' GetRegieDT's filter Art=5 OR Art=6 therefore selects Arbeitsauftrag and Wartungsauftrag
    ''' headers.
    ''' </summary>
    Public Enum RegieArten
        Angebot = 0
        Rechnung = 1
        Lieferschein = 2
        Sammelrechnung = 3
        Gutschrift = 4
        Arbeitsauftrag = 5
        Wartungsauftrag = 6
        Wartungsrechnung = 7
        Auftrag = 8
    End Enum


    ''' <summary>
    ''' Shared by every instance. Each query and stored-procedure call in this class goes through
    ''' this one connector.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector
    ''' <summary>
    ''' Key of the header. It is compared with KleinteilKopf.Nummer and with KopfNummer in the hours
    ''' and element tables. Init or VorgangAnlegen sets it.
    ''' </summary>
    Public Property VorgangsNummer As String Implements IRegieAuftrag.VorgangsNummer
    Property AusstattungsNummer As Integer
    Public Property AdresseArbeit As Anschrift.Arbeitsstelle

    ''' <summary>
    ''' Interface view of AdresseArbeit. The setter stores the value in an Anschrift.Arbeitsstelle
    ''' property, so the object passed in must actually be of that type, or the conversion throws.
    ''' </summary>
    Public Property IAdresseArbeit As IRegieAdressDaten Implements IRegieAuftrag.IAdresseArbeit
        Get
            Return AdresseArbeit
        End Get
        Set(value As IRegieAdressDaten)
            AdresseArbeit = value
        End Set
    End Property
    Public Property AdresseRechnung As Anschrift.Rechnung
    ''' <summary>
    ''' Same pattern as IAdresseArbeit: the value assigned must be an Anschrift.Rechnung.
    ''' </summary>
    Public Property IAdresseRechnung As IRegieAdressDaten Implements IRegieAuftrag.IAdresseRechnung
        Get
            Return AdresseRechnung
        End Get
        Set(value As IRegieAdressDaten)
            AdresseRechnung = value
        End Set
    End Property
    Public Property AdresseWobau As Anschrift.WoBau
    Public Property AdressePost As Anschrift.Post

    Public Property Auftrag As Auftragsdaten

    ''' <summary>
    ''' Interface view of Auftrag. An assigned value must be an Auftragsdaten for the conversion to
    ''' succeed.
    ''' </summary>
    Public Property IAuftrag As IRegieAuftragsdaten Implements IRegieAuftrag.IAuftrag
        Get
            Return Auftrag
        End Get
        Set(value As IRegieAuftragsdaten)
            Auftrag = value
        End Set
    End Property

    Public Property Stunden As Stunden

    ''' <summary>
    ''' Filled by TerminLesen or lazily by TerminSchreiben, and stays Nothing until one of them
    ''' runs. TerminDatenInKopfLesen reads it without a check.
    ''' </summary>
    Public Property ABATerminDaten As TerminDaten
    ''' <summary>
    ''' Appointment sequence number. When it is empty, the hours and appointment methods copy
    ''' Auftrag.AktuelleTerminNr into it, so after the first such call it keeps that value for later
    ''' calls.
    ''' </summary>
    Public Property LfdNr_Termin As String
    ''' <summary>
    ''' 0 means no customer. KundenVorgabenFürNeuenAuftragSetzen and
    ''' RechnungsAdresseAusAdressStammLesen return immediately in that case.
    ''' </summary>
    Public Property KundenNummer As Integer = 0

    Public Property KundenGruppe As AdrGruppe
    Public Property MonteurNummer As String
    Public Property MonteurName As String

    ''' <summary>
    ''' Datum, Zeit, ArbeitsauftragBemerkung and Erteilt_Durch are inputs that VorgabenFürNeuenABA
    ''' copies into a new Arbeitsauftrag.
    ''' </summary>
    Public Property Datum As DateTime
    Public Property Zeit As DateTime
    Public Property ArbeitsauftragBemerkung As String = ""

    Public Property Erteilt_Durch As String = ""
    ''' <summary>
    ''' When set to Cloud, VorgangAnlegen marks the header as MobilErfasst, and VorgabenFürNeuenABA
    ''' takes the status from the web setting instead of "erfasst".
    ''' </summary>
    Public Property Standort As AuftragsTyp = AuftragsTyp.Buero

    ''' <summary>
    ''' Filled from Artikel_GlobalVar.Hauptlager in VorgabenFürNeuenAuftragSetzen.
    ''' </summary>
    Private Property Hauptlager As Integer

    Private m_ProgID As String

#Region "Funktionen"

    ''' <summary>
    ''' Returns the hour rows with a fixed column set for the current Vorgang and appointment. With
    ''' no appointment number on either side, it shows a message and returns Nothing. With an empty
    ''' VorgangsNummer, it returns Nothing without querying. Exceptions are shown and also yield
    ''' Nothing.
    ''' </summary>
    Public Function GetStundenDTFürGrid() As DataTable
        Try

            ' Fallback that fills LfdNr_Termin from the header's current appointment. This side
            ' effect persists on the instance.
            If IsStringLeer(LfdNr_Termin) Then
                If Not IsStringLeer(Auftrag.AktuelleTerminNr) Then
                    LfdNr_Termin = Auftrag.AktuelleTerminNr
                Else
                    MsgBox("Stunden könnne nicht ermittelt werden")
                    Return Nothing
                End If
            End If

            Dim AktDt As DataTable = Nothing
            Dim sql3 As String

            If Not IsStringLeer(VorgangsNummer) Then

                sql3 = "SELECT KopfNummer,Lfdnr,Von,Bis,Monteur,LfdNr_Termin,[Typ],ID,Dauer FROM KT_ABA_Online_Stunden "

                ' Doubling single quotes keeps the values inside the SQL string literal. For
                ' example, A'1 is sent as 'A''1'.
                sql3 &= " WHERE KopfNummer='" & Replace(VorgangsNummer, "'", "''") & "' AND LfdNr_Termin='" & Replace(LfdNr_Termin, "'", "''") & "'"

                AktDt = SqlConnector.GetData(sql3)

            End If
            Return AktDt

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' WhereFürTabelle must begin with WHERE, because the key conditions are appended with AND. The
    ''' default gives " WHERE 1=1 AND KopfNummer='X' AND LfdNr_Termin='01'". With
    ''' AlleStundenZuVorgang the appointment condition is dropped and every appointment of the
    ''' Vorgang is returned. A missing appointment number returns Nothing silently, unlike
    ''' GetStundenDTFürGrid.
    ''' </summary>
    Public Function GetStundenDT(Optional WhereFürTabelle As String = " WHERE 1=1", Optional AlleStundenZuVorgang As Boolean = False) As DataTable
        Try

            If IsStringLeer(LfdNr_Termin) Then
                If Not IsStringLeer(Auftrag.AktuelleTerminNr) Then
                    LfdNr_Termin = Auftrag.AktuelleTerminNr
                Else
                    Return Nothing
                End If
            End If

            Dim AktDt As DataTable = Nothing
            Dim sql3 As String

            sql3 = "SELECT * FROM KT_ABA_Online_Stunden "
            ' The caller's text is inserted verbatim; only the appended key values are
            ' quote-escaped.
            sql3 &= WhereFürTabelle
            If AlleStundenZuVorgang = False Then
                sql3 &= " AND KopfNummer='" & Replace(VorgangsNummer, "'", "''") & "' AND LfdNr_Termin='" & Replace(LfdNr_Termin, "'", "''") & "'"
            Else
                sql3 &= " AND KopfNummer='" & Replace(VorgangsNummer, "'", "''") & "'"
            End If
            AktDt = SqlConnector.GetData(sql3)

            Return AktDt

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the stored procedure Regie_OnlineStunden for a date range and an optional Monteur. -1
    ''' is passed when no Monteur is given, and the procedure decides what that means. The command
    ''' timeout is 180 seconds. There is no Try here, so database errors reach the caller.
    ''' </summary>
    Public Function GetStundenZettelDt(Vondatum As Date, Bisdatum As Date, Optional ByVal Monteur As Integer = -1) As DataTable

        Dim Cmd = New SqlClient.SqlCommand
        Cmd.Connection = SqlConnector.GetSqlCon
        Cmd.CommandTimeout = 180
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "Regie_OnlineStunden"
        Cmd.Parameters.AddWithValue("@IN_VonDatum", Vondatum)
        Cmd.Parameters.AddWithValue("@IN_BisDatum", Bisdatum)
        Cmd.Parameters.AddWithValue("@IN_Monteur", Monteur)
        Cmd.ExecuteNonQuery()

        ' GetData runs the prepared command again and turns its result into the returned table.
        Dim AktDt As DataTable = SqlConnector.GetData(Cmd)

        Return AktDt

    End Function

    ''' <summary>
    ''' Maskenübergreifende Funktion.
    '''         Übergabe der in der ABA enthaltenen zu markierenden Onlinedaten aus den jeweiligen Tabellen in eine Temp.Tabelle.
    ''' </summary>
    ''' <param name="AllesMakieren">Markierung der Datensätze</param>
    ''' <remarks></remarks>
    ''' <history>' Änderungen 12.10.10
    ''' </history>
    Public Sub ABA_Kopf_Temp_Erzeugen(Optional ByVal AllesMakieren As Boolean = False, Optional ByVal AnzahlTage As Integer = 300,
                Optional FuerAuftragsTool As Boolean = False, Optional EvrovanCloud As Boolean = False)

        ' The stored procedure is chosen by FuerAuftragsTool, and only the non-tool variant
        ' receives @IN_EvrovanCloud. Both receive the program ID, the marking flag and the day
        ' window, which defaults to 300. AnzahlAufträgeErmitteln later counts the rows produced
        ' here for the same program ID. Errors are shown with the method name in front and are not
        ' rethrown.
        Try
            Dim Cmd = New SqlClient.SqlCommand
            Cmd.Connection = SqlConnector.GetSqlCon
            Cmd.CommandType = CommandType.StoredProcedure
            If FuerAuftragsTool Then
                Cmd.CommandText = "KT_ABA_TempKopfDaten_Erzeugen_2"
            Else
                Cmd.CommandText = "KT_ABA_TempKopfDaten_Erzeugen"
                Cmd.Parameters.AddWithValue("@IN_EvrovanCloud", EvrovanCloud)
            End If

            Cmd.Parameters.AddWithValue("@IN_ProgID", m_ProgID)
            Cmd.Parameters.AddWithValue("@IN_AllesMarkieren", AllesMakieren)
            Cmd.Parameters.AddWithValue("@In_AnzTage", AnzahlTage)
            Cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("ABA_Kopf_Temp_Erzeugen" + (ex.ToString))
        End Try

    End Sub

    ''' <summary>
    ''' Counts Vorgang entries in KT_ABA_Kopf_Temp under the filter. The filter is always narrowed
    ''' to the current program ID, so the default becomes "1=1 AND ProgID='…'". No return type is
    ''' declared, so the count comes back as Object.
    ''' </summary>
    Public Function AnzahlAufträgeErmitteln(Optional ByVal strfilter As String = "1=1")
        Dim intZahlAufträge As Integer = 0
        strfilter &= " AND ProgID='" & Replace(AllgemeineFunktionen.GetProgId, "'", "''") & "'"
        intZahlAufträge = SqlConnector.DCount("Vorgang", "KT_ABA_Kopf_Temp", strfilter)
        Return intZahlAufträge
    End Function


    ''' <summary>
    ''' Builds the header query from Art. ReadRandom returns at most the one row whose Nummer equals
    ''' VorgangsNummer. Tabelle_ABA_Online returns all Art 5 or 6 headers that match the caller's
    ''' condition. Any other LeseArt returns one arbitrary row.
    ''' </summary>
    Public Function GetRegieDT(ByVal Art As LeseArt, Optional ByVal WhereFürTabelle As String = "1=1") As DataTable
        Try
            Dim sql As String = "SELECT TOP 1 * FROM KleinteilKopf"

            Select Case Art
                Case LeseArt.ReadRandom

                    sql = "SELECT TOP 1 * FROM KleinteilKopf"
                    sql &= " WHERE Nummer='" & Replace(VorgangsNummer, "'", "''") & "' ;"

                Case LeseArt.Tabelle_ABA_Online

                    sql = "SELECT * FROM KleinteilKopf"
                    ' Here WhereFürTabelle is a bare condition without the WHERE keyword, which
                    ' differs from GetStundenDT.
                    sql &= " WHERE (Art=5 OR Art=6) AND " & WhereFürTabelle


            End Select

            Dim dt As DataTable = SqlConnector.GetData(sql)
            Return dt

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the document number that belongs to the current type. Rechnung, Sammelrechnung and
    ''' Wartungsrechnung all share RechnungNummer. An unmatched Art returns "".
    ''' </summary>
    Public Function GetAktNummerFromVorgang() As String
        Select Case Auftrag.Art
            Case Auftragsdaten.VorgangsArten.Angebot
                Return UtilString.NZ(Auftrag.AngebotsNummer)
            Case Auftragsdaten.VorgangsArten.Arbeitsauftrag
                Return UtilString.NZ(Auftrag.ArbeitsAuftragsNummer)
            Case Auftragsdaten.VorgangsArten.Auftrag
                Return UtilString.NZ(Auftrag.AuftragsNummer)
            Case Auftragsdaten.VorgangsArten.Gutschrift
                Return UtilString.NZ(Auftrag.GutschriftsNummer)
            Case Auftragsdaten.VorgangsArten.Lieferschein
                Return UtilString.NZ(Auftrag.LieferscheinNummer)
            Case Auftragsdaten.VorgangsArten.Rechnung
                Return UtilString.NZ(Auftrag.RechnungNummer)
            Case Auftragsdaten.VorgangsArten.Sammelrechnung
                Return UtilString.NZ(Auftrag.RechnungNummer)
            Case Auftragsdaten.VorgangsArten.WartungsAuftrag
                Return UtilString.NZ(Auftrag.WartungsAuftragsNummer)
            Case Auftragsdaten.VorgangsArten.Wartungsrechnung
                Return UtilString.NZ(Auftrag.RechnungNummer)
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Loads only the hours of the current appointment into Stunden. If no table is available, for
    ''' example because there is no appointment number, it returns False and leaves Stunden
    ''' untouched.
    ''' </summary>
    Public Function StundenLesen() As Boolean
        Try

            Dim AktDt As DataTable
            AktDt = GetStundenDT(" WHERE 1=1")

            If AktDt Is Nothing Then
                Return False
            End If
            Return Stunden.DatenLesen(AktDt)

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the header. For Arbeitsauftrag, WartungsAuftrag and Wartungsrechnung it then writes
    ''' the appointment too, so the appointment values edited on Auftrag reach the appointment
    ''' record.
    ''' </summary>
    Public Sub KopfSchreiben()

        Auftrag.DatenSchreiben()

        If Auftrag.Art = Auftragsdaten.VorgangsArten.Arbeitsauftrag Or Auftrag.Art = Auftragsdaten.VorgangsArten.WartungsAuftrag _
            Or Auftrag.Art = Auftragsdaten.VorgangsArten.Wartungsrechnung Then
            TerminSchreiben()
        End If

    End Sub


    ''' <summary>
    ''' Backing field for colInfo. The getter creates it on first access, so colInfo is never
    ''' Nothing when read.
    ''' </summary>
    Private m_colInfo As Collection
    Private Property colInfo As Collection
        Get
            If m_colInfo Is Nothing Then m_colInfo = New Collection
            Return m_colInfo
        End Get
        Set(value As Collection)
            m_colInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Builds summary lines for the header's positions: the position count, the sum of Stueck and,
    ''' when that sum is not empty, the formatted total from Berechnungen. For example, three
    ''' positions with Stueck 2, 1 and 5 give "3", "8" and a currency amount. The same collection
    ''' instance is cleared and refilled on every call, so a caller still holding an earlier result
    ''' sees it replaced.
    ''' </summary>
    Public Function PositionsInfosLesen() As Collection
        Dim TmpInfostrukt As New PositionenInfo_Strukt
        TmpInfostrukt.Beschreibung = "Anzahl Positionen: "
        TmpInfostrukt.Wert = (SqlConnector.DCount("KopfNummer", "KleinteilElemente", "KopfNummer='" & Replace(VorgangsNummer, "'", "''") & "'").ToString)

        If Not colInfo Is Nothing Then
            If colInfo.Count > 0 Then
                colInfo.Clear()
            End If
        End If
        colInfo.Add(TmpInfostrukt)

        TmpInfostrukt = New PositionenInfo_Strukt
        TmpInfostrukt.Beschreibung = "Anzahl Artikel: "
        TmpInfostrukt.Wert = (SqlConnector.DSum("Stueck", "KleinteilElemente", "KopfNummer='" & Replace(VorgangsNummer, "'", "''") & "'").ToString)
        colInfo.Add(TmpInfostrukt)
        ' When the Stueck sum is empty, no total is calculated and the collection ends with two
        ' entries.
        If Not UtilDouble.NumLeer(TmpInfostrukt.Wert) Then
            TmpInfostrukt = New PositionenInfo_Strukt
            TmpInfostrukt.Beschreibung = "Summe Betrag: "
            Dim BetragPos As Double = 0
            Dim Ber As New Berechnungen
            Ber.VorgangsNummer = VorgangsNummer
            Ber.VorgangSummeBerechnen()

            BetragPos = Ber.GesamtSumme

            ' Formats with two decimals in the current culture's currency format.
            TmpInfostrukt.Wert = FormatCurrency(BetragPos, 2).ToString
            colInfo.Add(TmpInfostrukt)
        End If

        Return colInfo

    End Function

    ''' <summary>
    ''' Reads the header row once and passes the same table to the work-site address, invoice
    ''' address and order readers, then loads hours and the appointment. All five calls run before
    ''' any result is checked. The method returns False if either address failed; otherwise it
    ''' returns the order result. The hours and appointment results do not affect the return value.
    ''' TerminLesen can show a message box along the way.
    ''' </summary>
    Public Function KopfLesen() As Boolean
        Try

            Dim dt As DataTable
            dt = GetRegieDT(LeseArt.ReadRandom)

            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Return False
            End If

            Dim blnErgebnis1 As Boolean = AdresseArbeit.DatenLesen(dt)
            Dim blnErgebnis2 As Boolean = AdresseRechnung.DatenLesen(dt)
            Dim blnErgebnis3 As Boolean = Auftrag.DatenLesen(dt)
            Dim blnErgebnis4 As Boolean = StundenLesen()
            Dim blnErgebnis5 As Boolean = TerminLesen()

            If Not (blnErgebnis1 AndAlso blnErgebnis2) Then
                Return False
            End If

            Return blnErgebnis3

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Copies the loaded appointment into the order data and turns nulls into typed defaults
    ''' through the NZ helpers. ABATerminDaten must be set beforehand, which TerminLesen does.
    ''' </summary>
    Public Sub TerminDatenInKopfLesen()
        Auftrag.AktuelleTerminNr = LfdNr_Termin
        Auftrag.ArbeitsauftragBemerkung = UtilString.NZ(ABATerminDaten.ArbeitsauftragBemerkung)
        Auftrag.Zeit = UtilString.NZ(ABATerminDaten.Zeit)
        Auftrag.Erteilt_Am = ABATerminDaten.Erteilt_Am
        Auftrag.Monteur = UtilString.NZ(ABATerminDaten.Monteur)
        Auftrag.Erteilt_Durch = UtilString.NZ(ABATerminDaten.Erteilt_Durch)
        Auftrag.Erteilt_Wie = UtilString.NZ(ABATerminDaten.Erteilt_Wie)
        Auftrag.VorherAnrufen = ABATerminDaten.VorherAnrufen
        Auftrag.Zeitspanne = UtilString.NZ(ABATerminDaten.Zeitspanne)
        Auftrag.Termin_Dauer = UtilDouble.NZ(ABATerminDaten.Termin_Dauer)
        Auftrag.Termin_Art = UtilInt.NZ(ABATerminDaten.Termin_Art)
        Auftrag.DurchgeführteArbeiten = UtilString.NZ(ABATerminDaten.DurchgeführteArbeiten)
    End Sub

    ''' <summary>
    ''' Replaces any earlier ABATerminDaten with a freshly read record for VorgangsNummer and
    ''' LfdNr_Termin, and copies it into Auftrag. It returns True only when the record has an
    ''' employee number. With no appointment number at all, it shows a message and returns Nothing,
    ''' which a Boolean caller reads as False.
    ''' </summary>
    Public Function TerminLesen() As Boolean
        If IsStringLeer(LfdNr_Termin) Then
            If Not IsStringLeer(Auftrag.AktuelleTerminNr) Then
                LfdNr_Termin = Auftrag.AktuelleTerminNr
            Else
                MsgBox("Termine könnne nicht ermittelt werden")
                Return Nothing
            End If
        End If

        ABATerminDaten = New TerminDaten(VorgangsNummer, LfdNr_Termin)
        ABATerminDaten.Lesen()
        TerminDatenInKopfLesen()
        Return Not UtilInt.NumLeer(ABATerminDaten.AngestelltenNr)

    End Function

    ''' <summary>
    ''' Mirror of TerminDatenInKopfLesen. It reads the record only when none is loaded yet, so
    ''' values from an earlier TerminLesen are kept and then overwritten by the fields taken from
    ''' Auftrag. AngestelltenNr is not taken from Auftrag, so the device branch below depends on
    ''' what was read.
    ''' </summary>
    Public Sub TerminSchreiben()
        If IsStringLeer(LfdNr_Termin) Then
            If Not IsStringLeer(Auftrag.AktuelleTerminNr) Then
                LfdNr_Termin = Auftrag.AktuelleTerminNr
            Else
                MsgBox("Termine könnne nicht ermittelt werden")
                Return
            End If
        End If

        If ABATerminDaten Is Nothing Then
            ABATerminDaten = New TerminDaten(VorgangsNummer, LfdNr_Termin)
            ABATerminDaten.Lesen()
        End If

        ABATerminDaten.ArbeitsauftragBemerkung = UtilString.NZ(Auftrag.ArbeitsauftragBemerkung)
        ABATerminDaten.Termin = Auftrag.Termin

        ABATerminDaten.Zeit = Auftrag.Zeit
        ABATerminDaten.Erteilt_Am = Auftrag.Erteilt_Am
        ABATerminDaten.Monteur = Auftrag.Monteur
        ABATerminDaten.Erteilt_Durch = Auftrag.Erteilt_Durch
        ABATerminDaten.Erteilt_Wie = Auftrag.Erteilt_Wie
        ABATerminDaten.VorherAnrufen = Auftrag.VorherAnrufen
        ABATerminDaten.Zeitspanne = Auftrag.Zeitspanne
        ABATerminDaten.Termin_Dauer = Auftrag.Termin_Dauer
        ABATerminDaten.Termin_Art = Auftrag.Termin_Art
        ABATerminDaten.DurchgeführteArbeiten = UtilString.NZ(Auftrag.DurchgeführteArbeiten)

        ' With an employee number, the record is written with that Monteur's mobile device number;
        ' otherwise it is written without one.
        If Not UtilInt.NumLeer(ABATerminDaten.AngestelltenNr) Then

            Dim MobileGeräteNummer As New MobileGeräteDaten
            MobileGeräteNummer.MonteurNummer = ABATerminDaten.AngestelltenNr
            Dim GeräteNummer As Integer = MobileGeräteNummer.GetGeräteNummerFromMonteur
            ABATerminDaten.Schreiben(GeräteNummer)
        Else
            ABATerminDaten.Schreiben()

        End If

    End Sub

    ''' <summary>
    ''' Merken der historie.sollte keien ABA mehr vorhanden sein kann retro nach plattkopfdurchgeführt werden
    ''' </summary>
    ''' <param name="AufVorgangsArt"></param>
    ''' <remarks></remarks>
    Public Sub VorgangArtSetzen(ByVal AufVorgangsArt As RegieArten, Optional NummerVergeben As Boolean = True)
        ' Changes the document type of an existing header and does nothing when Auftrag.Nummer is
        ' empty. With NummerVergeben, a new number is drawn from Nummernkreise for the target
        ' type, with no message, no suggestion and no manual number, and stored in the field that
        ' GetAktNummerFromVorgang reads for that type. Rechnung and Sammelrechnung have no case,
        ' so they get no new number, but Art still changes. Errors are shown and not rethrown.
        Try
            If Not UtilInt.NumLeer(Auftrag.Nummer) Then

                If NummerVergeben Then
                    Dim Nummer As New Nummernkreise
                    Nummer.MeldungAusgeben = False
                    Nummer.NurVorschlag = False
                    ' Starts empty because NeueNummer writes its result back into NeueBelegNummer,
                    ' which is read right after each call.
                    Nummer.NeueBelegNummer = ""
                    Nummer.ManuelleNummer = False

                    Select Case AufVorgangsArt
                        Case RegieArten.Wartungsrechnung
                            Nummer.BelegArt = Nummernkreise.Beleg.Wartungsrechnung
                            Nummer.NeueNummer()
                            Auftrag.RechnungNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Angebot
                            Nummer.BelegArt = Nummernkreise.Beleg.Angebot
                            Nummer.NeueNummer()
                            Auftrag.AngebotsNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Arbeitsauftrag
                            Nummer.BelegArt = Nummernkreise.Beleg.Arbeitsauftrag
                            Nummer.NeueNummer()
                            Auftrag.ArbeitsAuftragsNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Auftrag
                            Nummer.BelegArt = Nummernkreise.Beleg.Auftrag
                            Nummer.NeueNummer()
                            Auftrag.AuftragsNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Gutschrift
                            Nummer.BelegArt = Nummernkreise.Beleg.Gutschrift
                            Nummer.NeueNummer()
                            Auftrag.GutschriftsNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Lieferschein
                            Nummer.BelegArt = Nummernkreise.Beleg.Lieferschein
                            Nummer.NeueNummer()
                            Auftrag.LieferscheinNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                        Case RegieArten.Wartungsauftrag
                            Nummer.BelegArt = Nummernkreise.Beleg.Wartungsauftrag
                            Nummer.NeueNummer()
                            Auftrag.WartungsAuftragsNummer = UtilString.NZ(Nummer.NeueBelegNummer)

                    End Select
                    Nummer = Nothing
                End If

                ' The header is written only after Art and any new number are set, so both are
                ' stored together.
                Auftrag.Art = AufVorgangsArt
                Auftrag.DatenSchreiben()

            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Maskenübergreifende Funktion: 
    '''         Setzen der Kundenvorgaben für Neuanlegen eines Auftrags 
    ''' </summary>
    ''' <param name="VorgangsArt">Arbeitsauftrag, Wartungsauftrag etc</param>
    ''' <remarks></remarks>
    ''' <history>' Änderungen 06.11.07
    '''          Änderungen 30.06.2009 Skonto ZielTage aus Adressdaten
    '''         '30.07.2014 MwstFaktor kann leer sein, jetzt ohne Nachfrage
    ''' </history>
    Public Sub KundenVorgabenFürNeuenAuftragSetzen(ByVal VorgangsArt As RegieArten)

        ' Exits before any change when there is no customer, and that also skips the trade-based
        ' account at the end. Otherwise the global VAT print mode is set first. Each customer
        ' value then overrides the default only if the address master holds one; the discount is
        ' taken only when the global KundenRabatt switch is on. Because this runs after
        ' VorgabenFürNeuenAuftragSetzen in VorgangAnlegen, the customer's payment terms win over
        ' the per-type settings.
        If UtilInt.NumLeer(KundenNummer) Then Return
        Try
            'Mwst Ausgabe
            Auftrag.MwstDruck = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Regie_MwstAusgabe)
            'Setzen von Kundenabhängigen Vorgaben aus der Kundenmaske(Adresse)
            Dim Adr As New Adresse(KundenNummer, KundenGruppe)
            If Not Adr Is Nothing Then
                Adr.Nachlesen()

                If Not UtilInt.NumLeer(Adr.Nummer) Then 'Adresse aus Adrstamm gelesen damit AW_Takt verfügbar = KundenNummer>0
                    Auftrag.AW_Taktung = VorgabenVerwalten.globalVorgaben.Get_AW_Taktung(VorgangsArt, Adr.ArbeitszeitArt)
                    If Not UtilInt.NumLeer(Adr.Regie_Zahlungsfrist) Then Auftrag.ZahlungZiel = UtilInt.NZ(Adr.Regie_Zahlungsfrist)
                    If Not UtilInt.NumLeer(Adr.Regie_Skontofrist) Then Auftrag.SkontoZiel = UtilInt.NZ(Adr.Regie_Skontofrist)
                    If Not UtilInt.NumLeer(Adr.Regie_Skonto) Then Auftrag.Skonto = UtilDouble.NZ(Adr.Regie_Skonto)
                    If Not UtilInt.NumLeer(Adr.Rechnungskopien) Then Auftrag.Rechnungskopien = UtilInt.NZ(Adr.Rechnungskopien)
                    If Not IsStringLeer(Adr.PreisGruppe) Then Auftrag.PreisGruppe = UtilString.NZ(Adr.PreisGruppe)
                    If VorgabenVerwalten.globalVorgaben.KundenRabatt Then Auftrag.Rabatt = UtilDouble.NZ(Adr.Rabatt)
                    ' A DBNull value on the address keeps the global VAT print mode set above.
                    If Not IsDBNull(Adr.MwSt_MitLeerNULL) Then Auftrag.MwstDruck = UtilInt.NZ(Adr.MwSt_MitLeerNULL)
                    Auftrag.Konto = UtilString.NZ(Adr.FiBuKontonummer)

                    ' The address's own offset account wins. Only when it is empty is a global
                    ' account chosen by MwstDruck and by whether the order is a Wartungsrechnung.
                    ' For example, MwstDruck 2 on a normal invoice takes GegenKontoInclMwst. A
                    ' MwstDruck value other than 0, 2, 3 or 4 leaves GegenKonto unchanged.
                    If IsStringLeer(Adr.GegenKonto) Then

                        Select Case UtilInt.NZ(Auftrag.MwstDruck)
                            Case 0 'MIt Mwst
                                If Auftrag.Art = Auftragsdaten.VorgangsArten.Wartungsrechnung Then
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoMitMwst_Wartung) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoMitMwst_Wartung))
                                Else
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoMitMwst) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoMitMwst))

                                End If
                            Case 2 'Inclusive Mwst
                                If Auftrag.Art = Auftragsdaten.VorgangsArten.Wartungsrechnung Then
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoInclMwst_Wartung) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoInclMwst_Wartung))
                                Else
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoInclMwst) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoInclMwst))
                                End If

                            Case 3 'Ohne Mwst
                                If Auftrag.Art = Auftragsdaten.VorgangsArten.Wartungsrechnung Then
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst_Wartung) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst_Wartung))
                                Else
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst))
                                End If

                            Case 4 'Para13b
                                If Auftrag.Art = Auftragsdaten.VorgangsArten.Wartungsrechnung Then
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoPara13b_Wartung) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst_Wartung))
                                Else
                                    If Not IsStringLeer(VorgabenVerwalten.globalVorgaben.GegenKontoPara13b) Then Auftrag.GegenKonto = CStr(UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GegenKontoOhneMwst))
                                End If

                        End Select
                    Else
                        Auftrag.GegenKonto = UtilString.NZ(Adr.GegenKonto)
                    End If

                End If


            End If

            ' Runs even when the address was not found. Because it comes last, a trade-based
            ' account can replace the one chosen above.
            KundenAbhängigeVorgabenFürNeuenAuftrag()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the offset account stored for a trade in Auftrag_Gewerk and returns "" when there
    ''' is none. When a KleinteilNummer is given and that header's MwstDruck is not 0, the found
    ''' account is discarded. For example, a trade account with a header at MwstDruck 3 gives "".
    ''' Without KleinteilNummer, the trade account is returned unchanged.
    ''' </summary>
    Public Function GetGegenKontoVomGewerk(ByVal Gewerk As String, Optional ByVal KleinteilNummer As String = "") As String
        Dim GewerkGegenKonto As String
        GewerkGegenKonto = (UtilString.NZ(SqlConnector.DLookUp("Gegenkonto", "Auftrag_Gewerk", "Gewerk='" & Replace(Gewerk, "'", "''") & "'"), ""))
        If Not IsStringLeer(GewerkGegenKonto) Then
            If Not IsStringLeer(KleinteilNummer) Then
                Dim AktWkz As Integer = UtilInt.NZ(SqlConnector.DLookUp("MwstDruck", "KleinteilKopf", "Nummer='" & Replace(KleinteilNummer, "'", "''") & "'"), 0)
                If AktWkz <> 0 Then
                    GewerkGegenKonto = ""
                End If
            End If

        End If
        Return GewerkGegenKonto
    End Function

    ''' <summary>
    ''' Isolieren
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>'25.08.2019 Schablonen
    ''' </history>
    Public Sub KundenAbhängigeVorgabenFürNeuenAuftrag()

        ' Applies only when the header prints VAT mode 0. Auftrag.Bezeichnung serves as the trade
        ' name, which VorgabenFürNeuenAuftragSetzen fills with the global Gewerk when it is empty.
        ' An empty lookup keeps the current account.
        If Auftrag.MwstDruck = 0 Then
            'Aufträge gewerkabängig vorgeben
            Dim GewerkGegenKonto As String = GetGegenKontoVomGewerk(UtilString.NZ(Auftrag.Bezeichnung))
            If Not IsStringLeer(GewerkGegenKonto) Then
                Auftrag.GegenKonto = GewerkGegenKonto
            End If
        End If


    End Sub

    ''' <summary>
    ''' Maskenübergreifende Funktion: 
    '''         Setzen der Standartvorgaben beim Anlegen eines neuen Auftrags oder Vorganges 
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>' 15.08.11 Setzen Kupferpreis aus Vorgaben
    ''' </history>
    Public Sub VorgabenFürNeuenAuftragSetzen(ByVal AdrNummer As Integer, Optional ByVal AdrGruppe As AdrGruppe = AdrGruppe.Kunde)


        ' The three text-number defaults are keyed by Auftrag.Art, so Art must be set before this
        ' runs, as VorgangAnlegen does. An address's closing and payment text numbers replace
        ' them, but numbers already on the header are kept, and the texts are then resolved from
        ' whatever numbers remain. Afterwards, print options, terms, currencies and the first
        ' appointment number are set from the global settings. An exception skips every later
        ' default.
        Try

            Dim ArtikelVorgaben As New Artikel_GlobalVar

            Dim BetreffText As String = UtilString.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("BetreffText", Auftrag.Art))
            Dim PostSchlußtext As String = UtilString.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("Schlußtext", Auftrag.Art))
            Dim PostZahlBed As String = UtilString.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("ZahlBedingung", Auftrag.Art))

            Hauptlager = UtilInt.NZ(ArtikelVorgaben.Hauptlager)

            ' Stored as Auftrag.MWST near the end of this method.
            Dim MwstFaktor As String = (ArtikelVorgaben.GetMwstFaktor(1, False))

            ' Without an address number, the customer-specific texts and remark are skipped.
            If Not UtilInt.NumLeer(AdrNummer) Then
                Dim Adr As New Adresse(AdrNummer, AdrGruppe)
                Adr.Nachlesen()

                If Not IsStringLeer(Adr.SchlussTextNummer) Then
                    PostSchlußtext = UtilString.NZ(Adr.SchlussTextNummer)
                End If

                If Not IsStringLeer(Adr.ZahlTextNummer) Then
                    PostZahlBed = UtilString.NZ(Adr.ZahlTextNummer)
                End If
                Auftrag.SonderBemerkung = UtilString.NZ(Adr.ExterneBemerkung, "")

            End If

            Auftrag.Kupferpreis = UtilDouble.NZ(Quatero.Artikel.VorgabenVerwalten.globalVorgaben.Artikel_Kupferpreis, 0)

            ' Uses the status label whose PK is the global default status, and falls back to
            ' "erfasst" when the lookup finds nothing.
            Auftrag.ABA_Status = UtilString.NZ(SqlConnector.DLookUp("Bezeichnung", "KT_ABA_Status", "PK=" & UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Regie_ABAStatus)), "erfasst")
            Auftrag.ZuHändenDrucken = True

            'Wenn bereits Texte im Kopf befindne diese benutzen. Dann kein Überschreiben von Kundendaten
            If IsStringLeer(Auftrag.VorNummer) Then Auftrag.VorNummer = BetreffText
            If IsStringLeer(Auftrag.ZahlNummer) Then Auftrag.ZahlNummer = PostZahlBed
            If IsStringLeer(Auftrag.SchlussNummer) Then Auftrag.SchlussNummer = PostSchlußtext
            ' Re-resolved on every call, so the text always matches the number that won above.
            Auftrag.Vortext = VorgabenVerwalten.globalVorgaben().GetTextFromDB(Vorgaben.TextArt.Vortext, UtilString.NZ(Auftrag.VorNummer))
            Auftrag.Schlusstext = VorgabenVerwalten.globalVorgaben().GetTextFromDB(Vorgaben.TextArt.Schlusstext, UtilString.NZ(Auftrag.SchlussNummer))
            Auftrag.ZahlBedingung = VorgabenVerwalten.globalVorgaben().GetTextFromDB(Vorgaben.TextArt.Zahltext, UtilString.NZ(Auftrag.ZahlNummer))

            ' These per-type terms can later be replaced by customer values in
            ' KundenVorgabenFürNeuenAuftragSetzen.
            Auftrag.SkontoZiel = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("SkontoZiel", Auftrag.Art))
            Auftrag.ZahlungZiel = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("ZahlungZiel", Auftrag.Art))
            Auftrag.Skonto = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.GetRegieSetting("SkontoSatz", Auftrag.Art))

            Auftrag.IDBankverbindung = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Regie_IDBankverbindung, 0)
            Auftrag.Vor_BestellNrUnter = VorgabenVerwalten.globalVorgaben.BestellUnter
            Auftrag.Vor_LangtextDrucken = VorgabenVerwalten.globalVorgaben.MitLangText
            Auftrag.Vor_ÜberträgeDrucken = VorgabenVerwalten.globalVorgaben.Uebertraege
            Auftrag.Vor_MengenEinheitDrucken = VorgabenVerwalten.globalVorgaben.MengenEinheitDrucken
            Auftrag.Vor_MengenEinheitExtraZeile = VorgabenVerwalten.globalVorgaben.MengenEinheitExtraZeile

            Auftrag.Vor_RabattTextDrucken = VorgabenVerwalten.globalVorgaben.RabatttextDrucken
            Auftrag.Vor_VorgangsNrUnter = VorgabenVerwalten.globalVorgaben.VorgangUnter

            Auftrag.Vor_VorDruckPositionieren = VorgabenVerwalten.globalVorgaben.NeuPos

            Auftrag.Leerzeilen = VorgabenVerwalten.globalVorgaben.AnzLeerZeilen

            Auftrag.Vor_LSMitPreise = VorgabenVerwalten.globalVorgaben.LS_MitPreis
            Auftrag.Vor_AbAdresseImmerDrucken = VorgabenVerwalten.globalVorgaben.BaustelleImmerDrucken
            Auftrag.Vor_LeerzeilenImPaket = VorgabenVerwalten.globalVorgaben.LeerzeilenImPaket
            Auftrag.Vor_ExterneBemerkungDrucken = VorgabenVerwalten.globalVorgaben.ExterneBemerkungDrucken
            Auftrag.Vor_TeilRechnungMitMwst = VorgabenVerwalten.globalVorgaben.TeilMitMwst
            Auftrag.ZuschlagMulti = VorgabenVerwalten.globalVorgaben().MultiVorgabe
            Auftrag.ListeMulti = VorgabenVerwalten.globalVorgaben().MultiListeVorgabe
            Auftrag.Vor_PosWahlfrei = VorgabenVerwalten.globalVorgaben.PosWahlfrei
            Auftrag.Vor_Druckvorlage = VorgabenVerwalten.globalVorgaben.DruckVorlage
            Auftrag.Erteilt_Am = DateTime.Now
            Auftrag.ErfassungsDatum = DateTime.Now

            ' Only fills an empty Sachbearbeiter, choosing either the logged-in user or the global
            ' name.
            If IsStringLeer(Auftrag.Sachbearbeiter) Then
                If UtilBool.NZ(VorgabenVerwalten.globalVorgaben.AktBenutzerAlsSachbearbeiter) Then
                    Auftrag.Sachbearbeiter = UtilString.NZ(ZugriffRecht.GetCurrentUserName, "")

                Else
                    Auftrag.Sachbearbeiter = UtilString.NZ(VorgabenVerwalten.globalVorgaben.Sachbearbeiter, "")
                End If
            End If

            ' This default trade name is later used by KundenAbhängigeVorgabenFürNeuenAuftrag to
            ' look up a trade offset account.
            If IsStringLeer(Auftrag.Bezeichnung) Then
                Auftrag.Bezeichnung = VorgabenVerwalten.globalVorgaben().Gewerk
            End If
            Auftrag.KalkulationsArt = VorgabenVerwalten.globalVorgaben().KalkulationsArt

            Auftrag.Para35aTextDrucken = VorgabenVerwalten.globalVorgaben.Para35aTextDrucken
            Auftrag.ListeMulti = VorgabenVerwalten.globalVorgaben.MultiListeVorgabe
            Auftrag.ZuschlagMulti = VorgabenVerwalten.globalVorgaben.MultiVorgabe

            Auftrag.MWST = MwstFaktor
            Auftrag.LagerBuchen = VorgabenVerwalten.globalVorgaben.Lagerbuchen

            Auftrag.Termin_Dauer = 1.0
            Auftrag.BilderDrucken = VorgabenVerwalten.globalVorgaben.BilderDrucken

            ' Both currencies are stored as their WKZID values.
            Dim Haus As Waehrung = Waehrung.GetHauswaehrung
            Dim Druck As Waehrung = Waehrung.GetDruckwaehrung
            Auftrag.Druckwährung = Druck.WKZID
            Auftrag.Hauswährung = Haus.WKZID
            ' "01" becomes the key of the appointment that TerminDatenSchreiben writes. It is also
            ' the fallback for LfdNr_Termin in the hours and appointment methods.
            Auftrag.AktuelleTerminNr = "01"

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the Monteur and status, then draws a number of the type given by VorgangsArt, using
    ''' ManuelleNummerDesStatus as a manual number when it is non-empty. Only Wartungsauftrag,
    ''' Wartungsrechnung and Arbeitsauftrag are handled; any other type shows a message and assigns
    ''' no number. There is no Try, so exceptions reach VorgangAnlegen's handler.
    ''' </summary>
    Private Sub VorgabenFürNeuenWartungsauftrag(Optional ByVal ManuelleNummerDesStatus As String = "", Optional ByVal KalkulationsArt As String = "L", Optional VorgangsArt As RegieArten = RegieArten.Wartungsauftrag)

        Auftrag.Monteur = MonteurName
        Auftrag.ABA_Status = "erfasst"
        Dim Nummer As New Nummernkreise
        Nummer.MeldungAusgeben = False
        Nummer.ManuelleNummer = Not (IsStringLeer(ManuelleNummerDesStatus))
        Nummer.NeueBelegNummer = ManuelleNummerDesStatus
        Nummer.NurVorschlag = False

        If VorgangsArt = RegieArten.Wartungsauftrag Then
            Nummer.BelegArt = Nummernkreise.Beleg.Wartungsauftrag
            Nummer.NeueNummer()
            Auftrag.WartungsAuftragsNummer = Nummer.NeueBelegNummer
        ElseIf VorgangsArt = RegieArten.Wartungsrechnung Then
            Nummer.BelegArt = Nummernkreise.Beleg.Wartungsrechnung
            Nummer.NeueNummer()
            Auftrag.RechnungNummer = Nummer.NeueBelegNummer
        ElseIf VorgangsArt = RegieArten.Arbeitsauftrag Then
            Nummer.BelegArt = Nummernkreise.Beleg.Arbeitsauftrag
            Nummer.NeueNummer()
            Auftrag.ArbeitsAuftragsNummer = Nummer.NeueBelegNummer
        Else
            MsgBox("Status nicht unterstützt")
            Return
        End If

    End Sub

    ''' <summary>
    ''' Draws a delivery-note number only when the global NummernAutomatischVergeben switch is on.
    ''' Otherwise LieferscheinNummer stays as it was, and VorgangAnlegen reports an empty new
    ''' number.
    ''' </summary>
    Private Sub VorgabenFürNeuenLieferschein(Optional ByVal ManuelleNummerDesStatus As String = "", Optional ByVal KalkulationsArt As String = "L", _
                                      Optional ByVal NurVorschlag As Boolean = False)


        Try

            If (VorgabenVerwalten.globalVorgaben.NummernAutomatischVergeben) Then
                Dim Nummer As New Nummernkreise
                Nummer.MeldungAusgeben = False
                Nummer.ManuelleNummer = Not (IsStringLeer(ManuelleNummerDesStatus))
                Nummer.NeueBelegNummer = ManuelleNummerDesStatus
                Nummer.NurVorschlag = NurVorschlag
                Nummer.BelegArt = Nummernkreise.Beleg.Lieferschein
                Nummer.NeueNummer()
                Auftrag.LieferscheinNummer = Nummer.NeueBelegNummer
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Like the delivery-note variant, but RechnungsNummerVergeben forces a number even when
    ''' automatic numbering is off. All three invoice types from VorgangAnlegen use Beleg.Rechnung
    ''' here.
    ''' </summary>
    Private Sub VorgabenFürNeueRechnung(Optional ByVal ManuelleNummerDesStatus As String = "", Optional ByVal KalkulationsArt As String = "L", _
                                      Optional ByVal NurVorschlag As Boolean = False, Optional RechnungsNummerVergeben As Boolean = False)

        Try
            Auftrag.Monteur = MonteurName

            If (VorgabenVerwalten.globalVorgaben.NummernAutomatischVergeben Or RechnungsNummerVergeben) Then
                Dim Nummer As New Nummernkreise
                Nummer.MeldungAusgeben = False
                Nummer.ManuelleNummer = Not (IsStringLeer(ManuelleNummerDesStatus))
                Nummer.NeueBelegNummer = ManuelleNummerDesStatus
                Nummer.NurVorschlag = NurVorschlag
                Nummer.BelegArt = Nummernkreise.Beleg.Rechnung
                Nummer.NeueNummer()
                Auftrag.RechnungNummer = Nummer.NeueBelegNummer
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Copies the instance's appointment inputs into a new Arbeitsauftrag, sets the status (the web
    ''' setting in Cloud mode) and draws the Arbeitsauftrag number. Errors are shown and not
    ''' rethrown, so the number may stay empty.
    ''' </summary>
    Private Sub VorgabenFürNeuenABA(Optional ByVal ManuelleNummerDesStatus As String = "", Optional ByVal KalkulationsArt As String = "L",
            Optional MobilerAuftrag As Boolean = False)
        Try
            Auftrag.Monteur = MonteurName

            'Zeitformat und Datumformat auf beide Vorgabeoptionen prüfen da verschieden von AW nach Arbeitsauftrag gemacht  wird  
            'ist deshalb kein Fehler sondern nur ein Bedienfehler.

            Zeit = "00: 00"

            If Zeit.Hour <> 0 Then
                Auftrag.Zeit = UtilDate.NZ(Zeit)
                Auftrag.Zeitspanne = AllgemeineFunktionen.GetZeitgruppenBezeichnung(Zeit)
            End If

            If Datum.Day <> 0 Then
                Auftrag.Termin = (UtilDate.NZ(Datum))
            Else
                Auftrag.Termin = Nothing
            End If
            Auftrag.ArbeitsauftragBemerkung = ArbeitsauftragBemerkung

            Auftrag.KalkulationsArt = KalkulationsArt

            Auftrag.Erteilt_Am = DateTime.Now
            Auftrag.Erteilt_Durch = Erteilt_Durch
            Auftrag.ABA_Status = "erfasst"
            ' In Cloud mode, the status set just above is replaced by the configured status for
            ' received web orders.
            If Standort = AuftragsTyp.Cloud Then
                Auftrag.ABA_Status = VorgabenVerwalten.globalVorgaben().Web_ABA_NachEmpfang_AufNote
            End If

            Dim Nummer As New Nummernkreise
            Nummer.MeldungAusgeben = False
            Nummer.ManuelleNummer = Not (IsStringLeer(ManuelleNummerDesStatus))
            Nummer.NeueBelegNummer = ManuelleNummerDesStatus
            ' A suggestion is only allowed for a mobile order that brings its own number; in every
            ' other case the number is binding.
            Nummer.NurVorschlag = If(IsStringLeer(ManuelleNummerDesStatus), False, MobilerAuftrag) 'Mobiler auftrag, Nummervorschlag zulassen, sonst nicht

            Nummer.BelegArt = Nummernkreise.Beleg.Arbeitsauftrag
            Nummer.NeueNummer()

            ' Worked case: a mobile order arrives with "A100". If Nummernkreise suggests something
            ' other than "A100", that suggestion is dropped and a regular next number is drawn
            ' instead. "A100" is still kept in InterneInfo.
            If Nummer.NurVorschlag Then
                If MobilerAuftrag AndAlso Not IsStringLeer(ManuelleNummerDesStatus) Then 'prüf, ob neue Nummer nicht die Nummer vom VMC, Abgleich wegen Kopf findet den Vorgang nich
                    If Nummer.NeueBelegNummer <> ManuelleNummerDesStatus Then
                        Nummer.MeldungAusgeben = False
                        Nummer.ManuelleNummer = False
                        Nummer.NeueBelegNummer = ""
                        Nummer.NurVorschlag = False
                        Nummer.BelegArt = Nummernkreise.Beleg.Arbeitsauftrag
                        Nummer.NeueNummer()

                    End If
                End If

            End If
            ' For mobile orders, the device's own number is kept in InterneInfo, since the header
            ' may carry a different one.
            If MobilerAuftrag Then Auftrag.InterneInfo = UtilString.NZ(ManuelleNummerDesStatus, "")
            Auftrag.ArbeitsAuftragsNummer = Nummer.NeueBelegNummer

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>Fills Adr from the address master entry KundenNummer/KundenGruppe; no number leaves it empty.</summary>
    Private Sub RechnungsAdresseAusAdressStammLesen(ByVal Adr As Anschrift.Rechnung)
        If UtilInt.NumLeer(KundenNummer) Then Return
        Dim Stamm As New Adresse(KundenNummer, KundenGruppe)
        Stamm.Nachlesen()
        ' Only these identity and contact fields are copied; any other field on Adr keeps its
        ' previous value.
        Adr.KundenNummer = Stamm.Nummer
        Adr.Gruppe = CShort(Stamm.Gruppe)
        Adr.Anrede = Stamm.Anrede
        Adr.Suchname = Stamm.SuchName
        Adr.Name1 = Stamm.Name1
        Adr.Name2 = Stamm.Name2
        Adr.Name3 = Stamm.Name3
        Adr.Straße = Stamm.Strasse
        Adr.Land = Stamm.Land
        Adr.PLZ = Stamm.PLZ
        Adr.Ort = Stamm.Ort
        Adr.Telefon = Stamm.Telefon
        Adr.Handy = Stamm.Handy
    End Sub

    ''' <summary>
    ''' These four Belegen helpers store the passed object itself. Later changes made through the
    ''' caller's reference therefore show up in this instance, and DatenSchreiben writes that same
    ''' object.
    ''' </summary>
    Private Sub RechnungsAdresseBelegen(ByVal Adr As Anschrift.Rechnung)
        AdresseRechnung = Adr
    End Sub

    Private Sub WobauAdresseBelegen(ByVal Adr As Anschrift.WoBau)
        AdresseWobau = Adr
    End Sub

    Private Sub PostAdresseBelegen(ByVal Adr As Anschrift.Post)
        AdressePost = Adr
    End Sub

    Private Sub ArbeitsstelleAdresseBelegen(ByVal Adr As Anschrift.Arbeitsstelle)
        AdresseArbeit = Adr
    End Sub

    ''' <summary>
    ''' Has two independent parts. First, a given TerminDaten is copied into Auftrag: a Termin
    ''' before the cut-off date is cleared and an Erteilt_Am before it becomes now; optionally the
    ''' record is written back with the Monteur's device number. Second, when AktuelleTerminNr is
    ''' set, a new appointment keyed by Auftrag.Nummer and that number is built from Auftrag and the
    ''' Monteur properties and written. In VorgangAnlegen this normally writes appointment "01".
    ''' </summary>
    Public Sub TerminDatenSchreiben(ByVal AktTerminDaten As TerminDaten, ByVal FürABAOnlineVorbereiten As Boolean)



        If Not AktTerminDaten Is Nothing Then
            Auftrag.Termin = (UtilDate.NZ(AktTerminDaten.Termin)).ToShortDateString
            If Auftrag.Termin < CDate("01.01.2010") Then Auftrag.Termin = Nothing
            Auftrag.Zeit = AktTerminDaten.Zeit
            Auftrag.Zeitspanne = AllgemeineFunktionen.GetZeitgruppenBezeichnung(UtilDate.NZ(AktTerminDaten.Zeit))

            Auftrag.ArbeitsauftragBemerkung = UtilString.NZ(AktTerminDaten.ArbeitsauftragBemerkung)
            Auftrag.Termin_Art = AktTerminDaten.Termin_Art
            Auftrag.Termin_Dauer = UtilDouble.NZ(AktTerminDaten.Termin_Dauer)
            Auftrag.VorherAnrufen = UtilBool.NZ(AktTerminDaten.VorherAnrufen)
            Auftrag.Erteilt_Am = UtilDate.NZ(AktTerminDaten.Erteilt_Am)
            If Auftrag.Erteilt_Am < CDate("01.01.2010") Then Auftrag.Erteilt_Am = DateTime.Now
            Auftrag.Erteilt_Durch = UtilString.NZ(AktTerminDaten.Erteilt_Durch)
            Auftrag.Erteilt_Wie = UtilString.NZ(AktTerminDaten.Erteilt_Wie)

            ' Writes the passed appointment back with the mobile device number of its employee.
            If FürABAOnlineVorbereiten Then

                Dim MobileGeräteNummer As New MobileGeräteDaten
                MobileGeräteNummer.MonteurNummer = AktTerminDaten.AngestelltenNr
                Dim GeräteNummer As Integer = MobileGeräteNummer.GetGeräteNummerFromMonteur
                AktTerminDaten.Schreiben(GeräteNummer)
            End If
        End If


        If Not IsStringLeer(Auftrag.AktuelleTerminNr) Then
            Dim neuerTermin As New TerminDaten(Auftrag.Nummer, Auftrag.AktuelleTerminNr)
            neuerTermin.ArbeitsauftragBemerkung = Auftrag.ArbeitsauftragBemerkung
            neuerTermin.AngestelltenNr = MonteurNummer
            neuerTermin.Monteur = MonteurName
            ' An empty Monteur on the order takes the global default. neuerTermin keeps the
            ' MonteurName set just above.
            If IsStringLeer(Auftrag.Monteur) Then
                Auftrag.Monteur = VorgabenVerwalten.globalVorgaben().Regie_Monteur
                neuerTermin.AngestelltenNr = MonteurNummer
            End If
            neuerTermin.Zeitspanne = UtilString.NZ(Auftrag.Zeitspanne)
            neuerTermin.Zeit = UtilString.NZ(Auftrag.Zeit)
            neuerTermin.VorherAnrufen = UtilBool.NZ(Auftrag.VorherAnrufen)

            ' An empty appointment type falls back to the global TerminArt, or to 1 when that
            ' setting is empty too.
            If UtilInt.NumLeer(Auftrag.Termin_Art) Then
                neuerTermin.Termin_Art = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.TerminArt, 1)
            Else
                neuerTermin.Termin_Art = Auftrag.Termin_Art
            End If
            neuerTermin.Termin_Dauer = UtilDouble.NZ(Auftrag.Termin_Dauer)
            neuerTermin.Termin = UtilString.NZ(Auftrag.Termin)
            neuerTermin.Erteilt_Am = UtilDate.NZ(Auftrag.Erteilt_Am)
            neuerTermin.Erteilt_Durch = UtilString.NZ(Auftrag.Erteilt_Durch)
            neuerTermin.Erteilt_Wie = UtilString.NZ(Auftrag.Erteilt_Wie)

            ' Same device lookup as above, this time for the employee stored on the new
            ' appointment.
            If FürABAOnlineVorbereiten Then
                Dim MobileGeräteNummer As New MobileGeräteDaten
                MobileGeräteNummer.MonteurNummer = neuerTermin.AngestelltenNr
                Dim GeräteNummer As Integer = MobileGeräteNummer.GetGeräteNummerFromMonteur
                neuerTermin.Schreiben(GeräteNummer)
            Else
                neuerTermin.Schreiben()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates a complete new header and returns False only when an exception occurred, after
    ''' showing it. The order is: draw the Vorgang number, set Art, take the validated invoice
    ''' address and customer, apply general defaults, issue the type-specific number, write the
    ''' appointment, take the other addresses, apply customer defaults, write the header, write the
    ''' addresses and add travel-zone positions. NeueAuftragsNummer receives the type number; it
    ''' stays "" for Angebot, Gutschrift and Auftrag, which have no case. Steps already written
    ''' before an exception are not undone.
    ''' </summary>
    Public Function VorgangAnlegen(ByVal VorgangsArt As RegieArten, ByRef NeueAuftragsNummer As String, _
                            Optional ByVal ManuelleVorgangsnummer As String = "", Optional ByVal NummerNurVorschlag As Boolean = False, _
                            Optional ByVal ManuelleNummerDesStatus As String = "", Optional RechnungsAdresse As Anschrift.Rechnung = Nothing, _
                            Optional ArbeitsstelleAdresse As Anschrift.Arbeitsstelle = Nothing, Optional WoBauAdresse As Anschrift.WoBau = Nothing, _
                            Optional PostAdresse As Anschrift.Post = Nothing, Optional ByVal KalkualtionsArt As String = "", _
                            Optional ByVal AktTerminDaten As TerminDaten = Nothing, Optional ByVal FürABAOnlineVorbereiten As Boolean = False, Optional RechnungsNummerVergeben As Boolean = False, Optional AuftragMobilErfasst As Boolean = False) As Boolean
        Dim blnOK As Boolean

        Dim FahrtZoneKundenNummer As Integer = 0
        blnOK = True
        Try
            'ManuelleVorgangsnummer
            Dim Nummer As New Nummernkreise
            Nummer.MeldungAusgeben = False
            Nummer.NurVorschlag = NummerNurVorschlag
            Nummer.NeueBelegNummer = ManuelleVorgangsnummer
            ' A non-empty ManuelleVorgangsnummer is requested as a manual number; otherwise the
            ' next header number is drawn.
            Nummer.ManuelleNummer = (IsStringLeer(ManuelleVorgangsnummer) = False)

            Nummer.BelegArt = Nummernkreise.Beleg.KleinteileVorgang
            Nummer.NeueNummer()

            VorgangsNummer = Nummer.NeueBelegNummer
            Auftrag.Nummer = VorgangsNummer
            Auftrag.Art = VorgangsArt
            If Standort = AuftragsTyp.Cloud Then Auftrag.MobilErfasst = True

            'Durchführung erzeugen, Adressdaten setzen
            If Not RechnungsAdresse Is Nothing Then
                ' The invoice address is accepted only with both a Suchname and a customer number.
                ' Only then are KundenNummer, KundenGruppe and the customer's travel zone taken
                ' from it.
                If Not IsStringLeer(RechnungsAdresse.Suchname) AndAlso Not UtilInt.NumLeer(RechnungsAdresse.KundenNummer) Then
                    RechnungsAdresseBelegen(RechnungsAdresse)
                    KundenNummer = RechnungsAdresse.KundenNummer
                    KundenGruppe = CType(RechnungsAdresse.Gruppe, AdrGruppe)
                    If Not UtilInt.NumLeer(SqlConnector.DLookUp("Fahrtzone", "Adressen", "Nummer=" & KundenNummer & " AND Gruppe=" & KundenGruppe)) Then
                        FahrtZoneKundenNummer = UtilInt.NZ(SqlConnector.DLookUp("Fahrtzone", "Adressen", "Nummer=" & KundenNummer & " AND Gruppe=" & KundenGruppe))
                    End If
                End If
            End If

            ' Art was set just above, so the per-type settings read here match the new type.
            VorgabenFürNeuenAuftragSetzen(KundenNummer, KundenGruppe)

            ' An explicit calculation type overrides the default; otherwise the default is read
            ' back so the type-specific routines receive the value that is actually in use.
            If KalkualtionsArt <> "" Then
                Auftrag.KalkulationsArt = KalkualtionsArt
            Else
                KalkualtionsArt = Auftrag.KalkulationsArt
            End If

            NeueAuftragsNummer = ""

            Auftrag.RechnungsDatum = Now.ToShortDateString

            Select Case VorgangsArt

                Case RegieArten.Arbeitsauftrag
                    VorgabenFürNeuenABA(ManuelleNummerDesStatus, KalkualtionsArt, AuftragMobilErfasst)
                    NeueAuftragsNummer = Auftrag.ArbeitsAuftragsNummer

                Case RegieArten.Wartungsauftrag
                    VorgabenFürNeuenWartungsauftrag(ManuelleNummerDesStatus, KalkualtionsArt, VorgangsArt)
                    NeueAuftragsNummer = Auftrag.WartungsAuftragsNummer

                Case RegieArten.Rechnung, RegieArten.Sammelrechnung, RegieArten.Wartungsrechnung
                    VorgabenFürNeueRechnung(ManuelleNummerDesStatus, KalkualtionsArt, , RechnungsNummerVergeben)
                    NeueAuftragsNummer = Auftrag.RechnungNummer
                    If Not IsStringLeer(NeueAuftragsNummer) Then
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Neue Rechnungsnummer für Vorgang:" & VorgangsNummer & " angefordert(.net): " & NeueAuftragsNummer,
                                        ProgLog.Wichtigkeit.unkritisch)
                    End If

                    ' Only when no invoice address was passed and the order has no customer
                    ' number. A new address is then filled from the address master for
                    ' KundenNummer and stored; with KundenNummer 0 it stays empty but is still
                    ' stored and written below.
                    If RechnungsAdresse Is Nothing AndAlso Auftrag.KundenNummer = 0 Then
                        'Kundenadressdaten und Gewerk in Kopf und Adresse angeben wenn AbAOnline nicht vorbereitet hat
                        RechnungsAdresse = New Anschrift.Rechnung
                        RechnungsAdresseAusAdressStammLesen(RechnungsAdresse)
                        RechnungsAdresseBelegen(RechnungsAdresse)
                    End If

                Case RegieArten.Lieferschein
                    VorgabenFürNeuenLieferschein(ManuelleNummerDesStatus, KalkualtionsArt)
                    NeueAuftragsNummer = Auftrag.LieferscheinNummer
                    If RechnungsAdresse Is Nothing AndAlso Auftrag.KundenNummer = 0 Then
                        'Kundenadressdaten und Gewerk in Kopf und Adresse angeben wenn AbAOnline nicht vorbereitet hat
                        RechnungsAdresse = New Anschrift.Rechnung
                        RechnungsAdresseAusAdressStammLesen(RechnungsAdresse)
                        RechnungsAdresseBelegen(RechnungsAdresse)
                    End If
            End Select

            ' Runs after the type-specific number is issued and after AktuelleTerminNr was set to
            ' "01" by the defaults, so the appointment is written under the new header.
            TerminDatenSchreiben(AktTerminDaten, FürABAOnlineVorbereiten)

            If Not ArbeitsstelleAdresse Is Nothing Then
                ' The work site needs the same Suchname plus customer number as the invoice
                ' address. It then supplies history, equipment, measurement and description texts,
                ' and for order-like types the special remark.
                If Not IsStringLeer(ArbeitsstelleAdresse.Suchname) AndAlso Not UtilInt.NumLeer(ArbeitsstelleAdresse.KundenNummer) Then
                    'Adressdaten (4 Adressen) setzen
                    ArbeitsstelleAdresseBelegen(ArbeitsstelleAdresse)
                    If VorgangsArt = RegieArten.Arbeitsauftrag Or VorgangsArt = RegieArten.Wartungsauftrag Or VorgangsArt = RegieArten.Wartungsrechnung Then
                        ' For these types, the work site's special remark replaces the invoice
                        ' customer's external remark set earlier.
                        Auftrag.SonderBemerkung = UtilString.NZ(SqlConnector.DLookUp("SonderBemerkung", "Adressen", "Nummer=" & AdresseArbeit.KundenNummer & " AND Gruppe=" & AdresseArbeit.Gruppe))
                    End If
                    Auftrag.HistorieText = UtilString.NZ(AllgemeineFunktionen.MakeABAHistorieText(
                    Auftrag.Nummer, UtilInt.NZ(Auftrag.AusstattungsNummer), AdresseArbeit.KundenNummer, AdresseArbeit.Gruppe))

                    AllgemeineFunktionen.MakeABAAusstattungUndMesswerteText(
                    Auftrag.Nummer, UtilInt.NZ(Auftrag.AusstattungsNummer), Auftrag.AusstattungText, Auftrag.MesswerteText _
                    )

                    Auftrag.Beschreibung = UtilString.NZ(AllgemeineFunktionen.GetRegieBeschreibungFromPlatzHalter(UtilInt.NZ(ArbeitsstelleAdresse.Gruppe, 0), UtilInt.NZ(ArbeitsstelleAdresse.KundenNummer, 0)))

                    Dim FahrtZoneVonArbeitsstelle As Integer = UtilInt.NZ(SqlConnector.DLookUp("Fahrtzone", "Adressen", "Nummer=" & AdresseArbeit.KundenNummer & " AND Gruppe=" & AdresseArbeit.Gruppe))
                    ' A travel zone on the work site wins over the invoice customer's zone.
                    If Not UtilInt.NumLeer(FahrtZoneVonArbeitsstelle) Then FahrtZoneKundenNummer = FahrtZoneVonArbeitsstelle

                End If
            Else
                ArbeitsstelleAdresse = Nothing
            End If

            If Not WoBauAdresse Is Nothing Then
                If Not UtilInt.NumLeer(WoBauAdresse.KundenNummer) Then
                    WobauAdresseBelegen(WoBauAdresse)
                End If
            End If
            If Not PostAdresse Is Nothing Then
                If Not UtilInt.NumLeer(PostAdresse.KundenNummer) And Not IsStringLeer(PostAdresse.Suchname) Then
                    PostAdresseBelegen(PostAdresse)

                End If
            End If
            ' Customer defaults run after all addresses are taken and before the first header
            ' write, so their account and terms are included in that write.
            KundenVorgabenFürNeuenAuftragSetzen(VorgangsArt)
            ' The header is written before any address, and every address is stored under its
            ' number.
            Auftrag.DatenSchreiben()

            If Not RechnungsAdresse Is Nothing Then
                AdresseRechnung.DatenSchreiben(Auftrag.Nummer)
            End If
            If Not ArbeitsstelleAdresse Is Nothing Then
                AdresseArbeit.DatenSchreiben(Auftrag.Nummer)
            End If

            If Not WoBauAdresse Is Nothing AndAlso Not UtilInt.NumLeer(WoBauAdresse.KundenNummer) Then
                AdresseWobau.DatenSchreiben(Auftrag.Nummer)
            End If

            If Not PostAdresse Is Nothing AndAlso Not UtilInt.NumLeer(PostAdresse.KundenNummer) Then
                AdressePost.DatenSchreiben(Auftrag.Nummer)
            End If

            ' Travel-zone positions are added only for an Arbeitsauftrag with a non-empty zone,
            ' and only after the header exists.
            If Not UtilInt.NumLeer(FahrtZoneKundenNummer) AndAlso VorgangsArt = RegieArten.Arbeitsauftrag Then
                'Fahrtzone wird einem ABA , Arbeit ausstellungsabhängig eingefügt
                'Aufträge erzeugen, DB hat bereits die neue Nummer für Aufträge weitergeschrieben
                FahrtzoneEinfügen(Auftrag.Nummer, FahrtZoneKundenNummer)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            blnOK = False
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Copies every element of the travel zone that has both an HKZ and a Bestellnr, in LfdNr
    ''' order, into the Vorgang as quantity-1 positions of kind "AP". For example, a zone with two
    ''' such rows yields two positions. One Positionsdaten object is reused: each row adds an
    ''' article, fills it and writes it before moving to the next. The parameter VorgangsNummer
    ''' hides the property of the same name.
    ''' </summary>
    Private Sub FahrtzoneEinfügen(ByVal VorgangsNummer As String, ByVal FahrtZone As Integer)

        Dim dt As DataTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT * FROM Fahrtzone_Elemente WHERE KopfNummer=" & FahrtZone & " AND (HKZ<>'' AND HKZ IS NOT NULL) AND (Bestellnr<>'' AND Bestellnr IS NOT NULL) ORDER BY LfdNr")

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim Pos As New Positionsdaten(VorgangsNummer)
            For Each Row As DataRow In dt.Rows
                Pos.AddArtikel("AP")
                Pos.Stueck = 1
                Pos.ArtikelDatenInSatzSchreiben(0, CStr(Row("HKZ")), CStr(Row("BestellNr")))
                Pos.DatenSchreiben()
            Next
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Creates the instance for an existing or future Vorgang number.
    ''' </summary>
    Public Sub New(ByVal Vorgang As String)
        Init(Vorgang)
    End Sub

    ''' <summary>
    ''' Sets the key and creates fresh work-site, invoice, order and hours objects; the WoBau and
    ''' Post addresses and ABATerminDaten are not created here. Calling it again on a used instance
    ''' replaces only these objects, so values such as LfdNr_Termin, KundenNummer and ABATerminDaten
    ''' carry over.
    ''' </summary>
    Public Sub Init(ByVal Vorgang As String)

        VorgangsNummer = Vorgang
        AdresseArbeit = New Anschrift.Arbeitsstelle
        AdresseRechnung = New Anschrift.Rechnung
        Auftrag = New Auftragsdaten
        Stunden = New Stunden

        m_ProgID = UtilString.NZ(AllgemeineFunktionen.GetProgId)

    End Sub

    ''' <summary>
    ''' Leaves VorgangsNummer as Nothing until VorgangAnlegen assigns a new number.
    ''' </summary>
    Public Sub New()
        Init(Nothing)
    End Sub

End Class
