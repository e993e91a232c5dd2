' Hands out the next document number for a client (Mandant) and a document kind, backed by one
' NummernKreise row per Mandant and two stored procedures. NeueNummer is the main path: it waits
' for a per-Mandant file semaphore, then runs Stored_NeueNummerHolen to fetch a candidate,
' NummerChecken to step past numbers already in use, and NummernkreiseSchreiben to store the
' result as the last given number. These steps pass the candidate along in NeueBelegNummer, and
' BelegArt picks the procedure argument and the column to write. NummernKreiseLesen is separate
' and only loads the stored last numbers into the string properties.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Public Class Nummernkreise

    'Für den ArtikelSearcher muss der Datentyp public sein (Dienst einbauen)
    Enum Beleg
        Angebot = 1
        ArbeitsAuftrag
        Auftrag
        BestellungVorgang
        Gutschrift
        Kassenbeleg
        KassenGutschrift
        KleinteileVorgang
        KreditorenBeleg
        Lieferschein
        Online
        Projektauftrag
        PreisSpiegel
        Rechnung
        WartungsAuftrag
        WartungsRechnung
        ' Kinds named after their tables (the test client draws numbers for them).
        Table_KassenVerw_Kassenbuch
        Table_KassenVerw_Kassenbuch_Splits
        Table_KassenVerw_Kassenschnitt
        Table_DebiVerw_Rechnungen
        Table_DebiVerw_Mahnlauf
        Table_DebiVerw_Abbuchung
        Table_KrediVerw_Rechnungen
        Table_KrediVerw_Buchungen
        Table_KrediVerw_Mahnlauf
        Table_KrediVerw_Abbuchung
        Table_BankVerw_Buchungen
        Table_BankVerw_Buchungen_Splits
        Table_BankVerw_Abbuchungen
        Table_base_Massnahmen
        Table_base_MassnahmenVorlagen
    End Enum

    Public Shared Property SqlConnector As New SqlConnector     ' enthält den Connector zur DB (Kopie aus der Projekt-Klasse)

    ''' <summary>
    ''' Carries the candidate through the whole pipeline: the fetch fills it, the check may rewrite
    ''' it several times, and the write stores it. With ManuelleNummer the caller sets it
    ''' beforehand.
    ''' </summary>
    Public Property NeueBelegNummer() As String = ""
    ''' <summary>
    ''' The constructor overwrites this default. It is used in the lock name and in the update's
    ''' WHERE clause, and Stored_NeueNummerHolen may replace it with KassenNummer for the rest of
    ''' the instance's life.
    ''' </summary>
    Public Property Mandant As Integer = 1
    Private m_BelegArt As Beleg

    ''' <summary>
    ''' The setter normalises the kind, so reading the property back can differ from what was
    ''' assigned. WartungsRechnung always becomes Rechnung, and Gutschrift becomes Rechnung while
    ''' the GsWieRG setting is on; both then share the invoice column and number series. GsWieRG is
    ''' read at each assignment, not at construction.
    ''' </summary>
    Public Property BelegArt As Beleg
        Get
            Return m_BelegArt
        End Get
        Set(value As Beleg)
            m_BelegArt = value
            If GsWieRG AndAlso m_BelegArt = Beleg.Gutschrift Then
                m_BelegArt = Beleg.Rechnung
            End If
            If m_BelegArt = Beleg.WartungsRechnung Then
                m_BelegArt = Beleg.Rechnung
            End If
        End Set
    End Property
    Public Property KassenNummer As Integer            ' Nummer der Kasse, falls die Nummernkreise_KasseSeparat-Vorgabe gesetzt ist und der Beleg aus der Kasse kommt 
    ''' <summary>
    ''' When True, NummernkreiseSchreiben returns success without writing, so the number is handed
    ''' out but the counter stays where it was.
    ''' </summary>
    Public Property NurVorschlag As Boolean = False      ' Rückgabenummer wird nicht gezählt und in den Nummernkreisen hochgezählt
    Public Property MeldungAusgeben As Boolean = False   ' auf False werden keine Meldungen ausgegeben
    ''' <summary>
    ''' Honoured only when NeueBelegNummer is not empty. It is one-shot: Stored_NeueNummerHolen
    ''' resets it to False after use, and the manual number still goes through NummerChecken.
    ''' </summary>
    Public Property ManuelleNummer As Boolean = False    ' auf True wird die Belegnummer angenommen und nicht aus den Nummernkreisen geholt
    '   außer die Nummer ist doppelt
    Public Property RechnungsNummer As String = ""
    Public Property AngebotsNummer As String = ""
    Public Property AuftragsNummer As String = ""
    Public Property LieferscheinNummer As String = ""
    Public Property GutschriftsNummer As String = ""
    Public Property VorgangsNummer As String = ""
    Public Property WartungsRechnungsNummer As String = ""
    Public Property ArbeitsAuftragsNummer As String = ""
    Public Property OnlineNummer As String = ""
    Public Property WartungsAuftragsNummer As String = ""
    Public Property KassenGutschriftNummer As String = ""
    Public Property BestellVorgangsNummer As String = ""
    Public Property PreisSpiegelNummer As String = ""
    Public Property KassenBeleg As String = ""
    Public Property ProjektauftragsNummer As String = ""
    Public Property KreditorenBelegNummer As String = ""

    ''' <summary>
    ''' Reads the setting on every access, defaulting to False when it is not set.
    ''' </summary>
    Public Shared ReadOnly Property MehrereNummernkreiseAktiviert As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("Nummernkreis_Mehrere", False)
        End Get
    End Property

    ''' <summary>
    ''' Read on every access, defaulting to False; while True the BelegArt setter routes credit
    ''' notes into the invoice series.
    ''' </summary>
    Public Shared ReadOnly Property GsWieRG As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("Nummernkreis_GSwieRG", False)
        End Get
    End Property

    Sub New()
        ' Takes the Mandant from the current access rights, so each instance starts on the user's
        ' active client.
        Mandant = ZugriffRecht.GetCurrentMandant
    End Sub

    Sub New(ByVal FürBeleg As Beleg)
        ' Calling Me.New first sets Mandant. Assigning through the property rather than the field
        ' applies the kind normalisation.
        Me.New
        BelegArt = FürBeleg
    End Sub

    ''' <summary>
    ''' Sends the enum name as given, not upper-cased as in Stored_NeueNummerHolen. NummerChecken
    ''' reads the result by column position 0 to 7 of the first row, so the procedure's column order
    ''' is the contract.
    ''' </summary>
    Private Function Stored_NummerCheck(ByVal NeueBelegNummer As String) As DataTable
        Dim cmd As New SqlCommand

        cmd.Connection = SqlConnector.GetSqlCon
        cmd.CommandTimeout = 300
        cmd.CommandType = CommandType.StoredProcedure

        cmd.CommandText = "NummernKreise_NummerChecken"

        cmd.Parameters.AddWithValue("@Art", System.Enum.GetName(GetType(Beleg), Me.BelegArt))
        cmd.Parameters.AddWithValue("@Nummer", NeueBelegNummer)
        cmd.Parameters.AddWithValue("@VorgangsNummer", Me.VorgangsNummer)
        Return SqlConnector.GetData(cmd)
    End Function

    Public Sub NummernKreiseLesen()
        ' Mandant is concatenated into the SQL as an integer. A missing row leaves every property
        ' at its previous value, and NZ turns DBNull columns into "".
        Dim dt As DataTable = SqlConnector.GetData("SELECT * FROM NummernKreise WHERE Mandant=" & Mandant)
        If dt Is Nothing Then Exit Sub
        If dt.Rows.Count = 0 Then Exit Sub

        RechnungsNummer = UtilString.NZ(dt.Rows.Item(0)("RechnungsNummer"), "")   ' Letzte vergebene Rechnungsnummer
        AngebotsNummer = UtilString.NZ(dt.Rows.Item(0)("AngebotsNummer"), "")   ' Letzte vergebene Angebotsnummer
        AuftragsNummer = UtilString.NZ(dt.Rows.Item(0)("AuftragsNummer"), "")   ' Letzte vergebene Bestellnummer
        LieferscheinNummer = UtilString.NZ(dt.Rows.Item(0)("LieferscheinNummer"), "")   ' Letzte vergebene Lieferscheinnummer
        GutschriftsNummer = UtilString.NZ(dt.Rows.Item(0)("GutschriftsNummer"), "")   ' Letzte vergebene Gutschriftsnummer
        VorgangsNummer = UtilString.NZ(dt.Rows.Item(0)("VorgangsNummer"), "")   ' Letzte vergebene Vorgangsnummer
        WartungsRechnungsNummer = UtilString.NZ(dt.Rows.Item(0)("WartungsRechnungsNummer"), "")   ' Letzte vergebene Vorgangsnummer
        ArbeitsAuftragsNummer = UtilString.NZ(dt.Rows.Item(0)("ArbeitsAuftragsNummer"), "")   ' Letzte vergebene Arbeitsauftragsnummer
        OnlineNummer = UtilString.NZ(dt.Rows.Item(0)("OnlineNummer"), "")   ' Letzte vergebene Onlinenummer
        WartungsAuftragsNummer = UtilString.NZ(dt.Rows.Item(0)("WartungsAuftragsNummer"), "")   ' Letzte vergebene Wartungsauftragsnummer
        KassenGutschriftNummer = UtilString.NZ(dt.Rows.Item(0)("KassenGutschriftNummer"), "")    ' Letzte vergebene Kassengutschriftenummer
        BestellVorgangsNummer = UtilString.NZ(dt.Rows.Item(0)("BestellVorgangsNummer"), "")   ' Letzte vergebene Vorgangsnummer für Bestellungen
        PreisSpiegelNummer = UtilString.NZ(dt.Rows.Item(0)("PreisSpiegelNummer"), "")
        KassenBeleg = UtilString.NZ(dt.Rows.Item(0)("KassenBeleg"), "")
        ProjektauftragsNummer = UtilString.NZ(dt.Rows.Item(0)("ProjektauftragsNummer"), "")
        KreditorenBelegNummer = UtilString.NZ(dt.Rows.Item(0)("KreditorenBelegNummer"), "")
    End Sub

    ''' <summary>
    ''' Recursive: each time a relevant flag is set, it replaces the candidate with IncString of it
    ''' and calls itself. Every attempt is a fresh database round trip, and recursion ends at the
    ''' first candidate that the flags for this kind allow. Which flags count depends on BelegArt.
    ''' </summary>
    Private Function NummerChecken() As Boolean
        Dim AuftragsNummerFound As Boolean = False
        Dim AngebotsNummerFound As Boolean = False
        Dim RechnungsNummerFound As Boolean = False
        Dim VorgangsNummerFound As Boolean = False
        Dim PreisListenFound As Boolean = False
        Dim PreisSpiegelFound As Boolean = False
        Dim ConFlictingFieldName As String
        Dim FoundNummer As String
        Dim dt As DataTable

        dt = Stored_NummerCheck(NeueBelegNummer)

        ' Assumes the procedure returns at least one row. An empty result throws here, and
        ' NeueNummer catches that and returns "".
        FoundNummer = UtilString.NZ(dt.Rows(0)(0), "")
        ConFlictingFieldName = UtilString.NZ(dt.Rows(0)(1), "")
        RechnungsNummerFound = UtilBool.NZ(dt.Rows(0)(2))
        VorgangsNummerFound = UtilBool.NZ(dt.Rows(0)(3))
        AuftragsNummerFound = UtilBool.NZ(dt.Rows(0)(4))
        AngebotsNummerFound = UtilBool.NZ(dt.Rows(0)(5))
        PreisListenFound = UtilBool.NZ(dt.Rows(0)(6))
        PreisSpiegelFound = UtilBool.NZ(dt.Rows(0)(7))


        Select Case BelegArt
            ' KleinteileVorgang, BestellungVorgang and PreisSpiegel each react to only their own
            ' flag; a hit in any other table is accepted.
            Case Beleg.KleinteileVorgang
                If VorgangsNummerFound Then
                    If MeldungAusgeben Then EvrovanMsgBox.Show(ConFlictingFieldName)
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                End If
            Case Beleg.BestellungVorgang
                If PreisListenFound Then
                    If MeldungAusgeben Then EvrovanMsgBox.Show(ConFlictingFieldName)
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                End If
            Case Beleg.PreisSpiegel
                If PreisSpiegelFound Then
                    If MeldungAusgeben Then EvrovanMsgBox.Show(ConFlictingFieldName)
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                End If
            Case Beleg.KassenGutschrift
                ' Credit notes from the till are accepted as fetched, without looking at the
                ' flags.
                Return True
            Case Else
                ' With messages on, a hit in any of the first four flags shows where the number
                ' was found and then retries.
                If (RechnungsNummerFound Or VorgangsNummerFound Or AuftragsNummerFound Or AngebotsNummerFound) And MeldungAusgeben Then
                    EvrovanMsgBox.Show("Die Nummer: " & NeueBelegNummer.ToString & " ist bereits im Feld " & ConFlictingFieldName & " vorhanden - nächste freie Nummer wird gesucht")
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                End If
                ' Reached silently when messages are off, or when messages are on but none of the
                ' first four flags matched. Only here does a price-list hit alone cause a retry,
                ' so it is honoured in both modes.
                If RechnungsNummerFound Or AuftragsNummerFound Or AngebotsNummerFound Then
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                ElseIf VorgangsNummerFound Then
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                ElseIf PreisListenFound Then
                    NeueBelegNummer = IncString(NeueBelegNummer)
                    Return NummerChecken()
                End If
        End Select
        Return True
    End Function

    Private Function Stored_NeueNummerHolen() As Boolean
        Try
            Dim FieldName As String = System.Enum.GetName(GetType(Beleg), Me.BelegArt)


            Select Case Me.BelegArt
                Case Beleg.KleinteileVorgang
                    FieldName = "Vorgang"
                Case Beleg.BestellungVorgang
                    FieldName = "Bestellung"
            End Select

            ' The manual shortcut returns before Mandant and KassenNummer are adjusted, so no
            ' database call is made for it.
            If Me.ManuelleNummer AndAlso Not IsStringLeer(Me.NeueBelegNummer) Then
                Me.ManuelleNummer = False
                Return True
            End If

            Dim cmd As New SqlCommand

            cmd.Connection = SqlConnector.GetSqlCon
            cmd.CommandTimeout = 300
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "NummernKreise_NeueNummerHolen"

            cmd.Parameters.AddWithValue("@Art", FieldName.ToUpper) ' 19976
            ' A Mandant of 0 falls back to 1 so that the procedure always receives a valid client.
            If UtilInt.NZ(Me.Mandant, 0) = 0 Then
                Me.Mandant = 1
            End If

            If UtilInt.NZ(Me.KassenNummer, 0) > 1 AndAlso UtilInt.NZ(Me.KassenNummer, 0) <> UtilInt.NZ(Me.Mandant, 0) Then
                Me.Mandant = Me.KassenNummer
            End If
            cmd.Parameters.AddWithValue("@Kasse", Me.Mandant)


            Dim dt As DataTable = SqlConnector.GetData(cmd)

            ' Column 0 holds the number; a DBNull there turns into "" through ToString.
            NeueBelegNummer = UtilString.NZ(dt(0)(0).ToString)
            Dim ErrorStr As String = UtilString.NZ(dt(0)(1).ToString)

            ' Column 1 is "0" on success; any other text is shown as a message. Both branches
            ' return True and keep whatever number came back.
            If ErrorStr <> "0" Then
                EvrovanMsgBox.Show(ErrorStr)
                Return True
            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            NeueBelegNummer = ""
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores a caller-supplied number as the last given number for Art directly, with no lock,
    ''' fetch or duplicate check. NurVorschlag is forced to False, which also stays in effect for
    ''' later calls on this instance, and the write result is discarded.
    ''' </summary>
    Public Sub NummerManuellEintragen(ByVal BelegNummer As String, ByVal Art As Beleg)
        NurVorschlag = False
        NeueBelegNummer = BelegNummer
        BelegArt = Art
        NummernkreiseSchreiben()
    End Sub

    ''' <summary>
    ''' Builds a one-column update on the Mandant's row, with the column chosen by BelegArt. Returns
    ''' False if the kind has no column or an exception occurs.
    ''' </summary>
    Private Function NummernkreiseSchreiben() As Boolean
        Try
            If NurVorschlag Then
                Return True
            End If

            If UtilInt.NZ(Mandant, 0) = 0 Then
                Mandant = 1
            End If

            Dim Update As New SqlShortUpdate("Nummernkreise", "Mandant=" & Mandant)

            Select Case BelegArt

                Case Beleg.KleinteileVorgang
                    Update.AddFeldWithValue("VorgangsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Rechnung
                    Update.AddFeldWithValue("RechnungsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976
                Case Beleg.Angebot
                    Update.AddFeldWithValue("AngebotsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Auftrag
                    Update.AddFeldWithValue("AuftragsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976
                Case Beleg.Lieferschein
                    Update.AddFeldWithValue("LieferscheinNummer", UtilString.NZ(NeueBelegNummer)) ' 19976
                Case Beleg.Gutschrift
                    Update.AddFeldWithValue("GutschriftsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976
                Case Beleg.WartungsRechnung
                    Update.AddFeldWithValue("RechnungsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976
                Case Beleg.ArbeitsAuftrag
                    Update.AddFeldWithValue("ArbeitsAuftragsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Online
                    Update.AddFeldWithValue("OnlineNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.WartungsAuftrag
                    Update.AddFeldWithValue("WartungsAuftragsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976


                Case Beleg.KassenGutschrift
                    Update.AddFeldWithValue("KassenGutschriftNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.BestellungVorgang
                    Update.AddFeldWithValue("BestellVorgangsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.PreisSpiegel
                    Update.AddFeldWithValue("PreisSpiegelNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Kassenbeleg

                    Update.AddFeldWithValue("KassenBeleg", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Projektauftrag

                    Update.AddFeldWithValue("ProjektauftragsNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.KreditorenBeleg

                    Update.AddFeldWithValue("KreditorenBelegNummer", UtilString.NZ(NeueBelegNummer)) ' 19976

                Case Beleg.Table_KassenVerw_Kassenbuch, Beleg.Table_KassenVerw_Kassenbuch_Splits, Beleg.Table_KassenVerw_Kassenschnitt,
                     Beleg.Table_DebiVerw_Rechnungen, Beleg.Table_DebiVerw_Mahnlauf, Beleg.Table_DebiVerw_Abbuchung,
                     Beleg.Table_KrediVerw_Rechnungen, Beleg.Table_KrediVerw_Buchungen, Beleg.Table_KrediVerw_Mahnlauf, Beleg.Table_KrediVerw_Abbuchung,
                     Beleg.Table_BankVerw_Buchungen, Beleg.Table_BankVerw_Buchungen_Splits, Beleg.Table_BankVerw_Abbuchungen,
                     Beleg.Table_base_Massnahmen, Beleg.Table_base_MassnahmenVorlagen
                    ' The kinds named after their tables keep their last number in the column of that name.
                    Update.AddFeldWithValue(System.Enum.GetName(GetType(Beleg), BelegArt), UtilString.NZ(NeueBelegNummer))

                ' Every declared member has a case above, so this is reached only for a value
                ' outside the enum. An example is 0, when BelegArt was never assigned.
                Case Else

                    MsgBox("Fehler beim Schreiben der Nummernkreise - Belegart nicht definiert")
                    Return False

            End Select
            Update.Execute()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Created lazily per Mandant and discarded after each NeueNummer call. NummernKreiseImZugriff
    ''' records whether the last lock attempt found the ranges busy.
    ''' </summary>
    Dim m_SperrDatei As clsFileSemaphor
    Dim NummernKreiseImZugriff As Boolean = False

    Private Property SperrDatei As clsFileSemaphor
        Get
            If m_SperrDatei Is Nothing Then
                ' The lock name includes the Mandant, for example "Nummernkreise_2", so different
                ' clients do not block each other. Because the getter creates the object on
                ' demand, it never returns Nothing.
                m_SperrDatei = New clsFileSemaphor("Nummernkreise_" & Mandant.ToString)
            End If
            Return m_SperrDatei
        End Get
        Set(value As clsFileSemaphor)
            m_SperrDatei = value
        End Set
    End Property

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding a string. The result is the new
    ''' number, or "" after any failure.
    ''' </summary>
    Public Function NeueNummer()
        Try
            NeueNummer = ""
            NummernKreiseImZugriff = False


            ' Prüfen ob die Nummernkreise schon für einen Zugriff reserviert sind ....

            For i As Integer = 1 To 100
                If Not SperrDatei Is Nothing Then
                    ' Polls up to 100 times, 100 ms apart, so it waits about 10 seconds in all. A
                    ' True result from CheckSemaphore means free and ends the wait at once; if the
                    ' 100th check is still busy, the message below is shown.
                    If Not SperrDatei.CheckSemaphore("", False, "") Then
                        NummernKreiseImZugriff = True
                    Else
                        NummernKreiseImZugriff = False
                        Exit For
                    End If
                End If
                System.Threading.Thread.Sleep(100)
            Next

            If Not NummernKreiseImZugriff Then
                SperrDatei.OpenSemaphore("Nummernkreise_" & Mandant.ToString)
                ' AndAlso runs fetch, check and write only while each step succeeds, and all of
                ' them run while the semaphore is held. Another caller using the same lock
                ' therefore cannot draw the same number between the fetch and the write.
                If Me.Stored_NeueNummerHolen AndAlso Me.NummerChecken AndAlso Me.NummernkreiseSchreiben Then
                    NeueNummer = NeueBelegNummer
                Else
                    NeueNummer = ""
                End If
            Else
                MsgBox("Die Nummernkreise sind von einem anderen Benutzer gesperrt - Es kann aktuell keien neue Nummer vergeben werden")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            NeueNummer = ""
        Finally
            ' Freischalten der Nummernkreise
            If Not SperrDatei Is Nothing Then
                ' Runs on every exit. Setting the field to Nothing makes the next call build a
                ' fresh semaphore from the current Mandant, which Stored_NeueNummerHolen may have
                ' changed to KassenNummer.
                SperrDatei.CloseSemaphore()
                SperrDatei = Nothing
            End If
        End Try

    End Function


End Class
