' Converts an ODBC-style connection string into an ADO/OLE DB one of the form Data
' Source=...;Initial Catalog=...;. GetSQLADOString reads each key through Parse, uses defaults for
' missing or empty values, then adds either integrated security or user and password.
Imports Quatero.Basis.Datentypen

Public Class SqlHilf
    Public Shared Function GetSQLADOString(ByVal ODBC As String) As String
        Dim User As String = ""
        Dim Server As String
        Dim PWD As String = ""
        Dim Database As String
        Dim Provider As String
        Dim integriert As Boolean
        Dim ADO As String

        Server = Parse(ODBC, "Server=")
        If UtilString.IsStringLeer(Server) Then
            Server = "(local)"
        End If

        Database = Parse(ODBC, "DATABASE=")
        If UtilString.IsStringLeer(Database) Then
            Database = "evrovan"
        End If

        ' The match is on uppercased text, so only this exact spelling, with no spaces around '=',
        ' selects integrated security and skips parsing credentials.
        integriert = InStr(ODBC.ToUpper, "TRUSTED_CONNECTION=YES") > 0
        If Not integriert Then
            User = Parse(ODBC, "UID=")
            If UtilString.IsStringLeer(User) Then
                User = "sa"
            End If

            PWD = Parse(ODBC, "PWD=")
            If UtilString.IsStringLeer(PWD) Then
                PWD = "<PASSWORD>"
            End If

        End If

        Select Case GetTreiberNr(ODBC)
            Case 1
                Provider = "SQLOLEDB.1"
            Case 2
                Provider = "SQLNCLI"
            Case 3
                Provider = "SQLNCLI10"
        End Select

        ADO = "Data Source=" + Server + ";Initial Catalog=" + Database + ";"

        If integriert Then
            ADO += "Integrated Security=SSPI;"
        Else
            ADO += "User ID=" + User + ";Password=" + PWD + ";"
        End If

        Return ADO

    End Function

    ''' <summary>
    ''' Key lookup ignores case. The value runs from just after the key to the next semicolon, or to
    ''' the end. Example: "Server=abc;UID=x" with "Server=" gives Pos1=1, Pos2=8, semicolon at 11,
    ''' so Mid returns "abc".
    ''' </summary>
    Private Shared Function Parse(ByVal Quell As String, ByVal SubString As String) As String
        Dim Erg As String = ""
        Dim Pos1, Pos2 As Integer
        Pos1 = InStr(Quell.ToUpper, SubString.ToUpper)
        If Pos1 > 0 Then
            Pos2 = Pos1 + Len(SubString)
            Pos1 = InStr(Pos1, Quell, ";")
            If Pos1 > 0 Then
                Erg = Mid(Quell, Pos2, Pos1 - Pos2)
            Else
                Erg = Mid(Quell, Pos2)
            End If
        End If
        Return Erg
    End Function

    ''' <summary>
    ''' Later, longer names override earlier ones they contain: "Driver=SQL Server Native Client
    ''' 10.0" also matches "Driver=SQL Server" but ends as 3. With no match, the result is 1.
    ''' </summary>
    Private Shared Function GetTreiberNr(ByVal ODBC As String) As Integer
        GetTreiberNr = 1
        If InStr(1, ODBC, "Driver=SQL Server") <> 0 Then
            GetTreiberNr = 1
        End If

        If InStr(1, ODBC, "Driver=SQL Native Client") <> 0 Then
            GetTreiberNr = 2
        End If
        If InStr(1, ODBC, "Driver=SQL Server Native Client 10.0") <> 0 Then
            GetTreiberNr = 3
        End If

    End Function

End Class
