' Provides cost-monitoring data access on SQL Server: it resolves an equipment number to its
' address by walking the KD_Baum tree, writes cost bookings to Projekt_Kostenstellen, deletes
' them, and spreads a supplier payment over the split rows of a creditor invoice. A new booking
' takes two steps, run by AddSatz: a stored procedure hands out the next running number, then an
' UPDATE fills in the row's fields. An optional KostenüberwachungBuchungslink decides whether an
' existing booking is rewritten instead, and it is told the final key afterwards. The three
' command fields are shared per instance, built on first use and bound to the connection passed on
' that call.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets


Public Class KostenüberwachungDatenzugriff

    ''' <summary>
    ''' Cached commands, created on first use. After that they keep the connection from the call
    ''' that built them, even when a later call passes a different one.
    ''' </summary>
    Private objCmdAddSatz As SqlCommand
    Private objCmdUpdateSatz As SqlCommand
    Private objCmdDeleteSatz As SqlCommand

    ''' <summary>
    ''' Values of the Typ column in KD_Baum. Adresse marks the tree node whose ObjektID is an
    ''' address number. Beschreibung is the type under which an equipment number (AnlageID) is
    ''' registered.
    ''' </summary>
    Private Const ObjectTyp_Adresse As Integer = 1
    Private Const ObjectTyp_Beschreibung As Integer = 2
    Private Const ObjectTyp_Meßwerte As Integer = 3
    Private Const ObjectTyp_Fälligkeiten As Integer = 4
    Private Const ObjectTyp_Vertrag As Integer = 5
    Private Const ObjectTyp_Positionen As Integer = 6
    Private Const ObjectTyp_Hyperlinks As Integer = 7
    Private Const ObjectTyp_Checkliste As Integer = 8
    Private Const ObjectTyp_Bilder As Integer = 9
    Private Const ObjectTyp_individuelleCheckliste As Integer = 10

    ''' <summary>
    ''' Ermittelt die zugehörige Adressnummer zur übergebenen Baum_ID
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="BaumID">Baum_ID, zu der die Adressnummer ermittelt werden soll</param>
    ''' <param name="AdrNr">ermittelte Adressnummer</param>
    Private Shared Sub kd_sql_GetAdresseFromBaumID_sql(ByVal Con As SqlClient.SqlConnection, ByVal BaumID As Integer, ByRef AdrNr As Integer)
        Dim objData As DataSet
        Dim selectBaumID As Integer
        Dim objRow As DataRow

        ' Walks from the given node up through ParentID until it reaches a node of type Adresse;
        ' that node's ObjektID is the result. Example: node 40 has Typ 2 and ParentID 12, and node
        ' 12 has Typ 1 and ObjektID 7, so AdrNr becomes 7.
        selectBaumID = BaumID
        Do
            objData = KostenüberwachungDatenzugriff.OpenDataset("SELECT ParentID, Typ, ObjektID FROM KD_Baum WHERE BaumID=" & selectBaumID, Con)
            If objData.Tables(0).Rows.Count > 0 Then
                objRow = objData.Tables(0).Rows(0)
                ' The starting node itself counts, so a BaumID that already points at an address
                ' node ends the loop at once.
                If objRow.Item("Typ") = ObjectTyp_Adresse Then
                    Exit Do
                End If
            Else
                ' keinen definierten Baumzweig zugeordnet, z.B. Anlage ohne Kopplung an Ausstattung im KD-Baum
                AdrNr = 0
                Exit Sub
            End If
            ' Reached only for a non-address node, so objRow is always set when the loop later
            ' exits to the ObjektID line.
            selectBaumID = CInt(objRow.Item("ParentID"))
        Loop
        AdrNr = CInt(objRow.Item("ObjektID"))

    End Sub

    ''' <summary>
    ''' Liefert die zugehörige BaumID zur übergebenen Objektidentifikation
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="Typ">Objekttyp, zu dem die BaumID ermittelt werden soll</param>
    ''' <param name="ObjektID">Objektidentifikation, zu dem die BaumID ermittelt werden soll</param>
    ''' <returns>ermittelte BaumID</returns>
    Private Shared Function kd_sql_GetBaumIDFromObjektID(ByVal Con As SqlClient.SqlConnection, ByVal Typ As Integer, ByVal ObjektID As Integer) As Integer
        Dim objData As DataSet
        Dim objRow As DataRow

        ' The numbers are concatenated into the SQL text. If several nodes match, the first
        ' returned row wins, and 0 means no match.
        objData = KostenüberwachungDatenzugriff.OpenDataset("SELECT BaumID FROM KD_Baum WHERE Typ=" & Typ & " AND ObjektID=" & ObjektID, Con)
        If objData.Tables(0).Rows.Count > 0 Then
            objRow = objData.Tables(0).Rows(0)
            Return CInt(objRow.Item("BaumID"))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Ermittelt die zugehörige Adressnummer zur übergebenen Ausstattungsnummer
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="AnlageID">Ausstattungsnummer, zu der die ermittelt werden soll</param>
    ''' <returns>ermittelte Adressnummer</returns>
    Private Shared Function kd_sql_GetAdrNrFromAnlageID(ByVal Con As SqlClient.SqlConnection, ByVal AnlageID As Integer) As Integer
        Dim iBaumID As Integer
        Dim iAdrNr As Integer

        ' Equipment is looked up as a Beschreibung node. A result of 0 skips the tree walk,
        ' because the Integer condition below is False only for 0.
        iBaumID = kd_sql_GetBaumIDFromObjektID(Con, ObjectTyp_Beschreibung, AnlageID)
        If iBaumID Then
            kd_sql_GetAdresseFromBaumID_sql(Con, iBaumID, iAdrNr)
            Return iAdrNr
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Liefert die zugehörige Adressnummer zur Ausstattungsnummer
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="AusstattungNr">Ausstattungsnummer, zu der ermittelt werden soll</param>
    Public Shared Function KÜ_GetAdrNummerFromAusstattung(ByVal Con As SqlConnection, ByVal AusstattungNr As Integer) As Integer
        ' Public entry point. It passes the call straight to the private lookup, so 0 means either
        ' the equipment has no tree node or no address node was found above it.
        KÜ_GetAdrNummerFromAusstattung = kd_sql_GetAdrNrFromAnlageID(Con, AusstattungNr)
    End Function

    ''' <summary>
    ''' Fügt eine neue Kostenartposition von den Debitoren kommend ein
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="ProjArt">auflösendes Projekt "P" oder Rahmenauftrag "R"</param>
    ''' <param name="ProjNr">auflösendes Projekt oder Rahmenauftrag</param>
    ''' <param name="BuchungsDatum">Buchungsdatum</param>
    ''' <param name="KostenStelle">Kostenstelle</param>
    ''' <param name="NettoBetrag">Nettobetrag</param>
    ''' <param name="BruttoBetrag">Bruttobetrag</param>
    ''' <param name="Bemerkung">Bemerkung -> beorderte Leistung / Position</param>
    ''' <param name="BemerkungIntern">Bemerkung intern -> KEB für Ihre Bemerkung</param>
    ''' <param name="RechnungNr">Rechnungsnummer -> Debitor</param>
    ''' <returns>Fehlercode (1 = Projektnummer fehlt / 2 = Kostenstelle fehlt)</returns>
    Public Function KÜ_AddBuchungAusDebitoren(ByVal Con As SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, _
                                                   ByVal KostenStelle As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, _
                                                   ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal RechnungNr As String) As Integer

        ' A debtor booking is always an Abschlagszahlung with RessID 0 and quantity 1, and the net
        ' amount is the unit price. The debtor link carries the invoice number and both amounts,
        ' and it decides whether an earlier booking for that invoice is updated instead.
        AddSatz(ProjArt, ProjNr, BuchungsDatum, TypKostenart.Abschlagszahlung, KostenStelle, 0, NettoBetrag, 1, Bemerkung, BemerkungIntern, Con, New KÜ_DebitorenLink(Con, RechnungNr, NettoBetrag, BruttoBetrag, Bemerkung))

    End Function

    ''' <summary>
    ''' Fügt eine neue Kostenartposition vom Bestellwesen kommend ein
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="ProjArt">auflösendes Projekt "P" oder Rahmenauftrag "R"</param>
    ''' <param name="ProjNr">auflösendes Projekt oder Rahmenauftrag</param>
    ''' <param name="BuchungsDatum">Buchungsdatum</param>
    ''' <param name="Kostenart">Kostenart</param>
    ''' <param name="KostenStelle">Kostenstelle</param>
    ''' <param name="RessID">dem Projekt zugeordnete Ressourcen-ID</param>
    ''' <param name="NettoEinzelpreis">Nettoeinzelpreis</param>
    ''' <param name="Menge">Menge (kann auch mit Minusvorzeichen angegeben werden)</param>
    ''' <param name="Bemerkung">Position / Bemerkung (muss im Sachverhalt ersichtlich kommen)</param>
    ''' <param name="BemerkungIntern">interne Bemerkung</param>
    ''' <param name="BestellwesenKopfNummer">Bestellwesen-Nummer</param>
    ''' <param name="BestellwesenLfdNr">Bestellwesen-Laufende-Nummer</param>
    ''' <returns>Fehlercode (1 = Projektnummer fehlt / 2 = Kostenstelle fehlt)</returns>
    Public Function KÜ_AddBuchungAusBestellwesen(ByVal Con As SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, _
                                                   ByVal Kostenart As TypKostenart, ByVal KostenStelle As String, _
                                                   ByVal RessID As Long, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, _
                                                   ByVal Bemerkung As String, ByVal BemerkungIntern As String, _
                                                   ByVal BestellwesenKopfNummer As String, ByVal BestellwesenLfdNr As Integer) As Integer

        ' Same path as the plain booking, except that a purchase-order link (head number plus
        ' running number) is passed so that AddSatz can find and rewrite an existing booking.
        AddSatz(ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern, Con, New KÜ_BestellwesenLink(Con, BestellwesenKopfNummer, BestellwesenLfdNr))

    End Function

    ''' <summary>
    ''' Fügt eine neue Kostenartposition mit einer bestehenden Projektnummer ein
    ''' </summary>
    ''' <param name="Con">zu verwendende Datenbankverbindung</param>
    ''' <param name="ProjArt">auflösendes Projekt "P" oder Rahmenauftrag "R"</param>
    ''' <param name="ProjNr">auflösendes Projekt oder Rahmenauftrag</param>
    ''' <param name="BuchungsDatum">Buchungsdatum</param>
    ''' <param name="Kostenart">Kostenart</param>
    ''' <param name="KostenStelle">Kostenstelle</param>
    ''' <param name="RessID">dem Projekt zugeordnete Ressourcen-ID</param>
    ''' <param name="NettoEinzelpreis">Nettoeinzelpreis</param>
    ''' <param name="Menge">Menge (kann auch mit Minusvorzeichen angegeben werden)</param>
    ''' <param name="Bemerkung">Position / Bemerkung (muss im Sachverhalt ersichtlich kommen)</param>
    ''' <param name="BemerkungIntern">interne Bemerkung</param>
    ''' <returns>Fehlercode (1 = Projektnummer fehlt / 2 = Kostenstelle fehlt)</returns>
    Public Function KÜ_AddBuchung(ByVal Con As SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, _
                               ByVal Kostenart As TypKostenart, ByVal KostenStelle As String, _
                               ByVal RessID As Long, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, _
                               ByVal Bemerkung As String, ByVal BemerkungIntern As String) As Integer

        ' Without a link, AddSatz always draws a new running number and inserts.
        AddSatz(ProjArt, ProjNr, BuchungsDatum, Kostenart, KostenStelle, RessID, NettoEinzelpreis, Menge, Bemerkung, BemerkungIntern, Con, Nothing)

    End Function

    ''' <summary>
    ''' Fügt eine neue Kostenartposition ein 
    ''' </summary>
    ''' <returns>Counternummer</returns>
    Public Function AddBuchung(ByVal Con As SqlConnection, ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, _
                               ByVal Kostenart As Short, ByVal KostenStelle As String, _
                               ByVal ArtikelID As Integer, ByVal HKZ As String, ByVal BestellNr As String, _
                               ByVal NettoEinzelpreis As Double, ByVal Menge As Double, _
                               ByVal Bemerkung As String, ByVal BemerkungIntern As String) As Integer
        ' Unlike AddSatz, this builds a fresh command on every call and leaves all numbering to
        ' the stored procedure KÜ_AddBuchungAusLager.
        Dim cmd As New SqlCommand

        cmd.Parameters.Add("@ProjArt", SqlDbType.NVarChar, 1)
        cmd.Parameters.Add("@ProjNr", SqlDbType.NVarChar, 10)
        cmd.Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
        cmd.Parameters.Add("@Kostenart", SqlDbType.SmallInt)
        cmd.Parameters.Add("@Kostenstelle", SqlDbType.NVarChar, 10)
        cmd.Parameters.Add("@ArtikelID", SqlDbType.Int)
        cmd.Parameters.Add("@HKZ", SqlDbType.NVarChar, 4)
        cmd.Parameters.Add("@BestellNr", SqlDbType.NVarChar, 30)
        cmd.Parameters.Add("@NettoEinzelpreis", SqlDbType.Float)
        cmd.Parameters.Add("@Menge", SqlDbType.Float)
        ' Bemerkung allows up to 8000 characters, while BemerkungIntern is limited to 50.
        cmd.Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 8000)
        cmd.Parameters.Add("@BemerkungIntern", SqlDbType.NVarChar, 50)
        cmd.Parameters.Add("@LfdNr", SqlDbType.Int)
        ' LfdNr is sent in as 0 and read back after execution as the running number that the
        ' procedure assigned.
        cmd.Parameters.Item("@LfdNr").Direction = ParameterDirection.InputOutput

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "KÜ_AddBuchungAusLager"
        cmd.Connection = Con

        cmd.Parameters("@ProjArt").Value = ProjArt
        cmd.Parameters("@ProjNr").Value = ProjNr
        cmd.Parameters("@BuchungsDatum").Value = BuchungsDatum
        cmd.Parameters("@Kostenart").Value = Kostenart
        cmd.Parameters("@Kostenstelle").Value = KostenStelle
        cmd.Parameters("@ArtikelID").Value = ArtikelID
        cmd.Parameters("@HKZ").Value = HKZ
        cmd.Parameters("@BestellNr").Value = BestellNr
        cmd.Parameters("@NettoEinzelpreis").Value = NettoEinzelpreis
        cmd.Parameters("@Menge").Value = Menge
        cmd.Parameters("@Bemerkung").Value = Bemerkung
        cmd.Parameters("@BemerkungIntern").Value = BemerkungIntern
        cmd.Parameters("@LfdNr").Value = 0

        cmd.ExecuteNonQuery()
        Return CInt(cmd.Parameters("@LfdNr").Value)

    End Function

    ''' <summary>
    ''' Fügt eine neue Kostenartposition ein
    ''' </summary>
    ''' <param name="ProjArt">auflösendes Projekt "P" oder Rahmenauftrag "R"</param>
    ''' <param name="ProjNr">auflösendes Projekt oder Rahmenauftrag</param>
    ''' <param name="BuchungsDatum">Buchungsdatum</param>
    ''' <param name="Kostenart">Kostenart</param>
    ''' <param name="KostenStelle">Kostenstelle</param>
    ''' <param name="RessID">RessID</param>
    ''' <param name="NettoEinzelpreis">Nettoeinzelpreis</param>
    ''' <param name="Menge">Menge</param>
    ''' <param name="Bemerkung">Bemerkung</param>
    ''' <param name="BemerkungIntern">Bemerkung intern</param>
    ''' <param name="objCon">zu verwendende Datenbankverbindung</param>
    ''' <returns>laufende Nummer oder Fehlercode (-1 = Projektnummer fehlt / -2 = Kostenstelle fehlt)</returns>
    Public Function AddSatz(ByVal ProjArt As String, ByVal ProjNr As String, ByVal BuchungsDatum As Date, _
                               ByVal Kostenart As TypKostenart, ByVal KostenStelle As String, _
                               ByVal RessID As Integer, ByVal NettoEinzelpreis As Double, ByVal Menge As Double, _
                               ByVal Bemerkung As String, ByVal BemerkungIntern As String, ByVal objCon As SqlConnection, ByVal objLink As KostenüberwachungBuchungslink) As Integer
        Dim RET As Integer
        Dim blnUpdate As Boolean = False

        'Ermitteln der nächsten laufenden Nummer und neuer Eintrag
        If Len(ProjNr) = 0 Then
            Return -1
        End If
        If Len(KostenStelle) = 0 Then
            Return -2
        End If

        ' The link decides between update and insert. If it reports an existing booking for this
        ' Art/ProjNr, that booking's running number is reused and no new number is drawn.
        If Not IsNothing(objLink) Then
            If objLink.BuchungExist(ProjArt, ProjNr) Then
                blnUpdate = True
                RET = objLink.LfdNrVorhandeneBuchung
            End If
        End If

        If Not blnUpdate Then
            'neue GetCounter
            If IsNothing(objCmdAddSatz) Then
                objCmdAddSatz = New SqlCommand
                objCmdAddSatz.Connection = objCon
                objCmdAddSatz.CommandType = CommandType.StoredProcedure
                objCmdAddSatz.CommandText = "KÜ_AddSatz"

                objCmdAddSatz.Parameters.Add("@Art", SqlDbType.VarChar, 1)
                objCmdAddSatz.Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10)
                objCmdAddSatz.Parameters.Add("@LfdNr", SqlDbType.Int)
                objCmdAddSatz.Parameters("@LfdNr").Direction = ParameterDirection.Output
            End If

            objCmdAddSatz.Parameters("@Art").Value = ProjArt
            objCmdAddSatz.Parameters("@ProjektNr").Value = ProjNr

            objCmdAddSatz.ExecuteNonQuery()

            ' The numbering procedure is expected to have created the row, because the UPDATE that
            ' follows only fills in fields of a row that already exists.
            RET = CInt(objCmdAddSatz.Parameters("@LfdNr").Value)
        End If

        'Update des Datensatz durchführen
        If IsNothing(objCmdUpdateSatz) Or blnUpdate Then
            objCmdUpdateSatz = New SqlCommand
            With objCmdUpdateSatz
                .CommandType = CommandType.Text
                .Connection = objCon

                ' Here the existing row is found by its old key from the link (ArtVorhanden,
                ' ProjektNrVorhanden, LfdNrVorhanden) and also gets the new Art and ProjektNr, so
                ' a booking can move to another project.
                If blnUpdate Then
                    .CommandText = "" & _
                                "UPDATE Projekt_Kostenstellen SET " & _
                                "Art=@Art," & _
                                "ProjektNr=@ProjektNr," & _
                                "@LfdNr=@LfdNr," & _
                                "BuchungsDatum=@BuchungsDatum, " & _
                                "DatumString=@DatumString, " & _
                                "KST=@KST,KostenArt=@Kostenart," & _
                                "Einzelpreis=@Einzelpreis," & _
                                "BruttoEinzelpreis=@BruttoEinzelpreis," & _
                                "Bemerkung=@Bemerkung," & _
                                "BemerkungIntern=@BemerkungIntern," & _
                                "RessID=@RessID," & _
                                "Menge=@Menge " & _
                                "WHERE " & _
                                "ProjektNr=@ProjektNrVorhanden AND " & _
                                "Art=@ArtVorhanden AND " & _
                                "LfdNr=@LfdNrVorhanden"

                    .Parameters.Add("@ArtVorhanden", SqlDbType.VarChar, 1)
                    .Parameters.Add("@ProjektNrVorhanden", SqlDbType.VarChar, 10)
                    .Parameters.Add("@LfdNrVorhanden", SqlDbType.Int)
                    .Parameters("@ArtVorhanden").Value = objLink.ArtVorhandeneBuchung
                    .Parameters("@ProjektNrVorhanden").Value = objLink.ProjektNrVorhandeneBuchung
                    .Parameters("@LfdNrVorhanden").Value = objLink.LfdNrVorhandeneBuchung
                Else
                    ' The plain path finds the row by the key it just received from KÜ_AddSatz.
                    .CommandText = "" & _
                                "UPDATE Projekt_Kostenstellen SET " & _
                                "BuchungsDatum=@BuchungsDatum, " & _
                                "DatumString=@DatumString, " & _
                                "KST=@KST,KostenArt=@Kostenart," & _
                                "Einzelpreis=@Einzelpreis," & _
                                "BruttoEinzelpreis=@BruttoEinzelpreis," & _
                                "Bemerkung=@Bemerkung," & _
                                "BemerkungIntern=@BemerkungIntern," & _
                                "RessID=@RessID," & _
                                "Menge=@Menge " & _
                                "WHERE " & _
                                "ProjektNr=@ProjektNr AND " & _
                                "Art=@Art AND " & _
                                "LfdNr=@LfdNr"
                End If

                ' These parameters are shared by both statement variants. The values are set on
                ' every call below, so the cached command can be reused.
                .Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Parameters.Add("@Art", SqlDbType.VarChar, 1)
                .Parameters.Add("@BuchungsDatum", SqlDbType.DateTime)
                .Parameters.Add("@DatumString", SqlDbType.VarChar, 10)
                .Parameters.Add("@KST", SqlDbType.VarChar, 10)
                .Parameters.Add("@Kostenart", SqlDbType.SmallInt)
                .Parameters.Add("@Einzelpreis", SqlDbType.Float)
                .Parameters.Add("@BruttoEinzelpreis", SqlDbType.Float)
                .Parameters.Add("@Bemerkung", SqlDbType.Text)
                .Parameters.Add("@BemerkungIntern", SqlDbType.Text)
                .Parameters.Add("@RessID", SqlDbType.Int)
                .Parameters.Add("@Menge", SqlDbType.Float)
                .Parameters.Add("@LfdNr", SqlDbType.Int)
            End With
        End If
        With objCmdUpdateSatz
            .Parameters("@Art").Value = ProjArt
            .Parameters("@ProjektNr").Value = ProjNr
            .Parameters("@BuchungsDatum").Value = BuchungsDatum
            ' The text form is day.month.four-digit year with leading zeros, which fills exactly
            ' the 10 characters of the DatumString parameter.
            .Parameters("@DatumString").Value = Format(BuchungsDatum, "dd.MM.yyyy")
            .Parameters("@KST").Value = KostenStelle
            .Parameters("@Kostenart").Value = Kostenart
            .Parameters("@Einzelpreis").Value = NettoEinzelpreis
            ' The gross unit price is set to the same net value here. Only
            ' CheckKreditorenZahlungsausgang later writes a separate gross figure.
            .Parameters("@BruttoEinzelpreis").Value = NettoEinzelpreis
            .Parameters("@Bemerkung").Value = Bemerkung
            .Parameters("@BemerkungIntern").Value = BemerkungIntern
            .Parameters("@RessID").Value = RessID
            .Parameters("@Menge").Value = Menge
            .Parameters("@LfdNr").Value = RET
        End With

        objCmdUpdateSatz.ExecuteNonQuery()

        If blnUpdate Then
            ' Clearing the field makes the next call rebuild the plain UPDATE instead of reusing
            ' the old-key variant.
            objCmdUpdateSatz = Nothing
        End If

        ' After writing, the link is given the final key. An existing link is updated, a new one
        ' is created, except for Art "W", which gets no link on the insert path.
        If Not objLink Is Nothing Then
            objLink.Art = ProjArt
            objLink.ProjektNr = ProjNr
            objLink.LfdNr = RET

            If blnUpdate Then
                objLink.UpdateLink()
            Else
                If Not ProjArt = "W" Then
                    objLink.CreateLink()
                End If
            End If
        End If

        ' Returns the running number of the written row: the newly drawn one, or the reused one on
        ' the update path.
        Return RET

    End Function

    ''' <summary>
    ''' Löscht eine Kostenartenposition
    ''' </summary>
    ''' <param name="objCon">Verbindung zur Datenbank</param>
    ''' <param name="Art">Kostenüberwachung: Projekt = P / Rahmenauftrag = R</param>
    ''' <param name="ProjektNr">Projekt- oder Rahmenauftragsnummer</param>
    ''' <param name="LfdNr">Laufende Nummer</param>
    Public Sub DeleteBuchung(ByVal objCon As SqlConnection, ByVal Art As String, ByVal ProjektNr As String, ByVal LfdNr As Integer)
        Dim blnLinkDeleted As Boolean = False

        ' Built once per instance and reused. Each call only swaps the three key values, and the
        ' delete affects only the matching row of Projekt_Kostenstellen.
        If IsNothing(objCmdDeleteSatz) Then
            objCmdDeleteSatz = New SqlCommand
            objCmdDeleteSatz.Connection = objCon
            objCmdDeleteSatz.CommandType = CommandType.Text
            objCmdDeleteSatz.CommandText = "" & _
                "DELETE FROM Projekt_Kostenstellen WHERE " & _
                "Art=@Art AND " & _
                "ProjektNr=@ProjektNr AND " & _
                "LfdNr=@LfdNr"
            objCmdDeleteSatz.Parameters.Add("@Art", SqlDbType.VarChar, 1)
            objCmdDeleteSatz.Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10)
            objCmdDeleteSatz.Parameters.Add("@LfdNr", SqlDbType.Int)
        End If
        objCmdDeleteSatz.Parameters("@Art").Value = Art
        objCmdDeleteSatz.Parameters("@ProjektNr").Value = ProjektNr
        objCmdDeleteSatz.Parameters("@LfdNr").Value = LfdNr

        objCmdDeleteSatz.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs any SELECT text on the given connection and returns the filled DataSet.
    ''' SqlDataAdapter.Fill opens a closed connection and closes it again, and leaves an open one
    ''' open.
    ''' </summary>
    Public Shared Function OpenDataset(ByVal SelectCommand As String, ByVal objCon As SqlClient.SqlConnection) As DataSet
        Dim objCmd As New SqlCommand
        Dim objData As New DataSet
        Dim objDa As New SqlDataAdapter

        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = SelectCommand
        objDa.SelectCommand = objCmd

        objDa.Fill(objData)

        OpenDataset = objData

    End Function

    ''' <summary>
    ''' Distributes a supplier payment over the split rows (Auftrag_Kreditoren_SplittNachkalk) of
    ''' one invoice in proportion to each row's net amount, and copies each row's gross share into
    ''' the linked Projekt_Kostenstellen booking as its unit price. Any remaining difference is then
    ''' written to the booking of the split row with the largest absolute Betrag.
    ''' </summary>
    Public Shared Sub CheckKreditorenZahlungsausgang(ByVal LieferantNr As Integer, ByVal RechnungNr As String, ByVal NettoZahlbetrag As Double, _
               ByVal BruttoZahlbetrag As Double, objCon As SqlConnection)
        Dim objCmd As SqlClient.SqlCommand
        Dim objCmd2update As SqlClient.SqlCommand
        Dim objSqlCommandSKB As New EvrovanSqlCommandBuilder(objCon)

        Dim objData As DataSet
        Dim objRow As DataRow

        Dim dblSumNetto As Double
        Dim dblZahlbetrag As Double
        Dim dblTempBrutto As Double
        Dim dblMaxBetrag As Double
        Dim strArt As String = ""
        Dim strProjektNr As String = ""
        Dim iLfdNr As Integer

        Dim blnBeladen As Boolean
        Dim strRechnungNrSql As String

        ' Every runtime error jumps to the handler at the end, which resumes with the statement
        ' after the one that failed. The method therefore never raises to its caller and keeps
        ' going with whatever values were set.
        On Error GoTo ErrRoutine

        ' Single quotes are doubled so that the invoice number can sit inside the quoted SQL
        ' literal. The supplier number is concatenated as a number.
        strRechnungNrSql = Replace(RechnungNr, "'", "''")

        'Summe der Nettobeträge zu RechNr (RechnungsNr) und Lieferant (LiefNummer)
        objData = OpenDataset("SELECT SUM(NettoBetrag) AS SumNetto, Sum(Betrag) AS SumBrutto, COUNT(Betrag) AS AnzahlBuchungen " & _
                                "FROM Auftrag_Kreditoren_SplittNachkalk WHERE LiefNummer=" & LieferantNr & " AND RechNr='" & strRechnungNrSql & "'", objCon)
        If objData.Tables(0).Rows.Count > 0 Then
            objCmd = New SqlCommand
            objCmd.CommandType = CommandType.Text
            objCmd.CommandText = "UPDATE Auftrag_Kreditoren_SplittNachkalk SET Betrag=@Betrag,NettoBetrag=@NettoBetrag WHERE RechNr=@RechNr AND LiefNummer=@LiefNummer"
            objCmd.Parameters.Add("@Betrag", SqlDbType.Float)
            objCmd.Parameters.Add("@NettoBetrag", SqlDbType.Float)
            objCmd.Parameters.Add("@RechNr", SqlDbType.VarChar, 20)
            objCmd.Parameters.Add("@LiefNummer", SqlDbType.Int)

            objCmd.Connection = objCon

            ' The builder prepares one UPDATE on Projekt_Kostenstellen that sets both unit prices.
            ' Its key is ProjektNr, LfdNr and Art, and the key values come from each split row's
            ' ProjektNr, KST_LfdNr and Art.
            objSqlCommandSKB.SetTable("Projekt_Kostenstellen")
            objSqlCommandSKB.AddParameter("Einzelpreis", SqlDbType.Float)
            objSqlCommandSKB.AddParameter("BruttoEinzelpreis", SqlDbType.Float)
            objSqlCommandSKB.AddWhereParameter("ProjektNr", SqlDbType.VarChar, 10)
            objSqlCommandSKB.AddWhereParameter("LfdNr", SqlDbType.Int)
            objSqlCommandSKB.AddWhereParameter("Art", SqlDbType.VarChar, 1)

            objRow = objData.Tables(0).Rows(0)
            Dim iAnzahlBuchungen As Short = CShort(objRow.Item("AnzahlBuchungen"))
            dblSumNetto = CDbl(objRow.Item("SumNetto"))
            dblZahlbetrag = NettoZahlbetrag
            'einzelne Splittanteile aktualisieren
            objData = OpenDataset("SELECT * FROM Auftrag_Kreditoren_SplittNachkalk WHERE LiefNummer=" & LieferantNr & " AND RechNr='" & strRechnungNrSql & "' ORDER BY NettoBetrag", objCon)
            For Each objRow In objData.Tables(0).Rows
                ' The comparison uses the row's stored Betrag before it is overwritten. Because
                ' dblMaxBetrag starts at 0, a row with Betrag 0 is never chosen.
                If Math.Abs(CDbl(objRow.Item("Betrag"))) > dblMaxBetrag Then
                    strArt = objRow.Item("Art")
                    dblMaxBetrag = Math.Abs(CDbl(objRow.Item("Betrag")))
                    strProjektNr = objRow.Item("ProjektNr")
                    iLfdNr = CInt(objRow.Item("KST_LfdNr"))
                    ' blnBeladen marks a row that has just become the maximum. The last row marked
                    ' this way is the final maximum, so dblTempBrutto ends up holding that row's
                    ' new gross share.
                    blnBeladen = True
                Else
                    blnBeladen = False
                End If

                objCmd.Parameters("@RechNr").Value = objRow.Item("RechNr")
                objCmd.Parameters("@LiefNummer").Value = objRow.Item("LiefNummer")
                If Not dblSumNetto = 0 Then
                    ' Each share is the row's fraction of the net sum, rounded to two decimals.
                    ' Example: net payment 100, gross 119, a row with net 60 out of a sum of 100
                    ' gets gross 71.4 and net 60.
                    objCmd.Parameters("@Betrag").Value = UtilDouble.SetNachkomma(BruttoZahlbetrag * CDbl(objRow.Item("NettoBetrag")) / dblSumNetto, 2)
                    objCmd.Parameters("@NettoBetrag").Value = UtilDouble.SetNachkomma(NettoZahlbetrag * CDbl(objRow.Item("NettoBetrag")) / dblSumNetto, 2)
                Else
                    ' If the net amounts add up to zero, the gross payment is divided by the count
                    ' read from the row, and the net share is set to 0.
                    objCmd.Parameters("@Betrag").Value = UtilDouble.SetNachkomma(BruttoZahlbetrag / CInt(objRow.Item("AnzahlBuchungen")), 2)
                    objCmd.Parameters("@NettoBetrag").Value = 0
                End If
                If blnBeladen Then
                    dblTempBrutto = CDbl(objCmd.Parameters("@Betrag").Value)
                End If
                objSqlCommandSKB.SetParameter("Einzelpreis", objCmd.Parameters("@Betrag").Value)
                objSqlCommandSKB.SetParameter("BruttoEinzelpreis", objCmd.Parameters("@Betrag").Value)
                objSqlCommandSKB.SetWhereParameter("ProjektNr", objRow.Item("ProjektNr"))
                objSqlCommandSKB.SetWhereParameter("Art", objRow.Item("Art"))
                objSqlCommandSKB.SetWhereParameter("LfdNr", objRow.Item("KST_LfdNr"))


                ' Subtracts the rounded gross share of every row from the running remainder, which
                ' started at the net payment amount.
                dblZahlbetrag -= CDbl(objCmd.Parameters("@Betrag").Value)

                objCmd.ExecuteNonQuery()

                ' Each iteration runs both the split-row update and the booking update. The
                ' builder's command carries the values set just above.
                objSqlCommandSKB.GetUpdateCommand().ExecuteNonQuery()

            Next

            'mögliche Differenz beim dblMaxBetrag korrigieren
            If Not dblZahlbetrag = 0 Then
                ' The correction reuses the builder's update command and addresses the largest row
                ' through the builder's parameters, whose names carry a _WHERE suffix. It sets
                ' that booking's unit prices to its gross share minus the remainder.
                objCmd2update = objSqlCommandSKB.GetUpdateCommand()
                objCmd2update.Parameters("@ProjektNr_WHERE").Value = strProjektNr
                objCmd2update.Parameters("@LfdNr_WHERE").Value = iLfdNr
                objCmd2update.Parameters("@Art_WHERE").Value = strArt
                objCmd2update.Parameters("@Einzelpreis").Value = dblTempBrutto - dblZahlbetrag
                objCmd2update.Parameters("@BruttoEinzelpreis").Value = dblTempBrutto - dblZahlbetrag
                objCmd2update.ExecuteNonQuery()
            End If
        End If

        Exit Sub

ErrRoutine:
        ' Continues after the failing statement. If the failure happened inside the loop,
        ' processing goes on with the rest of that iteration.
        Resume Next

    End Sub

    ''' <summary>
    ''' Stored as SmallInt in the Kostenart column and procedure parameters.
    ''' </summary>
    Public Enum TypKostenart As Short
        Lohn = 0
        Material = 1
        Abschlagszahlung = 2
        Urlaub = 3
        Krankheit = 4
        Sonderleistung = 5
    End Enum

End Class

''' <summary>
''' Implementers take over data from a Suche search object and handle an undo copy through three
''' members.
''' </summary>
Public Interface IReadFromArtikelSuche

    Sub ReadFromArtikelSuche(ByVal objSource As Suche)
    Sub CreateUndoCopy()
    Sub DeleteUndoCopy()
    Sub RestoreUndoCopy()

End Interface

''' <summary>
''' Shares values 0 to 2 with TypKostenart, and uses 5 under a different name.
''' </summary>
Public Enum TypKostenüberwachungKostenarten As Integer
    Lohn = 0
    Material = 1
    Abschlagszahlung = 2
    Sonderwartung = 5
End Enum
