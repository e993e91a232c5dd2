' Represents one supplier invoice or credit note, identified by the pair RechNr and LiefNr, which
' every query and lookup passes together. Nachlesen loads the booking details from
' KrediVerw_Rechnungen. The deadline helpers count from ValutaDatum, which only Nachlesen sets, so
' it has to run first; otherwise they count from the default Date value. Amounts, RechDatum and
' IsGutschrift are set by the caller. Open amount, totals and bookings come from KreditorBase and
' KrediAllgemeinConnect, and ShowKreditor opens the invoice in the accounting module.
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein
Public Class KISKreditor
    Public Property RechNr As String
    Public Property LiefNr As Int32
    Public Property IsGutschrift As Boolean
    Public Property RechDatum As Date
    Public Property BetragNetto As Double
    Public Property BetragBrutto As Double
    Public Property ValutaDatum As DateTime
    Public Property BelegNr As String
    Public Property Bankeinzug As Boolean
    Public Property SkontoZiel As Integer
    Public Property ZahlZiel As Integer
    Public Property SkontoSatz As Double
    Public Property Druckwährung As String
    Public Property Sachbearbeiter As String
    Public Property Konto As String
    Public Property Kostenstelle As String
    Public Property UST As Double
    Public Property Kommission As String
    Public Property ZahlungGesperrt As Boolean

    Public Sub New(RechNr As String, LiefNr As Int32)
        Me.RechNr = RechNr
        Me.LiefNr = LiefNr
    End Sub

    ''' <summary>
    ''' Both RechNr and LiefNr must match. Only the first row is used, and when nothing is found the
    ''' properties stay as they were, ValutaDatum included.
    ''' </summary>
    Public Sub Nachlesen()
        Dim Prüfung As DataTable
        Dim Data As DataRow
        Dim cmdRechn As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmdRechn.CommandText = "SELECT * FROM KrediVerw_Rechnungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        cmdRechn.Parameters.AddWithValue("@RechNr", Me.RechNr)
        cmdRechn.Parameters.AddWithValue("@LiefNr", Me.LiefNr)
        Prüfung = KISConnect.SqlConnector.GetData(cmdRechn)
        If Prüfung IsNot Nothing AndAlso Prüfung.Rows.Count > 0 Then
            Data = Prüfung.Rows(0)
            Me.ValutaDatum = UtilDate.NZ(Data("ValutaDatum"))
            Me.BelegNr = UtilString.NZ(Data("BelegNr"))
            Me.Bankeinzug = UtilBool.NZ(Data("Bankeinzug"))
            Me.SkontoZiel = UtilInt.NZ(Data("SkontoZiel"))
            Me.ZahlZiel = UtilInt.NZ(Data("ZahlZiel"))
            Me.SkontoSatz = UtilDouble.NZ(Data("SkontoSatz"))
            Me.Druckwährung = UtilString.NZ(Data("Druckwährung"))
            Me.Sachbearbeiter = UtilString.NZ(Data("Sachbearbeiter"))
            Me.Konto = UtilString.NZ(Data("Konto"))
            Me.Kostenstelle = UtilString.NZ(Data("Kostenstelle"))
            Me.UST = UtilDouble.NZ(Data("UST"))
            Me.Kommission = UtilString.NZ(Data("Kommission"))
            Me.ZahlungGesperrt = UtilBool.NZ(Data("ZahlungGesperrt"))
        End If
    End Sub

    Public Function GetArtBezeichnung() As String
        If Me.IsGutschrift Then
            Return "Gutschrift"
        End If
        Return "Rechnung"
    End Function

    Public Function GetSkontoZielDatum() As Date
        ' Unlike the debtor class, deadlines count from ValutaDatum rather than RechDatum. A
        ' SkontoZiel of 0 or less, or above 3700, returns ValutaDatum unchanged.
        If Me.SkontoZiel > 3700 OrElse Me.SkontoZiel <= 0 Then Return Me.ValutaDatum
        Return Me.ValutaDatum.AddDays(Me.SkontoZiel)
    End Function

    Public Function GetZahlZielDatum() As Date
        ' Uses the same bounds for ZahlZiel: 30 gives ValutaDatum plus 30 days, and 0 or 4000
        ' gives ValutaDatum itself.
        If Me.ZahlZiel > 3700 OrElse Me.ZahlZiel <= 0 Then Return Me.ValutaDatum
        Return Me.ValutaDatum.AddDays(Me.ZahlZiel)
    End Function
    Public Function GetSkontoSatzBetrag() As Double
        ' SkontoSatz is a percentage of the gross amount. For example, BetragBrutto 119 with
        ' SkontoSatz 2 gives 119 × 0.02 = 2.38.
        Return Me.BetragBrutto * (Me.SkontoSatz / 100)
    End Function

    Public Function GetOPBetrag() As Double
        Return KreditorBase.GetOPBetrag(Me.RechNr, Me.LiefNr)
    End Function

    Public Function GetSummen() As DataTable
        Return KrediAllgemeinConnect.GetKreditoren_Summen(Me.RechNr, Me.LiefNr)
    End Function

    Public Function GetBuchungen() As DataTable
        Return KrediAllgemeinConnect.GetKreditoren_Buchungen(Me.RechNr, Me.LiefNr)
    End Function

    Public Sub ShowKreditor()
        ' The viewer opens only with a non-empty RechNr and a positive LiefNr. Anything else
        ' silently does nothing, without touching the licence or permission checks.
        If Not UtilString.IsStringLeer(Me.RechNr) AndAlso Me.LiefNr > 0 Then

            ' The module licence is checked before the access right, and failing either one ends
            ' the call without opening anything.
            If Not Basis.Registrierung.ModulFreigeschalten(Basis.Registrierung.Modul.Kreditoren, True) Then Exit Sub
            If Not Basis.ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.Kreditoren, True) Then Exit Sub
            Dim ha As New FiBu.Access.InteropStart
            ' The interop call takes the supplier number as a string, so LiefNr is converted with
            ' CStr.
            ha.ShowKreditor(Me.RechNr, CStr(Me.LiefNr))
        End If
    End Sub
End Class
