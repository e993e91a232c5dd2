' Classifies order-number strings as internal placeholder entries (subtotals, VAT, additions, page
' breaks and similar) by comparing them against prefixes loaded once from the Vorgaben table. The
' constructor fills a keyed Collection from the connection. Each check then looks up its prefix in
' that Collection by key and tests it case-insensitively against strB, and IsInterneBestellnummer
' combines these checks.
Imports System.Data.SqlClient

Public Class clsInterneBestellnummern
    ''' <summary>
    ''' Maps placeholder keys such as PH_ZW to their "$"-prefixed values; filled only by DatenLaden,
    ''' so every check depends on the constructor having run against the table.
    ''' </summary>
    Dim objCol As Collection
    Dim m_Conn As SqlConnection

    Public Function IsAusführungsbeschreibung(strB As String) As Boolean
        ' InStr with CompareMethod.Text returns the 1-based position ignoring case, so "= 1" means
        ' strB starts with the marker; for example "$ausfbesch 3" matches.
        Return InStr(strB, "$AUSFBESCH", CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_ABRechnungen(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ABR")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_Addition(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ADD")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_Multiplikation(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_MULT")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_MultiplikationProz(strB As String) As Boolean
        ' Unlike the prefix checks, this requires the whole string to equal the stored value,
        ' ignoring case.
        Return UCase(strB) = UCase(objCol("PH_MULPROZ"))
    End Function

    Public Function IsBestellNummer_Zwischensumme(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ZW")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_ZwischensummeBuchen(strB As String) As Boolean
        Return UCase(strB) = UCase(objCol("PH_ZWBUCHEN"))
    End Function

    Public Function IsBestellNummer_SumMWST(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ZWMW")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_ZwischensummeFürProzent(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ZWSPROZ")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_Seitenvorschub(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_SEITENVORSCHUB")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_ZwischensummeFürSkonto(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_ZWSK")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_Sicherheitseinbehalt(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_SB")), CompareMethod.Text) = 1
    End Function

    Public Function IsBestellNummer_MWST(strB As String) As Boolean
        Return InStr(strB, CStr(objCol("PH_MWST")), CompareMethod.Text) = 1
    End Function

    Public Function IsInterneBestellnummer(strB As String) As Boolean
        Try
            ' Stored values all start with "$" because the query filters on it, so a string
            ' without that first character cannot match any prefix and the lookups are skipped.
            If Left(strB, 1) = "$" Then
                If IsBestellNummer_Zwischensumme(strB) Then Return True
                If IsBestellNummer_MWST(strB) Then Return True
                If IsBestellNummer_ABRechnungen(strB) Then Return True
                If InStr(strB, CStr(objCol("PH_ZWMW")), CompareMethod.Text) = 1 Then Return True
                If InStr(strB, CStr(objCol("PH_SB")), CompareMethod.Text) = 1 Then Return True
                If IsBestellNummer_Addition(strB) Then Return True
                If IsBestellNummer_Multiplikation(strB) Then Return True
                If InStr(strB, CStr(objCol("PH_ZWSK")), CompareMethod.Text) = 1 Then Return True
                If InStr(strB, CStr(objCol("PH_ZWSPROZ")), CompareMethod.Text) = 1 Then Return True
                If InStr(strB, CStr(objCol("PH_MULPROZ")), CompareMethod.Text) = 1 Then Return True
                If InStr(strB, CStr(objCol("PH_SEITENVORSCHUB")), CompareMethod.Text) = 1 Then Return True
                If InStr(strB, "$AUSFBESCH", CompareMethod.Text) = 1 Then Return True
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub New(myConn As SqlConnection)
        DatenLaden(myConn)
    End Sub

    Private Sub DatenLaden(objCon As SqlConnection)
        Dim objCmd As SqlCommand
        Dim objRec As SqlDataReader

        objCmd = New SqlCommand
        ' The connection must already be open; only AUFTR_PH_ rows whose value begins with "$" are
        ' loaded.
        objCmd.CommandText = "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname LIKE 'AUFTR_PH_%' AND Wert LIKE '$%'"
        objCmd.Connection = objCon
        objRec = objCmd.ExecuteReader()

        objCol = New Collection()

        While objRec.Read()
            ' Mid from position 7 drops the six-character "AUFTR_" prefix, so Feldname
            ' "AUFTR_PH_ZW" is stored under key "PH_ZW"; a duplicate key makes Add throw.
            objCol.Add(CType(objRec("Wert").ToString, Object), Mid(CType(objRec("Feldname"), String), 7, 200))
        End While
        objRec.Close()
    End Sub
End Class
