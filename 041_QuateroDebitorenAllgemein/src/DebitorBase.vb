' Represents one invoice of the debtor ledger, identified by m_RechNr. Nachlesen copies the
' matching DebiVerw_Rechnungen row into the protected fields. The query methods read
' DebiVerw_Buchungen, DebiVerw_Sicherheiten or a stored procedure again on every call, so their
' results are never cached except GetOPBetrag's. Each Shared overload builds a temporary instance
' from a RechNr and forwards to the instance method. ZahlungseingangBuchen and Löschen call
' Nachlesen themselves, but GetAdresse reads KdNr as it stands. Payments are booked through
' DebitorBuchungBase, whose Speichern sets each amount's sign from its account.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein


Public Class DebitorBase

    ''' <summary>
    ''' Nachlesen des Rechnungskopfes anhand der Rechnungsnummer
    ''' </summary>
    Public Sub Nachlesen()
        ' Only the first row is used. If RechNr matches no row, every field keeps its previous
        ' value, so a fresh instance keeps its defaults. Neither m_ID nor m_OPBetrag is set here.
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        preCmd.CommandText = "SELECT * FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(m_RechNr))
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If table.Rows.Count > 0 Then
            ' Columns assigned without an NZ helper, here and below, must not be NULL, because
            ' converting DBNull to DateTime, Boolean, Integer, Double or String throws an
            ' InvalidCastException.
            m_RechDatum = table.Rows(0)("RechDatum")
            m_KdNr = UtilInt.NZ(table.Rows(0)("KdNr"))
            m_VorgNr = UtilString.NZ(table.Rows(0)("VorgNr"))
            m_Bankeinzug = table.Rows(0)("Bankeinzug")
            m_RechnungVon = UtilInt.NZ(table.Rows(0)("RechnungVon"))
            m_Skontoziel = table.Rows(0)("Skontoziel")
            m_Zahlziel = table.Rows(0)("Zahlungsziel")
            m_Hauswaehrung = table.Rows(0)("Hauswährung")
            m_Druckwaehrung = table.Rows(0)("Druckwährung")
            m_Sachbearbeiter = UtilString.NZ(table.Rows(0)("Sachbearbeiter"))
            m_FiBuGebucht = table.Rows(0)("FiBuGebucht")
            m_FiBuKonto = UtilString.NZ(table.Rows(0)("Konto"))
            m_KST = UtilString.NZ(table.Rows(0)("Kostenstelle"))
            m_MwSt = table.Rows(0)("UST")
            m_ExtBemerkung = UtilString.NZ(table.Rows(0)("ExtBemerkung"))
            m_Mahnen = UtilBool.NZ(table.Rows(0)("Mahnen"))
            m_DruckBetrag = UtilDouble.NZ(table.Rows(0)("DruckBetrag"))

        End If
    End Sub

    Public Function ExistsInDb() As Boolean
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        preCmd.CommandText = "SELECT RechNr FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(m_RechNr))
        ' ExecuteScalar returns Nothing when no row matches, so False means only that the number
        ' is absent from DebiVerw_Rechnungen.
        Dim result As Object = preCmd.ExecuteScalar
        If result Is Nothing Then Return False
        Return True
    End Function

    ''' <summary>
    ''' prüft, ob in der Tabelle 'DebiVerw_Rechnungen' die angegebene Rechnungsnummer existiert
    ''' </summary>
    ''' <param name="RechNr">Rechungsnummer</param>
    Public Shared Function ExistsInDb(ByVal RechNr As String) As Boolean
        ' The temporary instance only carries RechNr, and no other field is read.
        Dim debi As New DebitorBase(RechNr)
        Return debi.ExistsInDb
    End Function

    ''' <summary>
    ''' berechnet und liefert das Fälligkeitsdatum des Debitors auf der Basis von
    ''' Leistungsdatum / Lieferdatum oder Rechnungsdatum + Skontoziel.
    ''' </summary>
    ''' <returns>FälligkeitsDatum</returns>
    Public Function GetFälligkeitsDatum() As DateTime
        ' Unlike most methods here, the connection is attached explicitly from
        ' SqlConnector.GetSqlCon, and m_RechNr is passed without UtilString.NZ.
        Dim preCmd As New SqlCommand
        preCmd.Connection = SqlConnector.GetSqlCon
        preCmd.CommandText = "GetDebitoren_Faelligkeitsdatum"
        preCmd.CommandType = CommandType.StoredProcedure
        preCmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If Not table Is Nothing Then
            If table.Rows.Count > 0 Then
                ' Only the first row's 'fällig am' column is read, with #12/31/1899# as the
                ' UtilTypen.NZ default.
                Return UtilTypen.NZ(table.Rows(0)("fällig am"), #12/31/1899#)
            End If
        End If
        ' Nothing for a DateTime is 01/01/0001 00:00, so an empty result differs from the
        ' #12/31/1899# default returned above, and callers must test for both.
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds a temporary instance from RechNr and forwards, so no other field influences the
    ''' stored procedure call.
    ''' </summary>
    Public Shared Function GetFälligkeitsDatum(ByVal RechNr As String) As DateTime
        Dim deb As New DebitorBase(RechNr)
        Return deb.GetFälligkeitsDatum
    End Function

    ''' <summary>
    ''' Checken, ob Debitor in GoBD-Sperre übergeben wurde
    ''' </summary>
    ''' <returns>True, wenn der Debitor gesperrt ist</returns>
    Public Function IsGoBDGesperrt() As Boolean
        ' Delegates with ProjektNr Nothing, so no project filter is intended.
        Return IsGoBDGesperrt(Nothing)
    End Function
    Public Function IsGoBDGesperrt(ByVal ProjektNr As String) As Boolean
        ' Returning Nothing from a Boolean function yields False, so when IsStringLeer reports
        ' m_RechNr the invoice counts as not locked.
        If UtilString.IsStringLeer(m_RechNr) Then Return Nothing
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        preCmd.CommandText = "SELECT GoBDGesperrt FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        If Not UtilString.IsStringLeer(ProjektNr) Then
            ' With a project number, the row must also carry that VorgNr and RechnungVon 1.
            ' Otherwise no row matches, and the result falls through to not locked.
            preCmd.CommandText &= " AND VorgNr=@ProjektNr AND RechnungVon=1"
            preCmd.Parameters.AddWithValue("@ProjektNr", ProjektNr)
        End If
        preCmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        ' GoBDGesperrt holds a date. A result equal to #12/31/1899#, which is also the value
        ' passed as the UtilDate.NZ default, means not locked, and any other date means locked.
        Dim _return As DateTime = UtilDate.NZ(preCmd.ExecuteScalar, #12/31/1899#)
        If _return = #12/31/1899# Then Return False
        Return True
    End Function
    Public Shared Function IsGoBDGesperrt(ByVal RechNr As String, ByVal ProjektNr As String) As Boolean
        Dim Debi As New DebitorBase(RechNr)
        Return Debi.IsGoBDGesperrt(ProjektNr)
    End Function

    ''' <summary>
    ''' Lesen des Vertragsbeginn- und EndeDatums des Debitors aus 'DebiVerw_Sicherheiten'
    ''' </summary>
    ''' <returns>DateRange oder Nothing bei einem Gutschrift- (Kopie)Debitor</returns>
    Public Function GetVertragsZeiten() As DateRange
        ' Only the first DebiVerw_Sicherheiten row for RechNr supplies the range. With no row,
        ' Nothing is returned.
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        preCmd.CommandText = "SELECT BeginnDatum, EndeDatum FROM DebiVerw_Sicherheiten WHERE RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(m_RechNr))
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If Not table Is Nothing AndAlso table.Rows.Count > 0 Then
            Return New DateRange(table.Rows(0)("BeginnDatum"), table.Rows(0)("EndeDatum"))
        End If
        Return Nothing
    End Function
    Public Shared Function GetVertragsZeiten(ByVal RechNr As String) As DateRange
        Dim obj As New DebitorBase(RechNr)
        Return (obj.GetVertragsZeiten)
    End Function

    ''' <summary>
    ''' Gibt Mahnstufe des Debitors zurück. Hier muss das FiBuGebucht-Kennzeichen unberücksichtigt bleiben.
    ''' </summary>
    ''' <returns>Mahnstufe (Integer)</returns>
    Public Function GetDebitorMahnstufe() As Integer
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Each Mahngebühr booking with a non-positive amount counts as one dunning level, so three
        ' such rows give Mahnstufe 3. COUNT(*) returns 0 when none match. Unlike
        ' GetSummeMangebühren, OPBerechnung is not filtered here.
        preCmd.CommandText = "SELECT isnull(count(*), 0) As Mahnstufe FROM [DebiVerw_Buchungen] WHERE [Betrag] <= 0 AND [KontoEvrovan] = 'Mahngebühr' AND [RechNr] = @RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If Not table Is Nothing AndAlso table.Rows.Count > 0 Then
            Return UtilInt.NZ(table.Rows(0)("Mahnstufe"), 0)
        End If
        Return 0
    End Function
    Public Shared Function GetDebitorMahnstufe(ByVal RechNr As String) As Integer
        Dim obj As New DebitorBase(RechNr)
        Return obj.GetDebitorMahnstufe
    End Function

    ''' <summary>
    ''' Liefert die zugehörige Adresse
    ''' </summary>
    ''' <returns>Adresse</returns>
    Public Function GetAdresse() As Adresse
        ' The address is looked up with the current KdNr. That value comes from Nachlesen or the
        ' KdNr setter and is 0 on a fresh instance, so call Nachlesen first.
        Dim adr As New Adresse
        adr.Nummer = KdNr
        adr.Gruppe = AdrGruppe.Kunde
        adr.Nachlesen()
        Return adr
    End Function

    Public Function GetRechBetrag() As Double
        ' _return stays 0 when the query yields no table or no row.
        Dim _return As Double

        'Betrag aus den Buchungen lesen, sollte eigentlich Nettobetrag sein, da der OPBetrag so berechnet wird
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' By default Speichern stores Schlussrechnung and Abschlagrechnung bookings negative, so
        ' negating the sum turns them positive. For example, -1190 and -500 sum to -1690 and
        ' return 1690.
        preCmd.CommandText = "SELECT SUM(Betrag) As RechBetrag FROM DebiVerw_Buchungen WHERE (KontoEvrovan='Schlussrechnung' OR KontoEvrovan='Abschlagrechnung' OR KontoEvrovan='Gutschrift') AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(m_RechNr))
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If Not table Is Nothing AndAlso table.Rows.Count > 0 Then
            _return = UtilDouble.NZ(table.Rows(0)("RechBetrag")) * -1
        End If
        Return _return
    End Function

    ''' <summary>
    ''' Liefert den offenen Betrag (aktuelle Rechnung) eines Debitors
    ''' </summary>
    ''' <returns>Double</returns>
    Public Function GetOPBetrag() As Double
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Every booking with OPBerechnung set counts, whatever its account, and the sum is
        ' negated. Stored amounts of -1190 and 1000 give an OPBetrag of 190, and ISNULL makes it 0
        ' when nothing matches.
        preCmd.CommandText = "SELECT ISNULL(SUM(Betrag), 0) * -1 As OPBetrag FROM DebiVerw_Buchungen WHERE OPBerechnung=1 AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(m_RechNr))
        Dim table As DataTable = SqlConnector.GetData(preCmd)
        If Not table Is Nothing AndAlso table.Rows.Count > 0 Then
            ' Within this class, only here and the OPBetrag setter fill m_OPBetrag, so the
            ' property shows the last computed value.
            m_OPBetrag = UtilDouble.NZ(table.Rows(0)("OPBetrag"))
            Return m_OPBetrag
        Else
            Return 0.0
        End If
    End Function
    Public Shared Function GetOPBetrag(ByVal RechNr As String) As Double
        Dim debi As New DebitorBase(RechNr)
        Return debi.GetOPBetrag
    End Function

    ''' <summary>
    ''' Bucht den Zahlungseingang bei einer Rechnung
    ''' </summary>
    ''' <param name="Bemerkung">besondere Bemerkung zu diesem Zahlungseingang</param>
    ''' <param name="Betrag">gezahlter Betrag</param>
    ''' <param name="BetragSkonto">abgezogener Skontobetrag</param>
    ''' <param name="Datum">Datum der Zahlung</param>
    ''' <param name="GegenKonto">FiBu-Gegenkonto</param>
    ''' <returns>Boolean</returns>
    Public Function ZahlungseingangBuchen(ByVal Bemerkung As String, Optional ByVal Betrag As Double = 0, Optional ByVal BetragSkonto As Double = 0, Optional ByVal Datum As Date = #12/31/1899#, Optional ByVal GegenKonto As String = Nothing) As Boolean
        ' Returns False only when IsStringLeer reports RechNr. After that it always returns True,
        ' and exceptions from Speichern propagate to the caller.
        If UtilString.IsStringLeer(RechNr) Then Return False
        ' Nachlesen loads KdNr and VorgNr, which are copied onto the bookings below.
        Nachlesen()
        ' A Betrag of 0 means paying the whole open amount. It must be read here, before this
        ' payment's own booking is stored and changes the sum.
        If Betrag = 0 Then Betrag = GetOPBetrag()
        ' The #12/31/1899# default marks that no date was given, and today is used instead.
        If Datum = #12/31/1899# Then Datum = Date.Today

        'Zahlungseingang buchen
        Dim buch As New DebitorBuchungBase
        buch.RechNr = RechNr
        buch.KdNr = KdNr
        buch.VorgNr = VorgNr
        buch.Bemerkung = UtilString.NZ(Bemerkung)
        buch.Betrag = Betrag
        buch.Datum = Datum
        buch.KontoFiBu = UtilString.NZ(GegenKonto)
        buch.KontoEvrovan = DebitorEvrovanKonto.Zahlungseingang
        buch.FiBuGebucht = False
        ' With OPBerechnung=True the payment counts in GetOPBetrag and the GetSumme queries.
        ' Speichern replaces the sign of Betrag with the one derived from KontoEvrovan.
        buch.OPBerechnung = True
        buch.Speichern()

        'Skonto buchen
        If BetragSkonto > 0 Then
            ' The discount is booked as a second row only for a positive BetragSkonto. Zero or
            ' negative values add nothing.
            Dim buch2 As New DebitorBuchungBase
            buch2.RechNr = RechNr
            buch2.KdNr = KdNr
            buch2.VorgNr = VorgNr
            buch2.Bemerkung = UtilString.NZ(Bemerkung)
            buch2.Betrag = BetragSkonto
            buch2.Datum = Datum
            buch2.KontoFiBu = UtilString.NZ(GegenKonto)
            buch2.KontoEvrovan = DebitorEvrovanKonto.Skonto
            buch2.FiBuGebucht = False
            buch2.OPBerechnung = True
            buch2.Speichern()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Löscht alle Buchungen und den aktuellen Debitor aus der Datenbank
    ''' </summary>
    Public Sub Löschen()
        ' Only a RechNr of Nothing returns early, and every other value runs all the deletes
        ' below.
        If m_RechNr Is Nothing Then Exit Sub
        Nachlesen()
        ' The log entry is written before any delete, because Nachlesen and GetRechBetrag need the
        ' invoice row and its bookings still present.
        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "Debitor " & m_RechNr & " gelöscht:  KdNr=" & UtilString.NZ(KdNr) & ", Rechdatum=" & UtilString.NZ(RechDatum) & ", Rechbetrag=" & UtilString.NZ(GetRechBetrag), ProgLog.Wichtigkeit.kritisch)
        Dim preCmd As New SqlCommand
        preCmd.Connection = SqlConnector.GetSqlCon
        ' The single @RechNr parameter serves all five DELETE statements, and only CommandText
        ' changes between them.
        preCmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        preCmd.CommandText = "DELETE FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        preCmd.ExecuteNonQuery()
        preCmd.CommandText = "DELETE FROM DebiVerw_Buchungen WHERE RechNr=@RechNr"
        preCmd.ExecuteNonQuery()
        preCmd.CommandText = "DELETE FROM DebiVerw_VerbuchteGutschriften WHERE RechNr=@RechNr"
        preCmd.ExecuteNonQuery()
        ' Removes the links in which this number is the credit note itself, in addition to those
        ' where it is the invoice.
        preCmd.CommandText = "DELETE FROM DebiVerw_VerbuchteGutschriften WHERE GsNr=@RechNr"
        preCmd.ExecuteNonQuery()
        preCmd.CommandText = "DELETE FROM DebiVerw_Sicherheiten WHERE RechNr=@RechNr"
        preCmd.ExecuteNonQuery()
    End Sub
    Public Shared Sub Löschen(ByVal RechNr As String)
        Dim obj As New DebitorBase(RechNr)
        obj.Löschen()
    End Sub

    ''' <summary>
    ''' Liefert den Summenwert aller Abzüge
    ''' </summary>
    ''' <returns>Summenwert</returns>
    Public Function GetSummeAbzüge() As Double
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Returns the sum with the signs as stored, not negated as in GetOPBetrag. ISNULL gives 0
        ' when no booking matches.
        preCmd.CommandText = "SELECT isnull(SUM(Betrag), 0) As Abzüge FROM DebiVerw_Buchungen WHERE OPBerechnung=1 AND  (KontoEvrovan='VerbuchteGutschrift' OR KontoEvrovan='Skonto'" & _
                             " OR KontoEvrovan='Minderung'  OR KontoEvrovan='Sicherheit' OR KontoEvrovan='Gewährleistung') AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Return UtilDouble.NZ(preCmd.ExecuteScalar)
    End Function

    Public Function GetSummeMangebühren() As Double
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' ABS of the sum keeps the result non-negative whatever sign the fees were stored with, so
        ' fees of -5 and -5 give 10.
        preCmd.CommandText = "SELECT isnull(abs(SUM(Betrag)), 0) As Mahngebühr FROM DebiVerw_Buchungen WHERE OPBerechnung=1 AND " & _
        " KontoEvrovan='Mahngebühr' AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Return UtilDouble.NZ(preCmd.ExecuteScalar)
    End Function

    Public Function GetSummeZahlbetrag() As Double
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Sums payment bookings with their stored sign, and ISNULL gives 0 when there are none.
        preCmd.CommandText = "SELECT isnull(SUM(Betrag), 0) As ZahlungBisher FROM DebiVerw_Buchungen WHERE OPBerechnung=1 " & _
                             " AND KontoEvrovan='Zahlungseingang' AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Return UtilDouble.NZ(preCmd.ExecuteScalar)
    End Function

    Public Function GetSummeZahlbetragGutschriftVerbucht() As Double
        Dim preCmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Equals GetSummeZahlbetrag plus the VerbuchteGutschrift bookings that have OPBerechnung
        ' set.
        preCmd.CommandText = "SELECT isnull(SUM(Betrag), 0) As ZahlungGesamt FROM DebiVerw_Buchungen WHERE OPBerechnung=1 " & _
                             " AND (KontoEvrovan='Zahlungseingang' OR KontoEvrovan='VerbuchteGutschrift') AND RechNr=@RechNr"
        preCmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Return UtilDouble.NZ(preCmd.ExecuteScalar)
    End Function

#Region "Properties"
#Region "Protected Properties"
    ''' <summary>
    ''' Mirrors the DebiVerw_Rechnungen columns that Nachlesen reads. m_ID is not among them and is
    ''' only changed through the ID property.
    ''' </summary>
    Protected m_RechNr As String
    Protected m_ID As Long
    Protected m_KdNr As Integer
    Protected m_VorgNr As String
    Protected m_RechDatum As DateTime
    Protected m_Bankeinzug As Boolean
    Protected m_RechnungVon As Integer
    Protected m_Skontoziel As Integer
    Protected m_Zahlziel As Integer
    Protected m_Hauswaehrung As String
    Protected m_Druckwaehrung As String
    Protected m_Sachbearbeiter As String
    Protected m_FiBuGebucht As Boolean
    Protected m_FiBuKonto As String
    Protected m_KST As String
    Protected m_MwSt As Double
    Protected m_ExtBemerkung As String
    Protected m_DruckBetrag As Double
    Protected m_Mahnen As Boolean
    ''' <summary>
    ''' Not loaded from the invoice row. It holds whatever GetOPBetrag or the OPBetrag setter last
    ''' stored.
    ''' </summary>
    Protected m_OPBetrag As Double
#End Region

#Region "Public Properties"
    '"Properties for table DebiVerw_Rechnungen"
    Public Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal value As String)
            m_RechNr = value
        End Set
    End Property
    Public Property ID() As Long
        Get
            Return m_ID
        End Get
        Set(ByVal value As Long)
            m_ID = value
        End Set
    End Property
    Public Property KdNr() As Integer
        Get
            Return m_KdNr
        End Get
        Set(ByVal value As Integer)
            m_KdNr = value
        End Set
    End Property
    Public Property VorgNr() As String
        Get
            Return m_VorgNr
        End Get
        Set(ByVal value As String)
            m_VorgNr = value
        End Set
    End Property
    Public Property RechDatum() As DateTime
        Get
            Return m_RechDatum
        End Get
        Set(ByVal value As DateTime)
            m_RechDatum = value
        End Set
    End Property
    Public Property Bankeinzug() As Boolean
        Get
            Return m_Bankeinzug
        End Get
        Set(ByVal value As Boolean)
            m_Bankeinzug = value
        End Set
    End Property
    Public Property RechnungVon() As Integer
        Get
            Return m_RechnungVon
        End Get
        Set(ByVal value As Integer)
            m_RechnungVon = value
        End Set
    End Property
    Public Property Skontoziel() As Integer
        Get
            Return m_Skontoziel
        End Get
        Set(ByVal value As Integer)
            m_Skontoziel = value
        End Set
    End Property
    Public Property Zahlziel() As Integer
        Get
            Return m_Zahlziel
        End Get
        Set(ByVal value As Integer)
            m_Zahlziel = value
        End Set
    End Property
    Public Property Hauswaehrung() As String
        Get
            Return m_Hauswaehrung
        End Get
        Set(ByVal value As String)
            m_Hauswaehrung = value
        End Set
    End Property
    Public Property Druckwaehrung() As String
        Get
            Return m_Druckwaehrung
        End Get
        Set(ByVal value As String)
            m_Druckwaehrung = value
        End Set
    End Property
    Public Property Sachbearbeiter() As String
        Get
            Return m_Sachbearbeiter
        End Get
        Set(ByVal value As String)
            m_Sachbearbeiter = value
        End Set
    End Property
    Public Property FiBuGebucht() As Boolean
        Get
            Return m_FiBuGebucht
        End Get
        Set(ByVal value As Boolean)
            m_FiBuGebucht = value
        End Set
    End Property
    Public Property FiBuKonto() As String
        Get
            Return m_FiBuKonto
        End Get
        Set(ByVal value As String)
            m_FiBuKonto = value
        End Set
    End Property
    Public Property KST() As String
        Get
            Return m_KST
        End Get
        Set(ByVal value As String)
            m_KST = value
        End Set
    End Property
    Public Property MwSt() As Double
        Get
            Return m_MwSt
        End Get
        Set(ByVal value As Double)
            m_MwSt = value
        End Set
    End Property
    Public Property ExtBemerkung() As String
        Get
            Return m_ExtBemerkung
        End Get
        Set(ByVal value As String)
            m_ExtBemerkung = value
        End Set
    End Property
    Public Property DruckBetrag() As Double
        Get
            Return m_DruckBetrag
        End Get
        Set(ByVal value As Double)
            m_DruckBetrag = value
        End Set
    End Property
    Public Property Mahnen() As Boolean
        Get
            Return m_Mahnen
        End Get
        Set(ByVal value As Boolean)
            m_Mahnen = value
        End Set
    End Property

    'Nicht-Spaltenhafte properties
    Public Property OPBetrag() As Double
        Get
            Return m_OPBetrag
        End Get
        Set(ByVal value As Double)
            m_OPBetrag = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Leaves RechNr Nothing, so Löschen does nothing until RechNr is set.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only stores the number. Call Nachlesen to load the other fields.
    ''' </summary>
    Public Sub New(ByVal RechNr As String)
        m_RechNr = RechNr
    End Sub

End Class
