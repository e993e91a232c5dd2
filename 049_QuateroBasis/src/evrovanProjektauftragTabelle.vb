''' <summary>
''' Describes one table by its bracketed name, its order-number column and its counter columns, and
''' builds SQL against its session temp copy. TempTableExists checks for that copy in tempdb.
''' TempTabelle_UpdateLfdZaehler needs #tmpLfdZähler on the same connection.
''' GetFelderFürUpdateStatement derives column lists from a table's schema.
''' </summary>
Public Class evrovanProjektauftragTabelle
    Public Property ReinerTabellenName As String
    Public Property TabellenName As String
    Public Property FeldAuftragNr As String = "AuftragNr"
    Public Property FeldLfdZaehler As String() = New String() {}
    Public Property MinLfdZaehler As Integer = 0
    Public Property MaxLfdZaehler As Integer = 0
    Public Property AnzahlZuImportieren As Integer = 0
    ''' <summary>
    ''' The shorter constructors pass a one-element array with an empty name, so FeldLfdZaehler(0)
    ''' exists but is blank.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.New(Name, “AuftragNr”, New String() {""})
    End Sub
    Public Sub New(ByVal Name As String, ByVal FeldNameAuftragNr As String)
        Me.New(Name, FeldNameAuftragNr, New String() {""})
    End Sub
    Public Sub New(ByVal Name As String, ByVal FeldNameAuftragNr As String, ByVal FeldNameLfdZaehler As String())
        ' Brackets are added only where missing: "Pos" and "[Pos]" both become "[Pos]".
        If Left(Name, 1) <> "[" Then Name = "[" + Name
        If Right(Name, 1) <> "]" Then Name = Name + "]"
        ' Drops the first and last characters, so "[Pos]" gives "Pos".
        ReinerTabellenName = Mid(Name, 2, Name.Length - 2)
        TabellenName = Name
        FeldAuftragNr = FeldNameAuftragNr
        FeldLfdZaehler = FeldNameLfdZaehler
    End Sub
    Public Function GetTempName() As String
        ' Inserts # after the opening bracket, e.g. "[Pos]" becomes "[#Pos]".
        Return "[#" & Mid(TabellenName, 2, TabellenName.Length)
    End Function
    ''' <summary>True when the table's temporary copy (GetTempName) stands in the connection's session.</summary>
    Public Function TempTableExists(ByVal Con As SqlClient.SqlConnection) As Boolean
        Using Com As New SqlClient.SqlCommand("SELECT OBJECT_ID(@Name)", Con)
            ' Strips the brackets and prefixes tempdb.., so "[#Pos]" is looked up as
            ' "tempdb..#Pos"; OBJECT_ID returns NULL when it is absent.
            Com.Parameters.AddWithValue("@Name", "tempdb.." & Mid(GetTempName(), 2, GetTempName().Length - 2))
            Return Not IsDBNull(Com.ExecuteScalar())
        End Using
    End Function

    Public Sub TempTabelle_UpdateLfdZaehler(ByVal Con As SqlClient.SqlConnection, Optional ByVal ZielDB As String = "")

        Dim Com As New SqlClient.SqlCommand

        Com.Connection = Con
        Com.CommandType = CommandType.Text

        ' Rows whose LfdZaehler has no matching QuellLfdZähler get NULL.
        Com.CommandText = "UPDATE " & GetTempName() & " SET " & FeldLfdZaehler(0) & "=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
        Com.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' With prefix "Q." and columns A and B, the results are "A,B", "Q.A,Q.B" and "A=Q.A,B=Q.B".
    ''' </summary>
    Private Shared Sub GetFelderFürUpdateStatement(ByVal Con As SqlClient.SqlConnection,
                                                   ByVal SourceTabelle As String,
                                                   ByVal IgnoreColumns As String(),
                                                   ByVal PrefixQuellFields As String,
                                                   ByRef ResultFieldsZiel As String,
                                                   ByRef ResultFieldsQuelle As String,
                                                   ByRef ResultFieldsUpdate As String)
        Dim Ds = evrovanProjektauftrag.OpenDataset(Con, "SELECT top 1 * FROM  " + SourceTabelle)

        ResultFieldsZiel = ""
        ResultFieldsQuelle = ""
        ResultFieldsUpdate = ""
        Dim Ignore As Boolean
        ' An empty source table yields three empty lists, even though its columns are known.
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Spalte As DataColumn In Ds.Tables(0).Columns
                Ignore = False
                For Each IgnoreColumn As String In IgnoreColumns
                    ' The exact-name and AutoIncrement test runs inside the ignore loop, so it
                    ' applies only when IgnoreColumns has entries.
                    If IgnoreColumn = Spalte.ColumnName OrElse Spalte.AutoIncrement Then
                        Ignore = True
                        Exit For
                    End If
                Next
                If Not Ignore Then
                    ResultFieldsZiel = ResultFieldsZiel & Spalte.ColumnName & ","
                    ResultFieldsQuelle = ResultFieldsQuelle & PrefixQuellFields & Spalte.ColumnName & ","
                    ResultFieldsUpdate = ResultFieldsUpdate & Spalte.ColumnName & "=" & PrefixQuellFields & Spalte.ColumnName & ","
                End If
            Next
        End If

        ' Removes the trailing comma left by the last column.
        If ResultFieldsZiel <> "" Then
            ResultFieldsZiel = Left(ResultFieldsZiel, ResultFieldsZiel.Length - 1)
            ResultFieldsQuelle = Left(ResultFieldsQuelle, ResultFieldsQuelle.Length - 1)
            ResultFieldsUpdate = Left(ResultFieldsUpdate, ResultFieldsUpdate.Length - 1)
        End If
    End Sub


End Class
