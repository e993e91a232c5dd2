Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Imports the German banks (the Bundesbank's bank code file, fixed-width lines) into AdrBanken
''' and fills IBAN and BIC of the addresses that hold a bank code and an account number.
''' </summary>
Public Class BankdateiProvider

    Public Delegate Sub DelWriteLogText(ByVal nText As String)

    Private Const cKey_Bankdatei As String = "Bankdatei"

    ''' <summary>The last file imported, by default BLZ.txt in the CFG folder of the data path.</summary>
    Public Property BankFileName As String = VorgabeStr.GetVorgabewert(cKey_Bankdatei, App.ProgPfad.CFGPfad & "BLZ.txt")

    Public Function BankdateiBereitsEingelesen() As Boolean
        Return UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM AdrBanken")) > 0
    End Function

    ''' <summary>
    ''' Reads BankFileName into AdrBanken; with Ersetzen the banks imported before are removed
    ''' first. A missing file imports nothing.
    ''' </summary>
    Public Sub BankdateiEinspielen(ByVal Ersetzen As Boolean)
        If Not File.Exists(BankFileName) Then Exit Sub
        If Ersetzen Then DbConnect.SqlConnector.RunSql("DELETE FROM AdrBanken")
        Dim cmd As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO AdrBanken ([Bankleitzahl], [Merkmal], [Bezeichnung], [PLZ], [Ort], [Kurzbezeichnung], [BIC]) VALUES (@BLZ, @Merkmal, @Bez, @PLZ, @Ort, @Kurz, @BIC)"
        ' Positions of the fields in a line of the bank code file.
        For Each line As String In File.ReadAllLines(BankFileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            If line.Length < 150 Then Continue For
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@BLZ", line.Substring(0, 8))
            cmd.Parameters.AddWithValue("@Merkmal", line.Substring(8, 1))
            cmd.Parameters.AddWithValue("@Bez", line.Substring(9, 58).Trim())
            cmd.Parameters.AddWithValue("@PLZ", line.Substring(67, 5).Trim())
            cmd.Parameters.AddWithValue("@Ort", line.Substring(72, 35).Trim())
            cmd.Parameters.AddWithValue("@Kurz", line.Substring(107, 27).Trim())
            cmd.Parameters.AddWithValue("@BIC", line.Substring(139, 11).Trim())
            cmd.ExecuteNonQuery()
        Next
        VorgabeStr.SaveVorgabewert(cKey_Bankdatei, BankFileName)
    End Sub

    Private Function AdressenFilter(ByVal MitÜberschreiben As Boolean) As String
        Return " FROM Adressen WHERE ISNULL(BLZ,'')<>'' AND ISNULL(BankKontoNummer,'')<>''" &
               If(MitÜberschreiben, "", " AND ISNULL(IBAN,'')=''")
    End Function

    ''' <summary>The addresses that a reorganisation would fill: only those without IBAN unless overwriting.</summary>
    Public Function GetAnzahlAdressSätze(ByVal MitÜberschreiben As Boolean) As Integer
        Return UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*)" & AdressenFilter(MitÜberschreiben)))
    End Function

    ''' <summary>Computes IBAN and looks up the BIC for each address; each one is logged.</summary>
    Public Sub ReorgAdressenToIBANandBIC(ByVal WriteLog As DelWriteLogText, ByVal MitÜberschreiben As Boolean)
        Dim dt As DataTable = DbConnect.SqlConnector.GetData("SELECT Nummer, Gruppe, Name1, BLZ, BankKontoNummer" & AdressenFilter(MitÜberschreiben))
        Dim cmd As SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
        For Each row As DataRow In dt.Rows
            Dim blz As String = UtilString.NZ(row("BLZ")).Replace(" ", "")
            Dim iban As String = GetIBAN(blz, UtilString.NZ(row("BankKontoNummer")).Replace(" ", ""))
            If iban Is Nothing Then
                WriteLog(row("Nummer") & " " & UtilString.NZ(row("Name1")) & ": Bankleitzahl oder Kontonummer ungültig")
                Continue For
            End If
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT TOP 1 [BIC] FROM AdrBanken WHERE [Bankleitzahl]=@BLZ AND ISNULL([BIC],'')<>'' ORDER BY [Merkmal]"
            cmd.Parameters.AddWithValue("@BLZ", blz)
            Dim bic As String = UtilString.NZ(cmd.ExecuteScalar())
            cmd.CommandText = "UPDATE Adressen SET IBAN=@IBAN, BIC=@BIC WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
            cmd.Parameters.AddWithValue("@IBAN", iban)
            cmd.Parameters.AddWithValue("@BIC", bic)
            cmd.Parameters.AddWithValue("@Nummer", row("Nummer"))
            cmd.Parameters.AddWithValue("@Gruppe", row("Gruppe"))
            cmd.ExecuteNonQuery()
            WriteLog(row("Nummer") & " " & UtilString.NZ(row("Name1")) & ": " & iban & " " & bic)
        Next
    End Sub

    ''' <summary>
    ''' The German IBAN of an account: DE, two check digits (ISO 7064 mod 97-10), the bank code and
    ''' the account number padded to ten digits. Nothing when either is not a number of its length.
    ''' </summary>
    Public Shared Function GetIBAN(ByVal BLZ As String, ByVal Kontonummer As String) As String
        If BLZ.Length <> 8 OrElse Kontonummer.Length = 0 OrElse Kontonummer.Length > 10 OrElse
           Not (BLZ & Kontonummer).All(AddressOf Char.IsDigit) Then Return Nothing
        Dim bban As String = BLZ & Kontonummer.PadLeft(10, "0"c)
        Dim rest As Integer = 0
        ' D = 13, E = 14, then 00 for the check digits
        For Each ch As Char In bban & "131400"
            rest = (rest * 10 + AscW(ch) - AscW("0"c)) Mod 97
        Next
        Dim pruef As Integer = 98 - rest
        Return "DE" & pruef.ToString("00") & bban
    End Function

End Class
