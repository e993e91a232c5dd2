' Holds one cash-book entry and writes it, plus its link to a customer or supplier invoice, into
' the tables KassenbuchVorgänge, KassenbuchDebitoren and KassenbuchKreditoren. The key is BelegNr,
' KontoNr and the year and month of BuchungsMonat. Each database method builds its own command
' from KontoüConnect.SqlConnector, binds the key fields from the instance and writes Mandant 1.
' Callers fill the properties first, then call Anlegen and, where needed, a link method. The
' Eintragen methods first delete any link stored under the key, so calling them again replaces the
' link instead of adding a second one.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' Ein Kassenbucheintrag mit Verknüpfungen zu Debitoren- und Kreditoren-Rechnungen.
''' </summary>
Public Class KontoBeleg


    ''' <summary>
    ''' BelegNr, KontoNr and BuchungsMonat form the key that every SQL statement here binds, except
    ''' BereitsGebucht. Only the year and month of BuchungsMonat reach the database, so two dates in
    ''' the same month give the same key.
    ''' </summary>
    Private m_BelegNr As Integer
    Private m_KontoNr As Integer
    Private m_BuchungsMonat As Date
    ''' <summary>
    ''' Anlegen never writes this field. Only the property setter and ExistsKreditor fill it, and
    ''' ExistsKreditor overwrites it with the LieferantNr it reads.
    ''' </summary>
    Private m_LiefNr As String
    Private m_RechNr As String
    ''' <summary>
    ''' BereitsGebucht compares Einzahlung whenever it is above zero and Auszahlung in every other
    ''' case.
    ''' </summary>
    Private m_Einzahlung As Double
    Private m_Auszahlung As Double

    ''' <summary>
    ''' Stored with its day, unlike BuchungsMonat, and BereitsGebucht matches it exactly.
    ''' </summary>
    Private m_BelegDatum As Date
    Private m_KST1 As String
    Private m_KST2 As String
    Private m_Skonto As Double
    Private m_UST As Double
    Private m_Verwendungszweck As String
    ''' <summary>
    ''' Holds the first value that is not Nothing assigned through Verwendungszweck; later
    ''' assignments change only m_Verwendungszweck.
    ''' </summary>
    Private m_VerwendungszweckOriginal As String

    Private m_Gegenkonto As String



    ''' <summary>
    ''' Leaves the key at zero and the default Date, which would give year 1 and month 1, so the key
    ''' properties must be set before any database method runs.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Sets only the key. Amounts, texts and BelegDatum keep their defaults until the properties
    ''' are set.
    ''' </summary>
    Public Sub New(ByVal BelegNr As Integer, ByVal KontoNr As Integer, ByVal BuchungsMonat As Date)
        m_BelegNr = BelegNr
        m_KontoNr = KontoNr
        m_BuchungsMonat = BuchungsMonat
    End Sub


    ''' <summary>
    ''' Legt einen neuen Beleg im Kassenbuch an.
    ''' </summary>
    Public Function Anlegen() As Boolean
        ' Any exception from building or running the insert is shown in the error box and turned
        ' into False. Nothing is rethrown, so callers must check the return value.
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

            ' Mandant is fixed at 1. Year and month are split from BuchungsMonat: a BuchungsMonat
            ' in March is stored as BuchungsMonat 3 plus that date's year.
            SqlCmd.CommandText = _
                "INSERT INTO KassenbuchVorgänge (Mandant, BelegNr, KontoNr, BuchungsJahr, BuchungsMonat, " & _
                                                "Einzahlung, Auszahlung, RechNr, BelegDatum, KST1, " & _
                                                "KST2, Skonto, UST, Verwendungszweck, Gegenkonto) " & _
                " VALUES(1, @BelegNr, @KontoNr, @BuchungsJahr, @BuchungsMonat, " & _
                                              "@Einzahlung, @Auszahlung, @RechNr, @BelegDatum, @KST1, " & _
                                              "@KST2, @Skonto, @UST, @Verwendungszweck, @Gegenkonto)"

            SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
            SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
            SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
            SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)
            SqlCmd.Parameters.AddWithValue("@Einzahlung", m_Einzahlung)
            SqlCmd.Parameters.AddWithValue("@Auszahlung", m_Auszahlung)
            ' Text fields pass UtilString.NZ and are then limited by UtilString.Left to 20
            ' (RechNr), 10 (KST1, KST2), 100 (Verwendungszweck) and 12 (Gegenkonto) characters. A
            ' 120-character Verwendungszweck is stored as its first 100.
            SqlCmd.Parameters.AddWithValue("@RechNr", UtilString.Left(UtilString.NZ(m_RechNr), 20))
            SqlCmd.Parameters.AddWithValue("@BelegDatum", m_BelegDatum)
            SqlCmd.Parameters.AddWithValue("@KST1", UtilString.Left(UtilString.NZ(m_KST1), 10))
            SqlCmd.Parameters.AddWithValue("@KST2", UtilString.Left(UtilString.NZ(m_KST2), 10))
            ' Skonto and UST pass through UtilDouble.NZ before binding, like the texts above.
            SqlCmd.Parameters.AddWithValue("@Skonto", UtilDouble.NZ(m_Skonto))
            SqlCmd.Parameters.AddWithValue("@UST", UtilDouble.NZ(m_UST))
            SqlCmd.Parameters.AddWithValue("@Verwendungszweck", UtilString.Left(UtilString.NZ(m_Verwendungszweck), 100))
            SqlCmd.Parameters.AddWithValue("@Gegenkonto", UtilString.Left(UtilString.NZ(m_Gegenkonto), 12))

            SqlCmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("KontoBeleg", "Anlegen", ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Legt die Verknüpfung zu einer Debitoren-Rechnung an.
    ''' </summary>
    Public Function DebitorVerknüpfungEintragen(ByVal RechNr As String) As Boolean
        ' The parameters are bound on this command before the delete runs.
        ' DebitorVerknüpfungEntfernen builds its own command, so the two do not share parameters.
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
            SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
            SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
            SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)
            SqlCmd.Parameters.AddWithValue("@RechNr", RechNr)

            ' evtl. vorhandenen Eintrag entfernen
            DebitorVerknüpfungEntfernen()

            ' neuen Eintrag anlegen
            SqlCmd.CommandText = _
                "INSERT INTO KassenbuchDebitoren (Mandant, BelegNr, KontoNr, BuchungsJahr, BuchungsMonat, RechNr) " & _
                " VALUES(1, @BelegNr, @KontoNr, @BuchungsJahr, @BuchungsMonat, @RechNr)"
            ' Runs after DebitorVerknüpfungEntfernen returns. If that delete failed, it has
            ' already shown its own error box, and its False result is not checked here, so the
            ' insert is still attempted.
            SqlCmd.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("KontoBeleg", "DebitorVerknüpfungEintragen", ex)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Löscht die Verknüpfung zu einer Debitoren-Rechnung.
    ''' </summary>
    Public Function DebitorVerknüpfungEntfernen() As Boolean
        ' Removes every Mandant 1 row for this key, whatever its RechNr. When no row exists, the
        ' delete affects zero rows and the method still returns True.
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
            SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
            SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
            SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)

            SqlCmd.CommandText = "DELETE FROM KassenbuchDebitoren WHERE " & _
                    "Mandant=1 AND BelegNr=@BelegNr AND KontoNr=@KontoNr AND " & _
                    "BuchungsJahr=@BuchungsJahr AND BuchungsMonat=@BuchungsMonat"

            SqlCmd.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("KontoBeleg", "DebitorVerknüpfungEntfernen", ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Legt die Verknüpfung zu einer Kreditoren-Rechnung an.
    ''' </summary>
    Public Function KreditorVerknüpfungEintragen(ByVal RechNr As String, ByVal LiefNr As Integer) As Boolean
        ' LiefNr arrives as an Integer and is written to the LieferantNr column. The String field
        ' m_LiefNr is not touched here.
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
            SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
            SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
            SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)
            SqlCmd.Parameters.AddWithValue("@LieferantNr", LiefNr)
            SqlCmd.Parameters.AddWithValue("@RechNr", RechNr)

            ' evtl. vorhandenen Eintrag entfernen
            KreditorVerknüpfungEntfernen()

            ' neuen Eintrag anlegen
            SqlCmd.CommandText = _
                "INSERT INTO KassenbuchKreditoren (Mandant, BelegNr, KontoNr, BuchungsJahr, BuchungsMonat, LieferantNr, RechNr) " & _
                " VALUES(1, @BelegNr, @KontoNr, @BuchungsJahr, @BuchungsMonat, @LieferantNr, @RechNr)"
            ' As in DebitorVerknüpfungEintragen, this insert follows the delete even when the
            ' delete returned False.
            SqlCmd.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("KontoBeleg", "KreditorVerknüpfungEintragen", ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Löscht die Verknüpfung zu einer Kreditoren-Rechnung.
    ''' </summary>
    Public Function KreditorVerknüpfungEntfernen() As Boolean
        Try
            Dim SqlCmd As SqlClient.SqlCommand
            SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
            SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
            SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
            SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)

            ' Like the debitor delete, the condition has no RechNr or LieferantNr, so every
            ' supplier link for the key is removed.
            SqlCmd.CommandText = "DELETE FROM KassenbuchKreditoren WHERE " & _
                    "Mandant=1 AND BelegNr=@BelegNr AND KontoNr=@KontoNr AND " & _
                    "BuchungsJahr=@BuchungsJahr AND BuchungsMonat=@BuchungsMonat"
            SqlCmd.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            EvrovanErrorBox.Show("KontoBeleg", "KreditorVerknüpfungEntfernen", ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Prüft, ob es zu einer Eingabe einen Debitor mit der entsprechenden Rechnungsnummer gibt.
    ''' </summary>
    Public Function ExistsDebitor() As Boolean
        ' There is no Try block here, so database errors reach the caller instead of the error
        ' box. The match uses the key plus the current RechNr, without a Mandant condition.
        Dim SqlCmd As SqlClient.SqlCommand
        SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

        SqlCmd.CommandText = "SELECT BelegNr FROM KassenbuchDebitoren WHERE " & _
                " BelegNr=@BelegNr AND KontoNr=@KontoNr AND BuchungsJahr=@BuchungsJahr AND " & _
                " BuchungsMonat=@BuchungsMonat AND RechNr=@RechNr"

        SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
        SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
        SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
        SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)
        SqlCmd.Parameters.AddWithValue("@RechNr", m_RechNr)

        Dim BelegNr As String
        BelegNr = KontoüConnect.SqlConnector.GetOneValue(SqlCmd)

        ' Returns True when UtilString.NZ of the first value read is not empty; a matching row
        ' counts as found.
        If UtilString.NZ(BelegNr) = "" Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Prüft, ob es zu einer Eingabe einen Kreditor mit der entsprechenden Rechnungsnummer gibt.
    ''' </summary>
    Public Function ExistsKreditor() As Boolean
        Dim SqlCmd As SqlClient.SqlCommand
        SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

        SqlCmd.CommandText = "SELECT LieferantNr FROM KassenbuchKreditoren WHERE " & _
                " BelegNr=@BelegNr AND KontoNr=@KontoNr AND BuchungsJahr=@BuchungsJahr AND " & _
                " BuchungsMonat=@BuchungsMonat AND RechNr=@RechNr"

        SqlCmd.Parameters.AddWithValue("@BelegNr", m_BelegNr)
        SqlCmd.Parameters.AddWithValue("@KontoNr", m_KontoNr)
        SqlCmd.Parameters.AddWithValue("@BuchungsJahr", m_BuchungsMonat.Year)
        SqlCmd.Parameters.AddWithValue("@BuchungsMonat", m_BuchungsMonat.Month)
        SqlCmd.Parameters.AddWithValue("@RechNr", m_RechNr)

        ' Side effect: the value read replaces m_LiefNr, so after a hit LiefNr holds the stored
        ' LieferantNr. When no row matches, LiefNr holds whatever GetOneValue returns for that
        ' case.
        m_LiefNr = KontoüConnect.SqlConnector.GetOneValue(SqlCmd)

        If UtilString.NZ(m_LiefNr) = "" Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Prüft, ob eine Zahlung bereits im Kassenbuch vorhanden ist.
    ''' </summary>
    Public Function BereitsGebucht() As Boolean
        Dim SqlCmd As SqlClient.SqlCommand
        SqlCmd = KontoüConnect.SqlConnector.CreateSqlCommand()

        ' Chooses the column by the amount. Einzahlung 25 searches Einzahlung=25. Einzahlung 0
        ' with Auszahlung 50 searches Auszahlung=50. If both are zero, the query looks for
        ' Auszahlung=0.
        If m_Einzahlung > 0 Then
            ' Einnahme
            SqlCmd.CommandText = "SELECT count(*) As Anzahl FROM KassenbuchVorgänge " & _
                    "WHERE Einzahlung=@Betrag AND Verwendungszweck=@VZ AND BelegDatum=@BelegDatum"
            SqlCmd.Parameters.AddWithValue("@Betrag", m_Einzahlung)
        Else
            ' Ausgabe
            SqlCmd.CommandText = "SELECT count(*) As Anzahl FROM KassenbuchVorgänge " & _
                    "WHERE Auszahlung=@Betrag AND Verwendungszweck=@VZ AND BelegDatum=@BelegDatum"
            SqlCmd.Parameters.AddWithValue("@Betrag", m_Auszahlung)
        End If

        ' Matches on the current Verwendungszweck, not VerwendungszweckOriginal, and on the exact
        ' BelegDatum. No key field is bound into the condition, so entries of any account or month
        ' count.
        SqlCmd.Parameters.AddWithValue("@VZ", m_Verwendungszweck)
        SqlCmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        SqlCmd.Parameters.AddWithValue("@BelegDatum", m_BelegDatum)

        Dim Anzahl As Integer
        ' The count passes UtilInt.NZ. Any count above zero means the payment is treated as
        ' already booked.
        Anzahl = UtilInt.NZ(KontoüConnect.SqlConnector.GetOneValue(SqlCmd))

        If Anzahl > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Fügt einen Programmlog-Eintrag hinzu, um Änderungen nachvollziehen zu können.
    ''' </summary>
    Public Sub GelöschtProgLogAnlegen()
        ' Only writes the log entry; it deletes nothing itself. It reads the public properties, so
        ' they must still hold the entry's values when it runs.
        Dim Text As String

        ' BuchungsMonat passes UtilDate.NZ with a fixed fallback date and is printed as a short
        ' date in the current culture. The amounts use default Double formatting, and missing
        ' texts pass UtilString.NZ.
        Text = _
            String.Format( _
                "Beleg gelöscht: BelegNr {0} Konto {1} im Monat {2} mit Verwendungszweck {3} und " & _
                "Einnahme {4}, Ausgabe {5}, RechNr {6}", _
                Me.BelegNr, _
                Me.KontoNr, _
                UtilDate.NZ(Me.BuchungsMonat, #1/1/1900#).ToShortDateString(), _
                UtilString.NZ(Me.Verwendungszweck), _
                Me.Einzahlung, _
                Me.Auszahlung, _
                UtilString.NZ(Me.RechNr))

        ' Logged under the Kassenbuch module with importance kritisch.
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kassenbuch, Text, ProgLog.Wichtigkeit.kritisch)
    End Sub


#Region "Properties"

    Public Property BelegNr() As Integer
        Get
            Return m_BelegNr
        End Get
        Set(ByVal Value As Integer)
            m_BelegNr = Value
        End Set
    End Property


    Public Property KontoNr() As Integer
        Get
            Return m_KontoNr
        End Get
        Set(ByVal Value As Integer)
            m_KontoNr = Value
        End Set
    End Property


    ''' <summary>
    ''' Anlegen and the link methods use only this date's year and month, while
    ''' GelöschtProgLogAnlegen prints the whole date.
    ''' </summary>
    Public Property BuchungsMonat() As Date
        Get
            Return m_BuchungsMonat
        End Get
        Set(ByVal Value As Date)
            m_BuchungsMonat = Value
        End Set
    End Property


    ''' <summary>
    ''' A String, while KreditorVerknüpfungEintragen takes the supplier number as an Integer
    ''' parameter instead of reading this property.
    ''' </summary>
    Public Property LiefNr() As String
        Get
            Return m_LiefNr
        End Get
        Set(ByVal Value As String)
            m_LiefNr = Value
        End Set
    End Property


    Public Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal Value As String)
            m_RechNr = Value
        End Set
    End Property


    Public Property Einzahlung() As Double
        Get
            Return m_Einzahlung
        End Get
        Set(ByVal Value As Double)
            m_Einzahlung = Value
        End Set
    End Property


    Public Property Auszahlung() As Double
        Get
            Return m_Auszahlung
        End Get
        Set(ByVal Value As Double)
            m_Auszahlung = Value
        End Set
    End Property


    Public Property BelegDatum() As Date
        Get
            Return m_BelegDatum
        End Get
        Set(ByVal Value As Date)
            m_BelegDatum = Value
        End Set
    End Property


    Public Property KST1() As String
        Get
            Return m_KST1
        End Get
        Set(ByVal Value As String)
            m_KST1 = Value
        End Set
    End Property


    Public Property KST2() As String
        Get
            Return m_KST2
        End Get
        Set(ByVal Value As String)
            m_KST2 = Value
        End Set
    End Property


    Public Property Skonto() As Double
        Get
            Return m_Skonto
        End Get
        Set(ByVal Value As Double)
            m_Skonto = Value
        End Set
    End Property


    Public Property UST() As Double
        Get
            Return m_UST
        End Get
        Set(ByVal Value As Double)
            m_UST = Value
        End Set
    End Property


    Public Property Verwendungszweck() As String
        Get
            Return m_Verwendungszweck
        End Get
        Set(ByVal Value As String)
            ' Also feeds VerwendungszweckOriginal, whose setter keeps only the first value, so
            ' later edits leave the original untouched.
            m_Verwendungszweck = Value
            Me.VerwendungszweckOriginal = Value
        End Set
    End Property


    Public Property VerwendungszweckOriginal() As String
        Get
            Return m_VerwendungszweckOriginal
        End Get
        Set(ByVal Value As String)
            ' Assigning "A" and then "B" through Verwendungszweck leaves Verwendungszweck "B" and
            ' VerwendungszweckOriginal "A". A direct assignment here is ignored once a value is
            ' held.
            If m_VerwendungszweckOriginal Is Nothing Then
                m_VerwendungszweckOriginal = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Anlegen writes at most 12 characters of this value.
    ''' </summary>
    Public Property Gegenkonto() As String
        Get
            Return m_Gegenkonto
        End Get
        Set(ByVal Value As String)
            m_Gegenkonto = Value
        End Set
    End Property

#End Region

End Class
