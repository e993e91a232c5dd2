' Recognises placeholder order numbers, which begin with "$", by their prefix. The constructor
' reads each prefix from the Vorgaben rows named AUFTR_PH_* and keys it by the name without its
' first six characters. It inserts a default prefix for any of the twelve known names that is
' missing. The IsBestellNummer_* functions look a prefix up by that key and test whether the
' number starts with it (or, for MULPROZ and ZWBUCHEN, equals it). IsInterneBestellnummer runs
' these tests in turn. Option Compare Text makes the string comparisons in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class clsInterneBestellnummern
#Region " Declarations "
    ''' <summary>
    ''' Maps keys such as "PH_ZW" to their prefix. Only DatenLaden fills it, and a lookup with a key
    ''' that is absent throws.
    ''' </summary>
    Private objCol As Collection
#End Region


#Region " Check if BestellNummer Interne "

    Function IsAusführungsbeschreibung(strB As String) As Boolean
        Return InStr(strB, "$AUSFBESCH", CompareMethod.Text) = 1
    End Function

    ''' <summary>
    ''' InStr returning 1 means the prefix sits at the very start; "X$AB" gives position 2 for "$AB"
    ''' and so False.
    ''' </summary>
    Function IsBestellNummer_ABRechnungen(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ABR"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_Addition(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ADD"), CompareMethod.Text) = 1
    End Function


    ''' <summary>
    ''' With the default prefixes, "$MULPROZ" also starts with "$MUL" and passes here. Where the two
    ''' must be told apart, test IsBestellNummer_MultiplikationProz first.
    ''' </summary>
    Function IsBestellNummer_Multiplikation(strB As String) As Boolean
        Return InStr(strB, objCol("PH_MULT"), CompareMethod.Text) = 1
    End Function

    ''' <summary>
    ''' Whole-string equality, so "$MULPROZ5" fails here but still passes the "$MUL" prefix test.
    ''' </summary>
    Function IsBestellNummer_MultiplikationProz(strB As String) As Boolean
        Return UCase(strB) = UCase(objCol("PH_MULPROZ"))
    End Function

    ''' <summary>
    ''' With the defaults, "$SUMBUCHEN" also starts with "$SUM" and passes here, so check
    ''' IsBestellNummer_ZwischensummeBuchen first to separate the two.
    ''' </summary>
    Function IsBestellNummer_Zwischensumme(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ZW"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_ZwischensummeBuchen(strB As String) As Boolean
        Return UCase(strB) = UCase(objCol("PH_ZWBUCHEN"))
    End Function

    Function IsBestellNummer_SumMWST(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ZWMW"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_ZwischensummeFürProzent(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ZWSPROZ"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_Seitenvorschub(strB As String) As Boolean
        Return InStr(strB, objCol("PH_SEITENVORSCHUB"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_ZwischensummeFürSkonto(strB As String) As Boolean
        Return InStr(strB, objCol("PH_ZWSK"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_Sicherheitseinbehalt(strB As String) As Boolean
        Return InStr(strB, objCol("PH_SB"), CompareMethod.Text) = 1
    End Function

    Function IsBestellNummer_MWST(strB As String) As Boolean
        Return InStr(strB, objCol("PH_MWST"), CompareMethod.Text) = 1

    End Function

    ''' <summary>
    ''' Every match returns True, so the order only decides which lookup runs first. If a lookup
    ''' throws because its key is absent, the Catch returns False without trying the remaining
    ''' tests.
    ''' </summary>
    Function IsInterneBestellnummer(strB As String) As Boolean
        Try

            If Left(strB, 1) = "$" Then

                If IsBestellNummer_Zwischensumme(strB) Then
                    Return True
                ElseIf IsBestellNummer_MWST(strB) Then
                    Return True
                ElseIf IsBestellNummer_ABRechnungen(strB) Then
                    Return True
                ElseIf IsBestellNummer_SumMWST(strB) Then
                    Return True
                ElseIf IsBestellNummer_Sicherheitseinbehalt(strB) Then
                    Return True
                ElseIf IsBestellNummer_Addition(strB) Then
                    Return True
                ElseIf IsBestellNummer_Multiplikation(strB) Then
                    Return True
                ElseIf IsBestellNummer_ZwischensummeFürSkonto(strB) Then
                    Return True
                ElseIf IsBestellNummer_ZwischensummeFürProzent(strB) Then
                    Return True
                ElseIf IsBestellNummer_MultiplikationProz(strB) Then
                    Return True
                ElseIf IsBestellNummer_Seitenvorschub(strB) Then
                    Return True
                ElseIf InStr(strB, "$AUSFBESCH", CompareMethod.Text) = 1 Then
                    Return True
                Else

                    Return False
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try


    End Function

#End Region


    Sub New()

        DatenLaden(SqlConnect.GetSqlConNeu)

    End Sub

    ''' <summary>
    ''' objColAbkz is keyed by the full field name and holds the suffix and the default prefix. Each
    ''' name read from the table is removed, which leaves only the names to create.
    ''' </summary>
    Private Sub DatenLaden(objCon As SqlConnection)

        Dim objSqlRead As SqlDataReader
        Dim objSqlString As New SqlCommand
        Dim objColAbkz As New Collection

        objColAbkz.Add(New String() {"ABR", "$AB"}, "AUFTR_PH_ABR")
        objColAbkz.Add(New String() {"ADD", "$ADD"}, "AUFTR_PH_ADD")
        objColAbkz.Add(New String() {"MULPROZ", "$MULPROZ"}, "AUFTR_PH_MULPROZ")
        objColAbkz.Add(New String() {"MULT", "$MUL"}, "AUFTR_PH_MULT")
        objColAbkz.Add(New String() {"MWST", "$MWST"}, "AUFTR_PH_MWST")
        objColAbkz.Add(New String() {"SB", "$SEB"}, "AUFTR_PH_SB")
        objColAbkz.Add(New String() {"SEITENVORSCHUB", "$NS"}, "AUFTR_PH_SEITENVORSCHUB")
        objColAbkz.Add(New String() {"ZW", "$SUM"}, "AUFTR_PH_ZW")
        objColAbkz.Add(New String() {"ZWBUCHEN", "$SUMBUCHEN"}, "AUFTR_PH_ZWBUCHEN")
        objColAbkz.Add(New String() {"ZWMW", "$SMW"}, "AUFTR_PH_ZWMW")
        objColAbkz.Add(New String() {"ZWSK", "$SSK"}, "AUFTR_PH_ZWSK")
        objColAbkz.Add(New String() {"ZWSPROZ", "$SPROZ"}, "AUFTR_PH_ZWSPROZ")

        ' Rows whose value lacks a leading "$" are not read, so their name stays in objColAbkz.
        ' For example, AUFTR_PH_ZW with value "SUM" leads to a second row with "$SUM" being
        ' inserted and used.
        objSqlString.CommandText = "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname LIKE 'AUFTR_PH_%' AND Wert LIKE '$%'"
        objSqlString.Connection = objCon


        objSqlRead = objSqlString.ExecuteReader()

        objCol = New Collection

        While objSqlRead.Read()
            ' Mid from position 7 drops "AUFTR_", so "AUFTR_PH_ZW" becomes the key "PH_ZW". A
            ' second row with the same name makes Add throw, and that exception leaves the
            ' constructor.
            objCol.Add(objSqlRead.Item("Wert").ToString, Mid(objSqlRead.Item("Feldname"), 7, 200))

            Try
                If objColAbkz.Contains(objSqlRead.Item("Feldname")) Then
                    objColAbkz.Remove(objSqlRead.Item("Feldname"))
                End If
            Catch ex As Exception

            End Try
        End While
        objSqlRead.Close()

        ' A single Try covers the whole loop, so the first failing insert or Add stops all later
        ' defaults, and their keys stay absent from objCol.
        Try
            For Each objA As Object In objColAbkz
                SqlConnect.RunSql("INSERT INTO Vorgaben(Feldname,Wert) VALUES('AUFTR_PH_" & objA(0) & "','" & objA(1) & "')")
                objCol.Add(objA(1), "PH_" & objA(0))
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
