' Books cost entries for projects by calling stored procedures, and redistributes or deletes those
' entries when supplier payments, customer payments or source records change. Instance methods
' come in pairs: a wrapper that checks the Connection property and passes objCon on, and an
' overload that takes an explicit SqlConnection. That overload builds its SqlCommand the first
' time it runs on an instance and keeps it in a field. On each call it rebinds the connection,
' fills the parameters, resets @LfdNr to 0 and executes. Shared methods build a new command per
' call and need only a connection; CheckDebiKrediZahlungsausgang spreads a payment over existing
' split rows or, for a customer invoice without them, books it through AddBuchungAusDebitoren.
' Text comparison mode makes the string comparisons in this class case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class KostenüberwachungAufrufStoredProcs

#Region "Member"
    ''' <summary>
    ''' Connection used by every wrapper that takes no SqlConnection argument; while it is Nothing
    ''' those wrappers throw their own message before any command is built or touched.
    ''' </summary>
    Private objCon As SqlClient.SqlConnection
    ''' <summary>
    ''' One cached command per stored procedure, created on first use by the matching overload and
    ''' then reused with the same parameter collection for every later call on this instance, so the
    ''' parameter list is declared once and only values change.
    ''' </summary>
    Private objCmdAddDebi, objCmdAddDebiGutschrift, objCmdAddKredi, objCmdAddBestellwesen, objCmdAddKleinteile As SqlClient.SqlCommand
    ''' <summary>
    ''' Cached commands for the customer-service booking and the two equipment link procedures; the
    ''' two link commands are built inside the AddAusstattungLink overloads, not by the booking
    ''' method that calls them.
    ''' </summary>
    Private objCmdAddAusstattung, objCmdAddAusstattungLink, objCmdAddAusstattungLink2 As SqlClient.SqlCommand
    ''' <summary>
    ''' objCmdAdd is the cache field used by both AddBuchung overloads that take a connection; the
    ''' time-recording commands are kept apart from each other, so normal and Auslöse bookings each
    ''' have their own parameter set.
    ''' </summary>
    Private objCmdAddZF, objCmdAddZFAuslöse, objCmdAdd As SqlClient.SqlCommand
#End Region

#Region "Public Methodes"

    ''' <summary>
    ''' Plain accessor for objCon; setting it neither opens nor checks the connection, and cached
    ''' commands pick up a new value on their next call because every call reassigns the command's
    ''' Connection.
    ''' </summary>
    Property Connection() As SqlClient.SqlConnection
        Get
            Connection = objCon
        End Get
        Set(ByVal Value As SqlClient.SqlConnection)
            objCon = Value
        End Set
    End Property

    Function CreateKostenüberwachung(ByVal Art As String, ByVal ProjektNr As String, ByVal Bemerkung As String)
        ' Wrapper: refuses to run without Connection, then hands objCon to the Shared overload,
        ' whose result it passes back.
        If objCon Is Nothing Then Throw New Exception("CreateKostenüberwachung: Connection wurde nicht festgelegt")

        CreateKostenüberwachung = CreateKostenüberwachung(objCon, Art, ProjektNr, Bemerkung)
    End Function

    ''' <summary>
    ''' Creates the cost-monitoring record for one project through KÜ_CreateKostenüberwachung; a
    ''' fresh command is built on every call, so it works without an instance and keeps no state
    ''' between calls.
    ''' </summary>
    Shared Function CreateKostenüberwachung(ByVal Con As SqlClient.SqlConnection, ByVal Art As String, ByVal ProjektNr As String, ByVal Bemerkung As String)
        Dim objCmd As New SqlClient.SqlCommand()

        Try
            With objCmd
                .CommandText = "KÜ_CreateKostenüberwachung"
                .CommandType = CommandType.StoredProcedure
                ' Declared sizes cap what is sent: SqlClient cuts string input values to the
                ' parameter size, so a project kind longer than one character or a project number
                ' longer than ten is shortened before it reaches the procedure.
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 2000)
                .Parameters("@ProjArt").Value = Art
                .Parameters("@ProjNr").Value = ProjektNr
                .Parameters("@Bemerkung").Value = Bemerkung
                .Connection = Con

                .ExecuteNonQuery()
            End With
        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Numbering starts at 0 and runs to 5; these values fit the Int16 Kostenart parameters below,
    ''' which are sent as SmallInt.
    ''' </summary>
    Public Enum TypKostenart As Integer
        Kostenart_Lohn = 0
        Kostenart_Material = 1
        Kostenart_ErfolgteZahlung = 2
        Kostenart_Urlaub = 3
        Kostenart_Krankheit = 4
        Kostenart_Sonderleistung = 5
    End Enum

    ''' <summary>
    ''' Wrapper for supplier-invoice bookings; requires Connection and forwards every argument
    ''' unchanged to the overload that takes a connection.
    ''' </summary>
    Function AddBuchungAusKreditoren(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal LieferantNr As Int32, ByVal RechnungNr As String, ByVal RechnungDatum As Date) As Int32
        If objCon Is Nothing Then Throw New Exception("AddBuchungAusKreditoren: Connection wurde nicht festgelegt")

        AddBuchungAusKreditoren = AddBuchungAusKreditoren(objCon, ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, NettoBetrag, BruttoBetrag, Bemerkung, BemerkungIntern, LieferantNr, RechnungNr, RechnungDatum)
    End Function


    ''' <summary>
    ''' Books a supplier invoice line through KÜ_AddBuchungAusKreditoren; this booking carries a
    ''' supplier number, an invoice date and a Kostenart, and allows 20 characters for the invoice
    ''' number, twice the length used for customer invoices.
    ''' </summary>
    Function AddBuchungAusKreditoren(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal LieferantNr As Int32, ByVal RechnungNr As String, ByVal RechnungDatum As Date) As Int32

        ' Builds the parameter list on the first call only. With CommandType StoredProcedure
        ' SqlClient passes parameters by name, and the lookups below also go by name, so the order
        ' of the Add calls does not matter but each name must match the procedure's.
        If objCmdAddKredi Is Nothing Then
            objCmdAddKredi = New SqlClient.SqlCommand()
            With objCmdAddKredi
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@NettoBetrag", SqlDbType.Float)
                .Parameters.Add("@BruttoBetrag", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@LieferantNr", SqlDbType.Int)
                .Parameters.Add("@RechnungNr", SqlDbType.NVarChar, 20)
                .Parameters.Add("@RechnungDatum", SqlDbType.DateTime)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                ' InputOutput lets the procedure write the sequence number of the new entry back
                ' into this parameter, where it can be read after ExecuteNonQuery.
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusKreditoren"
            End With
        End If

        With objCmdAddKredi
            ' Connection is reassigned on every call, so one cached command can serve whichever
            ' connection the caller passes, including a different one from the last call.
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@NettoBetrag").Value = NettoBetrag
            .Parameters("@BruttoBetrag").Value = BruttoBetrag
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@LieferantNr").Value = LieferantNr
            .Parameters("@RechnungNr").Value = RechnungNr
            .Parameters("@RechnungDatum").Value = RechnungDatum
            ' Reset to 0 before each execution so the number the procedure returned on the
            ' previous call of this cached command is not sent back in as input.
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With

    End Function

    ''' <summary>
    ''' Wrapper for customer-invoice bookings; the credit-note flag defaults to False, which keeps
    ''' the sign of the amounts.
    ''' </summary>
    Function AddBuchungAusDebitoren(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal RechnungNr As String, Optional ByVal DebitorIstGutschrift As Boolean = False) As Int32
        If objCon Is Nothing Then Throw New Exception("AddBuchungAusDebitoren: Connection wurde nicht festgelegt")

        AddBuchungAusDebitoren = AddBuchungAusDebitoren(objCon, ProjArt, ProjNr, BuchungsDatum, KostenStelle, NettoBetrag, BruttoBetrag, Bemerkung, BemerkungIntern, RechnungNr, DebitorIstGutschrift)
    End Function

    ''' <summary>
    ''' Books a customer invoice or, with DebitorIstGutschrift, a credit note through
    ''' KÜ_AddBuchungAusDebitoren. CheckDebiKrediZahlungsausgang calls it with the credit flag read
    ''' from the invoice record.
    ''' </summary>
    Function AddBuchungAusDebitoren(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal RechnungNr As String, Optional ByVal DebitorIstGutschrift As Boolean = False) As Int32
        If objCmdAddDebi Is Nothing Then
            objCmdAddDebi = New SqlClient.SqlCommand()
            With objCmdAddDebi
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@NettoBetrag", SqlDbType.Float)
                .Parameters.Add("@BruttoBetrag", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                ' Customer invoice numbers are declared with 10 characters here, against 20 for
                ' supplier invoices; a longer number is cut to this size when sent.
                .Parameters.Add("@RechnungNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusDebitoren"
            End With
        End If

        With objCmdAddDebi
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenstelle").Value = KostenStelle
            ' Credit notes are sent as magnitudes, e.g. net -100.00 and gross -119.00 become
            ' 100.00 and 119.00; for ordinary invoices the values go out with their sign, so a
            ' negative amount stays negative.
            If DebitorIstGutschrift Then
                .Parameters("@NettoBetrag").Value = Math.Abs(NettoBetrag)
                .Parameters("@BruttoBetrag").Value = Math.Abs(BruttoBetrag)
            Else
                .Parameters("@NettoBetrag").Value = NettoBetrag
                .Parameters("@BruttoBetrag").Value = BruttoBetrag
            End If
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@RechnungNr").Value = RechnungNr
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With

    End Function

    ''' <summary>
    ''' Wrapper for customer credit-note bookings; requires Connection and forwards all arguments.
    ''' </summary>
    Function AddBuchungGutschriftAusDebitoren(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal RechnungNr As String) As Int32
        If objCon Is Nothing Then Throw New Exception("AddBuchungGutschriftAusDebitoren: Connection wurde nicht festgelegt")

        AddBuchungGutschriftAusDebitoren = AddBuchungGutschriftAusDebitoren(objCon, ProjArt, ProjNr, BuchungsDatum, KostenStelle, NettoBetrag, BruttoBetrag, Bemerkung, BemerkungIntern, RechnungNr)
    End Function

    ''' <summary>
    ''' Same parameter set as the customer-invoice booking but calls
    ''' KÜ_AddBuchungGutschriftAusDebitoren through its own cached command, and sends both amounts
    ''' through Math.Abs on every call, so -50 and 50 produce the same booking.
    ''' </summary>
    Function AddBuchungGutschriftAusDebitoren(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal RechnungNr As String) As Int32
        If objCmdAddDebiGutschrift Is Nothing Then
            objCmdAddDebiGutschrift = New SqlClient.SqlCommand()
            With objCmdAddDebiGutschrift
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@NettoBetrag", SqlDbType.Float)
                .Parameters.Add("@BruttoBetrag", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@RechnungNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungGutschriftAusDebitoren"
            End With
        End If

        With objCmdAddDebiGutschrift
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@NettoBetrag").Value = Math.Abs(NettoBetrag)
            .Parameters("@BruttoBetrag").Value = Math.Abs(BruttoBetrag)
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@RechnungNr").Value = RechnungNr
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With

    End Function

    ''' <summary>
    ''' Removes a customer-invoice booking through KÜ_DeleteBuchungAusDebitoren; the procedure
    ''' receives the invoice or credit-note number as VarChar of up to 10 characters and no other
    ''' value.
    ''' </summary>
    Shared Sub DeleteBuchungAusDebitoren(ByVal Con As SqlClient.SqlConnection, ByVal Quelle As Integer, ByVal AuftragNr As String, ByVal RechnungGutschriftNr As String)
        Dim objCmdDelete As New SqlClient.SqlCommand()

        With objCmdDelete
            .Connection = Con
            .CommandType = CommandType.StoredProcedure
            .CommandText = "KÜ_DeleteBuchungAusDebitoren"
            .Parameters.Add("@RechnungNr", SqlDbType.VarChar, 10)
            .Parameters("@RechnungNr").Value = RechnungGutschriftNr

            .ExecuteNonQuery()
        End With
    End Sub


    ''' <summary>
    ''' Maps the kind to a numeric source, 1 for "R" and 2 for any other string, and forwards to the
    ''' Integer overload; under Option Compare Text a lowercase "r" also yields 1.
    ''' </summary>
    Shared Sub DeleteBuchungAusDebitoren(ByVal Con As SqlClient.SqlConnection, ByVal Art As String, ByVal AuftragNr As String, ByVal RechnungGutschriftNr As String)
        DeleteBuchungAusDebitoren(Con, IIf(Art = "R", 1, 2), AuftragNr, RechnungGutschriftNr)
    End Sub

    ''' <summary>
    ''' Deletes the bookings of one order through KÜ_DeleteBuchungAusAuftrag, identified by project
    ''' kind and order number; a new command is built per call, so no instance is needed.
    ''' </summary>
    Shared Sub DeleteBuchungAusAuftrag(ByVal Con As SqlClient.SqlConnection, ByVal Art As String, ByVal AuftragNr As String)
        Dim objCmdDelete As New SqlClient.SqlCommand()

        With objCmdDelete
            .Connection = Con
            .CommandType = CommandType.StoredProcedure
            .CommandText = "KÜ_DeleteBuchungAusAuftrag"
            .Parameters.Add("@ProjArt", SqlDbType.VarChar, 1)
            .Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)

            .Parameters("@ProjArt").Value = Art
            .Parameters("@AuftragNr").Value = AuftragNr

            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Wrapper for time-recording bookings; Me.Connection returns objCon, so this is the same
    ''' connection the check above tested.
    ''' </summary>
    Function AddBuchungAusZeiterfassung(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoEinzelpreis As Double, ByVal BruttoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal ZF_SatzID As Int32) As Int32
        If objCon Is Nothing Then Throw New Exception("AddBuchungAusZeiterfassung: Connection wurde nicht festgelegt")

        AddBuchungAusZeiterfassung = AddBuchungAusZeiterfassung(Me.Connection, ProjArt, ProjNr, BuchungsDatum, KostenStelle, NettoEinzelpreis, BruttoEinzelpreis, Menge, Bemerkung, BemerkungIntern, ZF_SatzID)
    End Function

    Function AddBuchungAusZeiterfassung(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoEinzelpreis As Double, ByVal BruttoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal ZF_SatzID As Int32) As Int32
        If objCmdAddZF Is Nothing Then
            objCmdAddZF = New SqlClient.SqlCommand()
            With objCmdAddZF
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@BruttoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@ZF_SatzID", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusZeiterfassung"
            End With
        End If

        With objCmdAddZF
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@BruttoEinzelpreis").Value = BruttoEinzelpreis
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@ZF_SatzID").Value = ZF_SatzID
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()

            ' The value read here is what the procedure put into the output parameter; it is
            ' converted to Int32 on return, so a DBNull left in the parameter would raise a
            ' conversion error instead of returning.
            Return .Parameters("@LfdNr").Value
        End With
    End Function

    'Neu damit Sonderleistung (Urlaub, Krank, Feiertag) gebucht werden kann
    Function AddBuchungAuslöseAusZeiterfassung(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoEinzelpreis As Double, ByVal BruttoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal ZF_SatzID As Int32) As Int32
        ' Wrapper for the Auslöse variant; same arguments and Connection check as
        ' AddBuchungAusZeiterfassung.
        If objCon Is Nothing Then Throw New Exception("AddBuchungAuslöseAusZeiterfassung: Connection wurde nicht festgelegt")

        AddBuchungAuslöseAusZeiterfassung = AddBuchungAuslöseAusZeiterfassung(Me.Connection, ProjArt, ProjNr, BuchungsDatum, KostenStelle, NettoEinzelpreis, BruttoEinzelpreis, Menge, Bemerkung, BemerkungIntern, ZF_SatzID)
    End Function

    ''' <summary>
    ''' Same parameter set as AddBuchungAusZeiterfassung but calls
    ''' KÜ_AddBuchungAuslöseAusZeiterfassung through its own cached command, so the two kinds of
    ''' booking for one time record use separate procedures; DeleteZeiterfassungAuslöseBuchung
    ''' removes these through ZF_Auslöse_OÜ_Link.
    ''' </summary>
    Function AddBuchungAuslöseAusZeiterfassung(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal KostenStelle As String, ByVal NettoEinzelpreis As Double, ByVal BruttoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal ZF_SatzID As Int32) As Int32
        If objCmdAddZFAuslöse Is Nothing Then
            objCmdAddZFAuslöse = New SqlClient.SqlCommand()
            With objCmdAddZFAuslöse
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@BruttoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@ZF_SatzID", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAuslöseAusZeiterfassung"
            End With
        End If

        With objCmdAddZFAuslöse
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@BruttoEinzelpreis").Value = BruttoEinzelpreis
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@ZF_SatzID").Value = ZF_SatzID
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With
    End Function

    ''' <summary>
    ''' Wrapper for purchasing bookings; requires Connection and forwards every argument to the
    ''' overload with a connection.
    ''' </summary>
    Function AddBuchungAusBestellwesen(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                    ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                    ByVal BemerkungIntern As String, ByVal BestellwesenKopfNummer As String, ByVal BestellwesenLfdNr As Int32) As Object

        If objCon Is Nothing Then Throw New Exception("AddBuchungAusBestellwesen: Connection wurde nicht festgelegt")

        AddBuchungAusBestellwesen = AddBuchungAusBestellwesen(objCon, ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, _
                    RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern, BestellwesenKopfNummer, BestellwesenLfdNr)
    End Function

    ''' <summary>
    ''' Books a purchasing line through KÜ_AddBuchungAusBestellwesen with unit price and quantity
    ''' rather than totals; the order header number together with its running line number identifies
    ''' the source line, and RessID and Kostenart go out as Int and SmallInt.
    ''' </summary>
    Function AddBuchungAusBestellwesen(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                    ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                    ByVal BemerkungIntern As String, ByVal BestellwesenKopfNummer As String, ByVal BestellwesenLfdNr As Int32) As Int32

        If objCmdAddBestellwesen Is Nothing Then
            objCmdAddBestellwesen = New SqlClient.SqlCommand()
            With objCmdAddBestellwesen
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@RessID", SqlDbType.Int)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BestellwesenKopfNummer", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BestellwesenLfdNr", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusBestellwesen"
            End With
        End If

        With objCmdAddBestellwesen
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@RessID").Value = RessID
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Menge").Value = Menge
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@BestellwesenKopfNummer").Value = BestellwesenKopfNummer
            .Parameters("@BestellwesenLfdNr").Value = BestellwesenLfdNr
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With
    End Function

    ''' <summary>
    ''' Wrapper for small-parts bookings; requires Connection and forwards all arguments.
    ''' </summary>
    Function AddBuchungAusKleinteile(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                ByVal BemerkungIntern As String, ByVal VorgangNr As String) As Object

        If objCon Is Nothing Then Throw New Exception("AddBuchungAusKleinteile: Connection wurde nicht festgelegt")

        AddBuchungAusKleinteile = AddBuchungAusKleinteile(objCon, ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, _
                    RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern, VorgangNr)
    End Function

    ''' <summary>
    ''' Books a small-parts issue through KÜ_AddBuchungAusKleinteile; same price and quantity fields
    ''' as purchasing, but the source is identified by a single process number of up to 10
    ''' characters.
    ''' </summary>
    Function AddBuchungAusKleinteile(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                ByVal BemerkungIntern As String, ByVal VorgangNr As String) As Int32
        If objCmdAddKleinteile Is Nothing Then
            objCmdAddKleinteile = New SqlClient.SqlCommand()
            With objCmdAddKleinteile
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@RessID", SqlDbType.Int)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@VorgangNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusKleinteile"
            End With
        End If

        With objCmdAddKleinteile
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@RessID").Value = RessID
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Menge").Value = Menge
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@VorgangNr").Value = VorgangNr
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With
    End Function

    ''' <summary>
    ''' Wrapper for customer-service bookings; unlike the other wrappers it takes no project kind,
    ''' only the project number.
    ''' </summary>
    Function AddBuchungAusKundendienst(ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                    ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                    ByVal BemerkungIntern As String, ByVal AdrGruppe As Byte, ByVal AdrNummer As Int32, ByVal Ausstattung As Int32) As Object
        If objCon Is Nothing Then Throw New Exception("AddBuchungAusKundendienst: Connection wurde nicht festgelegt")

        AddBuchungAusKundendienst = AddBuchungAusKundendienst(objCon, ProjNr, BuchungsDatum, Kostenart, KostenStelle, _
                    RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern, AdrGruppe, AdrNummer, Ausstattung)
    End Function

    ''' <summary>
    ''' Books a customer-service cost through KÜ_AddBuchungAusKundendienst and then links the new
    ''' entry to the equipment item and the customer address through AddAusstattungLink. No project
    ''' kind is sent; booking and link are two separate procedure calls on the same connection.
    ''' </summary>
    Function AddBuchungAusKundendienst(ByVal Con As SqlClient.SqlConnection, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, _
                ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, _
                ByVal BemerkungIntern As String, ByVal AdrGruppe As Byte, ByVal AdrNummer As Int32, ByVal Ausstattung As Int32) As Int32
        If objCmdAddAusstattung Is Nothing Then
            objCmdAddAusstattung = New SqlClient.SqlCommand()
            With objCmdAddAusstattung
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@RessID", SqlDbType.Int)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                ' AdrGruppe goes out as TinyInt here, matching its Byte type; the link command
                ' declares it as SmallInt, which holds every Byte value, so the same number
                ' reaches both procedures.
                .Parameters.Add("@AdrGruppe", SqlDbType.TinyInt)
                .Parameters.Add("@AdrNummer", SqlDbType.Int)
                .Parameters.Add("@AusstattungNr", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusKundendienst"
            End With
        End If

        With objCmdAddAusstattung
            .Connection = Con
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@RessID").Value = RessID
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Menge").Value = Menge
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@AdrGruppe").Value = AdrGruppe
            .Parameters("@AdrNummer").Value = AdrNummer
            .Parameters("@AusstattungNr").Value = Ausstattung
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()

            ' Bisher ist noch keine LfdNr auf der Kostenart zugeordnet
            ' Das muss noch durchgeführt werden, damit die Verknüpfung zur Ausstattung
            ' gemacht werden kann

            Dim KaLfdNr As Int32 = .Parameters("@LfdNr").Value
            ' Passes the sequence number read back from @LfdNr, together with the equipment and
            ' address keys, so the link row points at the entry just created; if @LfdNr came back
            ' as DBNull the assignment to KaLfdNr fails first and no link call is made.
            AddAusstattungLink(Con, Ausstattung, KaLfdNr, AdrGruppe, AdrNummer)
        End With
    End Function

    ''' <summary>
    ''' Writes the link between an equipment number and a cost entry, with the customer's address
    ''' group and number, through KÜ_AddKundendienstLink, using a command cached on first use like
    ''' the booking commands.
    ''' </summary>
    Sub AddAusstattungLink(ByVal Con As SqlClient.SqlConnection, ByVal AusstattungNr As Int32, ByVal LfdNr As Int32, ByVal AdrGruppe As Byte, ByVal AdrNummer As Int32)
        If objCmdAddAusstattungLink Is Nothing Then
            objCmdAddAusstattungLink = New SqlClient.SqlCommand()
            With objCmdAddAusstattungLink
                .Parameters.Add("@AusstattungNr", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters.Add("@AdrGruppe", SqlDbType.SmallInt)
                .Parameters.Add("@AdrNummer", SqlDbType.Int)
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddKundendienstLink"
            End With
        End If

        With objCmdAddAusstattungLink
            .Connection = Con
            .Parameters("@AusstattungNr").Value = AusstattungNr
            .Parameters("@AdrGruppe").Value = AdrGruppe
            .Parameters("@AdrNummer").Value = AdrNummer
            .Parameters("@LfdNr").Value = LfdNr

            ' Any exception from the link procedure is caught and discarded, so the booking
            ' written before this call stays in place whether or not the link is stored, and the
            ' caller sees no error.
            Try
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End With
    End Sub

    ' Link mit Kopfnummer zur Ausstattung
    ' somit ist bei einer Reparatur die Reparaturhistorie sichtbar
    Sub AddAusstattungLink(ByVal Con As SqlClient.SqlConnection, ByVal AusstattungNr As Int32, ByVal LfdNr As Int32)
        ' Uses its own cached command for KÜ_AddKundendienstLink2, which takes only the equipment
        ' number and the entry's sequence number; as in the other overload, exceptions from the
        ' procedure are caught and discarded.
        If objCmdAddAusstattungLink2 Is Nothing Then
            objCmdAddAusstattungLink2 = New SqlClient.SqlCommand()
            With objCmdAddAusstattungLink2
                .Parameters.Add("@AusstattungNr", SqlDbType.Int)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddKundendienstLink2"
            End With
        End If

        With objCmdAddAusstattungLink2
            .Connection = Con
            .Parameters("@AusstattungNr").Value = AusstattungNr
            .Parameters("@LfdNr").Value = LfdNr

            Try
                .ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End With
    End Sub

    ''' <summary>
    ''' Wrapper for general bookings; requires Connection and forwards to the overload with a
    ''' connection and resource ID.
    ''' </summary>
    Function AddBuchung(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String) As Int32
        If objCon Is Nothing Then Throw New Exception("AddBuchung: Connection wurde nicht festgelegt")
        AddBuchung = AddBuchung(objCon, ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern)
    End Function

    ''' <summary>
    ''' General booking through KÜ_AddBuchung with resource ID, net unit price and quantity; the
    ''' parameter set is declared on the first call that finds objCmdAdd empty.
    ''' </summary>
    Function AddBuchung(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, ByVal KostenStelle As String, ByVal RessID As Int32, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String) As Int32
        If objCmdAdd Is Nothing Then
            objCmdAdd = New SqlClient.SqlCommand()
            With objCmdAdd
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@RessID", SqlDbType.Int)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchung"
            End With
        End If

        With objCmdAdd
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@RessID").Value = RessID
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Menge").Value = Menge
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With
    End Function

    ''' <summary>
    ''' Stock overload: sends an article ID, a four-character HKZ and an order number of up to 30
    ''' characters to KÜ_AddBuchungAusLager, declaring these parameters into objCmdAdd when that
    ''' field is still Nothing.
    ''' </summary>
    Function AddBuchung(ByVal Con As SqlClient.SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, ByVal Kostenart As Int16, ByVal KostenStelle As String, ByVal ArtikelID As Int32, ByVal HKZ As String, ByVal BestellNr As String, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, ByVal Bemerkung As String, ByVal BemerkungIntern As String) As Int32
        If objCmdAdd Is Nothing Then
            objCmdAdd = New SqlClient.SqlCommand()
            With objCmdAdd
                .Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
                .Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
                .Parameters.Add("@ArtikelID", SqlDbType.Int)
                .Parameters.Add("@HKZ", SqlDbType.NVarChar, 4)
                .Parameters.Add("@BestellNr", SqlDbType.NVarChar, 30)
                .Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 4000)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                .Parameters("@LfdNr").Direction = ParameterDirection.InputOutput
                .CommandType = CommandType.StoredProcedure
                .CommandText = "KÜ_AddBuchungAusLager"
            End With
        End If

        With objCmdAdd
            .Connection = Con
            .Parameters("@ProjArt").Value = ProjArt
            .Parameters("@ProjNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Kostenstelle").Value = KostenStelle
            .Parameters("@ArtikelID").Value = ArtikelID
            .Parameters("@HKZ").Value = HKZ
            .Parameters("@BestellNr").Value = BestellNr
            .Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Menge").Value = Menge
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@LfdNr").Value = 0

            .ExecuteNonQuery()
        End With

    End Function

#End Region

#Region "Methodes locl"

    ''' <summary>
    ''' Supplier payment: source 1 selects the supplier split table and restricts the rows to the
    ''' given supplier number.
    ''' </summary>
    Shared Sub CheckKreditorenZahlungsausgang(ByVal Con As SqlClient.SqlConnection, ByVal LieferantNr As Int32, ByVal RechnungNr As String, ByVal NettoZahlbetrag As Double, ByVal BruttoZahlbetrag As Double)
        CheckDebiKrediZahlungsausgang(Con, LieferantNr, RechnungNr, NettoZahlbetrag, BruttoZahlbetrag, 1)
    End Sub

    ''' <summary>
    ''' Customer receipt: source 2 with supplier number 0, which is never read because no supplier
    ''' filter is built for this source.
    ''' </summary>
    Shared Sub CheckDebitorenZahlungseingang(ByVal Con As SqlClient.SqlConnection, ByVal RechnungNr As String, ByVal NettoZahlbetrag As Double, ByVal BruttoZahlbetrag As Double)
        CheckDebiKrediZahlungsausgang(Con, 0, RechnungNr, NettoZahlbetrag, BruttoZahlbetrag, 2)
    End Sub

    ''' <summary>
    ''' Spreads a payment over the split rows already stored for one invoice, updating the split
    ''' table and the matching Projekt_Kostenstellen rows. For a customer invoice without split rows
    ''' it may instead book the payment as a new entry, depending on switches in Vorgaben.
    ''' </summary>
    Private Shared Sub CheckDebiKrediZahlungsausgang(ByVal Con As SqlClient.SqlConnection, ByVal LieferantNr As Int32, ByVal RechnungNr As String, ByVal NettoZahlbetrag As Double, ByVal BruttoZahlbetrag As Double, ByVal Herkunft As Int16)
        Dim ds As DataSet, dtr As DataRow
        Dim Zaehler As Int32, AnzahlBuchungen As Int32
        Dim gesamtNetto As Double, Restbetrag As Double
        Dim Projekt As String, ArtProj As String, Splitt As Int32
        Dim strNachkalk, strLfdNr, strLiefNummer, strBetrag As String

        ' Choose counts from 1: source 1 gives KST_LfdNr, the sequence column of the supplier
        ' split table, source 2 gives LfdNr for the customer table, and any other value gives
        ' Nothing.
        strLfdNr = Choose(Herkunft, "KST_LfdNr", "LfdNr")

        ' From here every runtime error jumps to EndCheck, which shows the message and resumes at
        ' the statement after the one that failed, so the method carries on with whatever values
        ' it had at that point.
        On Error GoTo EndCheck
        ' Supplier payments write column Betrag and must match the supplier as well as the invoice
        ' number; customer payments write BruttoBetrag and match on invoice number only.
        If Herkunft = 1 Then
            strNachkalk = "Auftrag_Kreditoren_SplittNachkalk"
            strLiefNummer = "LiefNummer=" & LieferantNr & " AND "
            strBetrag = "Betrag"
        Else
            strNachkalk = "Auftrag_Debitoren_SplittNachkalk"
            strLiefNummer = ""
            strBetrag = "BruttoBetrag"
        End If

        ' Summe der Kostenüberwachungsbuchung
        ds = SqlConnect.OpenDataset("SELECT SUM(NettoBetrag) AS SumNetto, Sum(" & strBetrag & ") AS SumBrutto, COUNT(" & strBetrag & ") AS AnzahlBuchungen " & _
                    "FROM " & strNachkalk & " " & _
                    "WHERE " & strLiefNummer & "RechNr='" & Replace(RechnungNr, "'", "''") & "'")
        ' The aggregate query yields one row; split rows are redistributed only when it counts at
        ' least one booking, otherwise control goes to the automatic customer booking below. COUNT
        ' skips rows whose amount column is NULL.
        If ds.Tables(0).Rows.Count > 0 AndAlso ds.Tables(0).Rows(0)("AnzahlBuchungen") > 0 Then
            ' SUM is NULL when every net amount is NULL; that is treated as 0 and leads to the
            ' even split inside the loop.
            If IsDBNull(ds.Tables(0).Rows(0)("SumNetto")) Then
                gesamtNetto = 0
            Else
                gesamtNetto = ds.Tables(0).Rows(0)("SumNetto")
            End If
            AnzahlBuchungen = ds.Tables(0).Rows(0)("AnzahlBuchungen")
            ' Restbetrag holds the part of the net payment not yet handed out; the last row
            ' receives it, so the unit prices written to Projekt_Kostenstellen add up to
            ' NettoZahlbetrag exactly.
            Restbetrag = NettoZahlbetrag
            ' Rows come back ordered by NettoBetrag ascending, so the row with the largest old net
            ' amount is processed last and absorbs the remainder.
            ds = SqlConnect.OpenDataset(Con, "SELECT * FROM " & strNachkalk & " " & _
                          "WHERE " & strLiefNummer & "RechNr='" & Replace(RechnungNr, "'", "''") & _
                          "' ORDER BY NettoBetrag")
            ' Both update commands are built once before the loop and only their key and amount
            ' values change per row; cmdUpdateK reuses the connection assigned to cmdUpdate.
            Dim cmdUpdate As New SqlClient.SqlCommand(), cmdUpdateK As New SqlClient.SqlCommand()
            With cmdUpdate
                ' A split row is identified by invoice number, project kind, project number and
                ' the sequence column chosen by Choose, plus the supplier for supplier payments.
                .CommandText = "UPDATE " & strNachkalk & " SET " & strBetrag & "=@Betrag,NettoBetrag=@NettoBetrag WHERE " & strLiefNummer & "RechNr=@RechNr" & _
                                " AND Art=@Art AND ProjektNr=@ProjektNr AND " & strLfdNr & "=@LfdNr"
                .Connection = Con
                .Parameters.Add("@Betrag", SqlDbType.Float)
                .Parameters.Add("@NettoBetrag", SqlDbType.Float)
                .Parameters.Add("@Art", SqlDbType.VarChar, 1)
                .Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
                ' A Nothing invoice number is sent as an empty string; the number is fixed for all
                ' rows, so it is set once here.
                .Parameters.AddWithValue("@RechNr", If(RechnungNr, ""))
            End With
            With cmdUpdateK
                .CommandText = "UPDATE Projekt_Kostenstellen SET Einzelpreis=@Einzelpreis WHERE Art=@Art AND ProjektNr=@ProjektNr AND LfdNr=@LfdNr"
                .Connection = cmdUpdate.Connection
                .Parameters.Add("@Einzelpreis", SqlDbType.Float)
                .Parameters.Add("@Art", SqlDbType.VarChar, 1)
                .Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
            End With
            For Zaehler = 0 To ds.Tables(0).Rows.Count - 1
                dtr = ds.Tables(0).Rows(Zaehler)
                ' Each row gets a share proportional to its old net amount: a payment of net 100,
                ' gross 119 over rows with net 30 and 70 (gesamtNetto 100) gives 30 net and 35.7
                ' gross to the first row and 70 and 83.3 to the second, each passed through
                ' SetNachkomma with 2.
                If gesamtNetto <> 0 Then
                    cmdUpdate.Parameters("@Betrag").Value = UtilDouble.SetNachkomma(BruttoZahlbetrag * dtr("NettoBetrag") / gesamtNetto, 2)
                    cmdUpdate.Parameters("@NettoBetrag").Value = UtilDouble.SetNachkomma(NettoZahlbetrag * dtr("NettoBetrag") / gesamtNetto, 2)
                Else
                    ' With gesamtNetto 0 the payment is divided evenly by the booking count, e.g.
                    ' net 90 over 3 bookings gives 30 per row.
                    cmdUpdate.Parameters("@Betrag").Value = UtilDouble.SetNachkomma(BruttoZahlbetrag / AnzahlBuchungen, 2)
                    cmdUpdate.Parameters("@NettoBetrag").Value = UtilDouble.SetNachkomma(NettoZahlbetrag / AnzahlBuchungen, 2)
                End If

                ' Keys come from the dataset loaded before the loop, so the amount updates do not
                ' change which rows are visited or their order.
                ArtProj = dtr("Art")
                Projekt = dtr("ProjektNr")
                Splitt = dtr(strLfdNr)
                cmdUpdate.Parameters("@Art").Value = ArtProj
                cmdUpdate.Parameters("@ProjektNr").Value = Projekt
                cmdUpdate.Parameters("@LfdNr").Value = Splitt
                cmdUpdate.ExecuteNonQuery()

                ' The Projekt_Kostenstellen entry belonging to a split row shares its project
                ' kind, project number and sequence number.
                cmdUpdateK.Parameters("@Art").Value = ArtProj
                cmdUpdateK.Parameters("@ProjektNr").Value = Projekt
                cmdUpdateK.Parameters("@LfdNr").Value = Splitt
                ' The last row's unit price is the remainder, not its own share: for net 100 over
                ' three equal rows each share is 100/3, and whatever the first two prices add up
                ' to after SetNachkomma, the last gets 100 minus that sum, so the three total 100.
                If Zaehler = ds.Tables(0).Rows.Count - 1 Then
                    cmdUpdateK.Parameters("@Einzelpreis").Value = Restbetrag
                Else
                    cmdUpdateK.Parameters("@Einzelpreis").Value = cmdUpdate.Parameters("@NettoBetrag").Value
                End If
                cmdUpdateK.ExecuteNonQuery()

                ' Subtracted after both updates, so this pass's share is removed before the next
                ' row; after the last row the value is no longer used.
                Restbetrag -= cmdUpdate.Parameters("@NettoBetrag").Value
            Next
        Else
            ' Debitoren
            If Herkunft = 2 Then
                ' Created here because this method is Shared; only the overload with an explicit
                ' connection is called on it, so its Connection property can stay unset, and it
                ' builds its own cached commands.
                Dim oBu As New Quatero.Kostenueberwachung.Datenzugriff.KostenüberwachungAufrufStoredProcs

                Dim ds_Debi As DataSet
                ' Automatic booking of customer payments runs only when this Vorgaben row exists
                ' and its Wert is numerically non-zero; Val turns text that does not start with a
                ' number into 0, which leaves it off.
                ds_Debi = SqlConnect.OpenDataset(Con, "SELECT * FROM Vorgaben WHERE FeldName='DebitorZahlungAutomatischInOÜ'")
                If ds_Debi.Tables(0).Rows.Count > 0 Then
                    If Not Val(ds_Debi.Tables(0).Rows(0)("Wert")) = 0 Then
                        ' Loads remarks, order number, payment date, source, cost centre and
                        ' credit flag of the invoice by joining the view to the invoice table on
                        ' RechNr; without a match nothing is booked.
                        ds_Debi = SqlConnect.OpenDataset(Con, "SELECT DebiVerw_Rechnungen.ExtBemerkung, DebiVerw_Rechnungen.IntBemerkung, DebiVerwView.RechNr, DebiVerwView.VorgNr, DebiVerwView.Zahldatum,DebiVerwView.RechnungVon, DebiVerwView.Kostenstelle, DebiVerwView.IstGutschrift FROM DebiVerwView INNER JOIN DebiVerw_Rechnungen ON DebiVerwView.RechNr = DebiVerw_Rechnungen.RechNr WHERE DebiVerw_Rechnungen.Rechnr = '" & Replace(RechnungNr, "'", "''") & "'")
                        If ds_Debi.Tables(0).Rows.Count > 0 Then
                            'Regie
                            If ds_Debi.Tables(0).Rows(0).Item("RechnungVon") = 0 Then
                                Dim ds_RegieBucht As DataSet
                                ' RechnungVon 0 is the Regie case: it books with project kind "R"
                                ' and needs its own Vorgaben switch to be non-zero.
                                ds_RegieBucht = SqlConnect.OpenDataset(Con, "SELECT * FROM Vorgaben WHERE FeldName='OÜ_Regie_RechDruckBuchen'")
                                If ds_RegieBucht.Tables(0).Rows.Count > 0 Then
                                    If Not Val(ds_RegieBucht.Tables(0).Rows(0)("Wert")) = 0 Then
                                        With ds_Debi.Tables(0).Rows(0)
                                            Dim BuchungKstNr = .Item("Kostenstelle").ToString
                                            ' Without a cost centre nothing is booked and the user
                                            ' gets a message box instead; ToString turns a DBNull
                                            ' cost centre into an empty string, so it lands here
                                            ' too.
                                            If BuchungKstNr = "" Then
                                                MsgBox("Buchung in die Kostenüberwachung ohne Kostenstelle nicht möglich")
                                            Else
                                                ' Books the payment date as booking date and the
                                                ' order number as project number; the remark starts
                                                ' with "GS Nr.: " for credit notes or "Rech.Nr.: "
                                                ' otherwise, and the credit flag also makes the
                                                ' amounts absolute.
                                                oBu.AddBuchungAusDebitoren(Con, "R", .Item("VorgNr"), .Item("Zahldatum"), BuchungKstNr, _
                                                             NettoZahlbetrag, BruttoZahlbetrag, _
                                                                 IIf(.Item("IstGutschrift"), "GS Nr.: ", "Rech.Nr.: ") & RechnungNr, "", RechnungNr, .Item("IstGutschrift"))
                                            End If
                                        End With
                                    End If
                                End If
                                'Auftrag
                            ElseIf ds_Debi.Tables(0).Rows(0).Item("RechnungVon") = 1 Then
                                Dim ds_AufBucht As DataSet
                                ' RechnungVon 1 is the order case: project kind "P" under the
                                ' OÜ_Auftrag_RechDruckBuchen switch; any other RechnungVon value
                                ' books nothing.
                                ds_AufBucht = SqlConnect.OpenDataset("SELECT * FROM Vorgaben WHERE FeldName='OÜ_Auftrag_RechDruckBuchen'")
                                If ds_AufBucht.Tables(0).Rows.Count > 0 Then
                                    If Not Val(ds_AufBucht.Tables(0).Rows(0)("Wert")) = 0 Then
                                        With ds_Debi.Tables(0).Rows(0)
                                            Dim BuchungKstNr = .Item("Kostenstelle").ToString
                                            If BuchungKstNr = "" Then
                                                MsgBox("Buchung in die Kostenüberwachung ohne Kostenstelle nicht möglich")
                                            Else
                                                oBu.AddBuchungAusDebitoren(Con, "P", .Item("VorgNr"), .Item("Zahldatum"), BuchungKstNr, _
                                                             NettoZahlbetrag, BruttoZahlbetrag, _
                                                                 IIf(.Item("IstGutschrift"), "GS Nr.: ", "Rech.Nr.: ") & RechnungNr, "", RechnungNr, .Item("IstGutschrift"))
                                            End If
                                        End With
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Normal exit, so execution does not fall into the error handler below.
        Exit Sub
EndCheck:
        ' Shows the error text; Resume Next then continues with the statement after the one that
        ' failed.
        MsgBox(Err.Description)
        Resume Next
        Resume
    End Sub


#End Region

    ''' <summary>
    ''' Deletes the Projekt_Kostenstellen entries tied to a customer invoice through
    ''' Auftrag_Debitoren_SplittNachKalk, matching project kind, project number and LfdNr; the split
    ''' rows themselves are not deleted by this statement.
    ''' </summary>
    Shared Sub DeleteDebitorenLink(ByVal Con As SqlClient.SqlConnection, ByVal RechnungNr As String)
        Dim objCmd As New SqlClient.SqlCommand()
        With objCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Projekt_Kostenstellen WHERE EXISTS(SELECT RechNr FROM Auftrag_Debitoren_SplittNachKalk " & _
                    "WHERE RechNr=@RechNr AND Projekt_Kostenstellen.Art=Auftrag_Debitoren_SplittNachKalk.Art AND " & _
                    "Projekt_Kostenstellen.ProjektNr=Auftrag_Debitoren_SplittNachKalk.ProjektNR AND Projekt_Kostenstellen.LfdNr=" & _
                    "Auftrag_Debitoren_SplittNachKalk.LfdNr)"
            .Parameters.AddWithValue("@RechNr", If(RechnungNr, ""))

            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Supplier counterpart: joins the split table on KST_LfdNr and also filters by supplier
    ''' number, so equal invoice numbers from different suppliers remove only the given supplier's
    ''' entries.
    ''' </summary>
    Shared Sub DeleteKreditorenLink(ByVal Con As SqlClient.SqlConnection, ByVal RechnungNr As String, ByVal LiefNr As Int64)
        Dim objCmd As New SqlClient.SqlCommand()
        With objCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Projekt_Kostenstellen WHERE EXISTS(SELECT RechNr FROM Auftrag_Kreditoren_SplittNachKalk " & _
                    "WHERE RechNr=@RechNr AND Auftrag_Kreditoren_SplittNachKalk.LiefNummer=" & LiefNr & " AND Projekt_Kostenstellen.Art=Auftrag_Kreditoren_SplittNachKalk.Art AND " & _
                    "Projekt_Kostenstellen.ProjektNr=Auftrag_Kreditoren_SplittNachKalk.ProjektNr AND Projekt_Kostenstellen.LfdNr=" & _
                    "Auftrag_Kreditoren_SplittNachKalk.KST_LfdNr)"
            .Parameters.AddWithValue("@RechNr", If(RechnungNr, ""))
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the cost entries tied to a record ID through Projekt_KST_AusstattungVerknüpfung; the
    ''' link rows are left in place by this statement.
    ''' </summary>
    Shared Sub DeleteAusstattungsBuchung(ByVal Con As SqlClient.SqlConnection, ByVal ZF_SatzID As Int64)
        Dim objCmd As New SqlClient.SqlCommand()
        With objCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Projekt_Kostenstellen WHERE EXISTS(SELECT SatzID FROM Projekt_KST_AusstattungVerknüpfung " & _
                    "WHERE SatzID=" & ZF_SatzID & " AND Projekt_Kostenstellen.Art=Projekt_KST_AusstattungVerknüpfung.Art AND " & _
                    "Projekt_Kostenstellen.ProjektNr=Projekt_KST_AusstattungVerknüpfung.ProjektNr AND Projekt_Kostenstellen.LfdNr=" & _
                    "Projekt_KST_AusstattungVerknüpfung.LfdNr)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the entries a time record produced, found through ZF_OÜ_Link by SatzID; counterpart
    ''' to AddBuchungAusZeiterfassung, leaving the link rows untouched.
    ''' </summary>
    Shared Sub DeleteZeiterfassungsBuchung(ByVal Con As SqlClient.SqlConnection, ByVal ZF_SatzID As Int64)
        Dim objCmd As New SqlClient.SqlCommand()
        With objCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Projekt_Kostenstellen WHERE EXISTS(SELECT SatzID FROM ZF_OÜ_Link " & _
                    "WHERE SatzID=" & ZF_SatzID & " AND Projekt_Kostenstellen.Art=ZF_OÜ_Link.Art AND " & _
                    "Projekt_Kostenstellen.ProjektNr=ZF_OÜ_Link.ProjektNr AND Projekt_Kostenstellen.LfdNr=" & _
                    "ZF_OÜ_Link.LfdNr)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Same as DeleteZeiterfassungsBuchung but for Auslöse bookings, found through
    ''' ZF_Auslöse_OÜ_Link; entries booked through the normal link table are not affected.
    ''' </summary>
    Shared Sub DeleteZeiterfassungAuslöseBuchung(ByVal Con As SqlClient.SqlConnection, ByVal ZF_SatzID As Int64)
        Dim objCmd As New SqlClient.SqlCommand()
        With objCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Projekt_Kostenstellen WHERE EXISTS(SELECT SatzID FROM ZF_Auslöse_OÜ_Link " & _
                    "WHERE SatzID=" & ZF_SatzID & " AND Projekt_Kostenstellen.Art=ZF_Auslöse_OÜ_Link.Art AND " & _
                    "Projekt_Kostenstellen.ProjektNr=ZF_Auslöse_OÜ_Link.ProjektNr AND Projekt_Kostenstellen.LfdNr=" & _
                    "ZF_Auslöse_OÜ_Link.LfdNr)"
            .ExecuteNonQuery()
        End With
    End Sub


End Class
