' Represents one customer invoice or credit note, keyed by its invoice number. Nachlesen fills the
' booking details from the DebiVerw_Rechnungen table. The date helpers derive the discount and
' payment deadlines from RechDatum. The remaining Get methods pass RechNr to DebitorBase or
' DebiAllgemeinConnect for their figures. RechDatum, KdNr, IsGutschrift and both amounts are not
' loaded here, so the caller sets them, and ShowDebitor opens the invoice in the accounting module
' after licence and permission checks.
Imports Quatero.Basis.Datentypen
Imports Quatero.Debitoren.Allgemein

Public Class KISDebitor
    Public Property RechNr As String
    Public Property KdNr As Int32
    Public Property IsGutschrift As Boolean
    Public Property RechDatum As Date
    Public Property BetragNetto As Double
    Public Property BetragBrutto As Double
    Public Property Bankeinzug As Boolean
    Public Property Mahnen As Boolean
    Public Property Konto As String
    Public Property VorgNr As String
    Public Property ZahlungsZiel As Integer
    Public Property SkontoZiel As Integer
    Public Property ExtBemerkung As String
    Public Property Sachbearbeiter As String
    Public Property Kostenstelle As String
    Public Property UST As Double
    Public Property Druckwährung As String

    Public Sub New(RechNr As String)
        Me.RechNr = RechNr
    End Sub
    ''' <summary>
    ''' Only the first matching row is read. If the query returns Nothing or no rows, every property
    ''' keeps its current value. Each column passes through the matching NZ helper before it is
    ''' assigned.
    ''' </summary>
    Public Sub Nachlesen()
        Dim cmdDebitor As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmdDebitor.CommandText = "SELECT * FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        cmdDebitor.Parameters.AddWithValue("@RechNr", Me.RechNr)
        Dim tb As DataTable = KISConnect.SqlConnector.GetData(cmdDebitor)
        If tb IsNot Nothing AndAlso tb.Rows.Count > 0 Then
            Dim rw As DataRow
            rw = tb.Rows(0)
            Me.Bankeinzug = UtilBool.NZ(rw("Bankeinzug"))
            Me.Mahnen = UtilBool.NZ(rw("Mahnen"))
            Me.Konto = UtilString.NZ(rw("Konto"))
            Me.VorgNr = UtilString.NZ(rw("VorgNr"))
            Me.ZahlungsZiel = UtilInt.NZ(rw("ZahlungsZiel"))
            Me.SkontoZiel = UtilInt.NZ(rw("SkontoZiel"))
            Me.ExtBemerkung = UtilString.NZ(rw("ExtBemerkung"))
            Me.Sachbearbeiter = UtilString.NZ(rw("Sachbearbeiter"))
            Me.Kostenstelle = UtilString.NZ(rw("Kostenstelle"))
            Me.UST = UtilDouble.NZ(rw("UST"))
            Me.Druckwährung = UtilString.NZ(rw("Druckwährung"))
        End If
    End Sub
    Public Function GetSkontoZielDatum() As Date
        ' A SkontoZiel of zero or less, or above 3700, yields RechDatum itself. Otherwise the
        ' value is added as days, so 14 gives RechDatum plus 14 days.
        If Me.SkontoZiel > 3700 OrElse Me.SkontoZiel <= 0 Then Return Me.RechDatum
        Return Me.RechDatum.AddDays(Me.SkontoZiel)
    End Function
    Public Function GetZahlZielDatum() As Date
        ' Uses the same bounds as the discount date, applied to ZahlungsZiel: 30 gives RechDatum
        ' plus 30 days, and 0 gives RechDatum.
        If Me.ZahlungsZiel > 3700 OrElse Me.ZahlungsZiel <= 0 Then Return Me.RechDatum
        Return Me.RechDatum.AddDays(Me.ZahlungsZiel)
    End Function
    Public Function GetFälligkeitsDatum() As Date
        ' The due date comes from DebitorBase, and UtilDate.NZ receives the fixed date literal as
        ' the fallback for that result.
        Return UtilDate.NZ(DebitorBase.GetFälligkeitsDatum(Me.RechNr), #12/31/1899#)
    End Function
    Public Function GetDebitorMahnstufe() As Int32
        Return DebitorBase.GetDebitorMahnstufe(Me.RechNr)
    End Function
    Public Function GetVertragsZeiten() As DateRange
        Return DebitorBase.GetVertragsZeiten(Me.RechNr)
    End Function
    Public Function GetOPBetrag() As Double
        Return DebitorBase.GetOPBetrag(Me.RechNr)
    End Function
    Public Function GetArtBezeichnung() As String
        If Me.IsGutschrift Then
            Return "Gutschrift"
        End If
        Return "Rechnung"
    End Function
    Public Function GetSummen() As DataTable
        Return DebiAllgemeinConnect.GetDebitoren_Summen(Me.RechNr)
    End Function
    Public Function GetBuchungen() As DataTable
        Return DebiAllgemeinConnect.GetDebitoren_Buchungen(Me.RechNr)
    End Function
    Public Sub ShowDebitor()
        ' Without an invoice number there is nothing to open, so the method returns before any
        ' licence or permission check runs.
        If UtilString.IsStringLeer(Me.RechNr) Then
            Exit Sub
        End If

        ' Either debtor module variant must be enabled. Because of AndAlso, the second check runs
        ' only when the first reports the module as not enabled.
        If Not Basis.Registrierung.ModulFreigeschalten(Basis.Registrierung.Modul.DebitorenOhneMahnwesen, False) AndAlso
           Not Basis.Registrierung.ModulFreigeschalten(Basis.Registrierung.Modul.DebitorenMitMahnwesen, True) Then Exit Sub
        If Not Basis.ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.Debitoren, True) Then Exit Sub
        ' The accounting viewer is started only after the licence and access-right checks have
        ' both passed.
        Dim ha As New FiBu.Access.InteropStart
        ha.ShowDebitor(Me.RechNr)
    End Sub
End Class
