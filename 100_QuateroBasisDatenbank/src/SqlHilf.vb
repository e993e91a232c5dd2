' Turns an ODBC-style connection string into an ADO/OLE DB connection string. Parse pulls single
' key values out of the source string, GetTreiberNr maps the Driver entry to a provider number,
' and GetSQLADOString fills in defaults and assembles the result. Example:
' "Server=db1;Trusted_Connection=yes" gives "Data Source=db1;Initial Catalog=" followed by the
' default database, then "Integrated Security=SSPI;Max Pool Size=500;".
Imports Microsoft.VisualBasic

Public Class SqlHilf
''' <summary>
''' Erzeugt einen ConnectionString aus der ODBC-Zeichenfolge
''' </summary>
''' <param name="ODBC">Alter ODBC-Zeichenfolge</param>
''' <param name="DBProviderMitLiefern">Gibt bei True den Provider mit aus</param>
''' <returns>ConnectionString</returns>
''' <remarks></remarks>
Public Shared Function GetSQLADOString(ByVal ODBC As String, Optional ByVal DBProviderMitLiefern As Boolean = False) As String
    Dim Server As String
    Dim db As String
    Dim usr As String = ""
    Dim pwd As String = ""
    Dim MitTrusted As Boolean
    Dim DBProvider As String
    Dim DBProviderNr As Integer
    Dim NewODBC As String

    Server = Parse(ODBC, "Server=")
    If Basis.Datentypen.UtilString.IsStringLeer(Server) Then Server = "(local)"
    db = Parse(ODBC, "DATABASE=")
    If Basis.Datentypen.UtilString.IsStringLeer(db) Then db = "evrovan"
    ' The match ignores case but needs the exact text with no spaces around "=". Without it, user
    ' and password are read, and blank ones fall back to fixed values.
    MitTrusted = InStr(ODBC.ToUpper(), "TRUSTED_CONNECTION=YES") > 0
    If Not MitTrusted Then
        usr = Parse(ODBC, "UID=")
        If Basis.Datentypen.UtilString.IsStringLeer(usr) Then usr = "sa"
        pwd = Parse(ODBC, "PWD=")
        If Basis.Datentypen.UtilString.IsStringLeer(pwd) Then pwd = "<PASSWORD>"
    End If

    DBProviderNr = GetTreiberNr(ODBC)
    DBProvider = ""
    ' OLE DB
    'https://www.connectionstrings.com/all-sql-server-connection-strings/
    Select Case DBProviderNr
        Case 1
            DBProvider = "SQLOLEDB.1" 'nur OLE DB
        Case 2
            DBProvider = "SQLNCLI"
        Case 3
            DBProvider = "SQLNCLI10"
        Case 4
            DBProvider = "SQLNCLI11"
    End Select

    NewODBC = "Data Source=" & Server & ";Initial Catalog=" & db & ";"
    If MitTrusted Then
        NewODBC = NewODBC & "Integrated Security=SSPI;"
    Else
        NewODBC = NewODBC & "User ID=" & usr & ";Password=" & pwd & ";"
    End If
    NewODBC = NewODBC & "Max Pool Size=500;"
    ' With DBProviderMitLiefern True, the result is prefixed with "Provider=...;", for example
    ' "Provider=SQLNCLI11;Data Source=...".
    GetSQLADOString = IIf(DBProviderMitLiefern, "Provider=" & DBProvider & ";", "") & NewODBC

End Function

Private Shared Function Parse(ByVal Quell As String, ByVal SubString As String) As String
    ' Sucht nach einem Substring und gibt die Zeichenfolge bis
    ' zum nächsten Semikolon zurück

    Dim Pos, Fin, Start As Integer
    Dim Tmp As String = ""

    ' The key is found regardless of case, but the value keeps its original case. Example:
    ' Parse("Server=db1;UID=u", "Server=") gives Pos 1, Start 8, Fin 11, and Mid returns "db1".
    Pos = InStr(Quell.ToUpper(), SubString.ToUpper())
    If Pos > 0 Then
        Start = Pos + Len(SubString)
        ' The search for ";" starts at the key's position, so the first semicolon after the key
        ' ends the value. With no semicolon, the value runs to the end of the string.
        Fin = InStr(Pos, Quell, ";")

        If Fin > 0 Then
            Tmp = Mid(Quell, Start, Fin - Start)
        Else
            Tmp = Mid(Quell, Start)
        End If
    End If
    Parse = Tmp
End Function

Private Shared Function GetTreiberNr(ByVal ODBC As String) As Integer
    '1 = SQL Server Treiber
    '2 = SQL Native Client Treiber

    GetTreiberNr = 1
    ' InStr is case-sensitive here, and a nonzero position counts as True. Later checks overwrite
    ' earlier ones, which matters because "Driver=SQL Server Native Client 10.0" also contains
    ' "Driver=SQL Server". Text that matches none of them keeps the default of 1.
    If InStr(1, ODBC, "Driver=SQL Server") Then GetTreiberNr = 1

    If InStr(1, ODBC, "Driver=SQL Native Client") Then GetTreiberNr = 2
    If InStr(1, ODBC, "Driver=SQL Server Native Client 10.0") Then GetTreiberNr = 3
    If InStr(1, ODBC, "Driver=SQL Server Native Client 11.0") Then GetTreiberNr = 4

End Function

End Class
