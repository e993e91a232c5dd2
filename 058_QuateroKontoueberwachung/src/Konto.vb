Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' A bank or cash account of the account watch (Auftrag_Kreditoren_KtoStammdaten) with the
''' booking month its cash-book entries go to.
''' </summary>
Public Class Konto

    Public Property ID As Integer
    Public Property Kontoname As String
    Public Property BuchungsMonat As Date

    Public Sub New(ByVal ID As Integer)
        Me.ID = ID
    End Sub

    Public Sub Nachlesen()
        Dim bank As New Bankkonto(ID)
        bank.Nachlesen()
        Kontoname = bank.Kontoname
        BuchungsMonat = bank.AktBuchungsMonat
    End Sub

    ''' <summary>The account's current booking month as its master data holds it.</summary>
    Public Function GetAktBuchungsMonat() As Date
        Return UtilDate.NZ(KontoüConnect.SqlConnector.GetOneValue("SELECT AktBuchungsMonat FROM Auftrag_Kreditoren_KtoStammdaten WHERE ID=" & ID), Date.Today)
    End Function

    ''' <summary>The next voucher number of the booking month: the highest one plus 1, else the account's start number.</summary>
    Public Function GetNextBelegNr() As Integer
        Dim cmd = KontoüConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT MAX(BelegNr) FROM KassenbuchVorgänge WHERE KontoNr=@KontoNr AND BuchungsJahr=@Jahr AND BuchungsMonat=@Monat"
        cmd.Parameters.AddWithValue("@KontoNr", ID)
        cmd.Parameters.AddWithValue("@Jahr", BuchungsMonat.Year)
        cmd.Parameters.AddWithValue("@Monat", BuchungsMonat.Month)
        Dim letzte As Integer = UtilInt.NZ(KontoüConnect.SqlConnector.GetOneValue(cmd))
        If letzte = 0 Then
            Dim bank As New Bankkonto(ID)
            bank.Nachlesen()
            Return Math.Max(bank.StartbelegNr, 1)
        End If
        Return letzte + 1
    End Function

    Public Function GetWährung() As Waehrung
        Dim bank As New Bankkonto(ID)
        bank.Nachlesen()
        If UtilString.IsStringLeer(bank.WKZ) Then Return Waehrung.GetHauswaehrung()
        Return Waehrung.GetWaehrung(bank.WKZ)
    End Function

End Class
