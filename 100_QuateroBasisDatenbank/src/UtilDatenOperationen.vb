' Shared database helpers that build SQL by string concatenation and report failures with message
' boxes. sql_GetFileInfo reads two output parameters of a stored procedure into ByRef arguments.
' DatenSätzeKopieren copies matching rows of a table with one INSERT … SELECT, replacing the key
' columns with given values. DatenSatzKopieren inserts one row from a DataTable under new key
' values, using UtilString helpers to grow the field and value lists. Both copy routines call
' DatenSatzKopieren_IsSchlüssel to decide which columns are keys or auto values.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen


Public Class UtilDatenOperationen
    Public Shared Sub sql_GetFileInfo(ByVal Dateiname As String, ByRef Datum As Date, ByRef Groesse As Long)
        Try
            Dim Com As New SqlCommand
            Com.Connection = DbConnect.SqlConnector.GetSqlCon
            Com.CommandType = CommandType.StoredProcedure
            Com.CommandText = "sqlUtil_GetFileInfo"
            Com.Parameters.AddWithValue("@DateiName", Dateiname)
            Com.Parameters.Add("@Datum", SqlDbType.DateTime)
            Com.Parameters.Add("@Groesse", SqlDbType.Int)
            Com.Parameters("@Datum").Direction = ParameterDirection.Output
            Com.Parameters("@Groesse").Direction = ParameterDirection.Output
            Com.ExecuteNonQuery()
            ' The ByRef outputs are assigned only after ExecuteNonQuery succeeds. If the call
            ' throws, the caller keeps its old values.
            Datum = UtilDate.NZ(Com.Parameters("@Datum").Value)
            Groesse = UtilInt.NZ(Com.Parameters("@Groesse").Value)

        Catch ex As Exception
            MsgBox(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan that treats the first Nothing entry as the end of the list. The match test runs
    ''' before that check. A Nothing array is caught here and the result is False.
    ''' </summary>
    Private Shared Function DatenSatzKopieren_IsSchlüssel(ByVal SchlüsselFelder() As String, ByVal Feld As String) As Boolean
        DatenSatzKopieren_IsSchlüssel = False
        Try
            For i As Integer = 0 To SchlüsselFelder.Length - 1
                If SchlüsselFelder(i) = Feld Then
                    DatenSatzKopieren_IsSchlüssel = True
                    Exit For
                End If
                If SchlüsselFelder(i) Is Nothing Then Exit For
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    Public Shared Function DatenSätzeKopieren(ByVal TabellenName As String, ByVal SchlüsselFelder() As String, ByVal AufSchlüsselWerte() As Object, ByVal WhereCondition As String, ByVal AutoWerte() As Object) As Boolean
        Dim myField(200) As String
        Dim sSQL As String
        Dim rsT As DataTable
        Dim objColumn As DataColumn
        Dim i As Integer = 0
        Dim j As Integer = 0

        DatenSätzeKopieren = True
        Try
            '==========================================================================================
            '3. Felder ermitteln
            '==========================================================================================
            sSQL = "SELECT TOP 1 * FROM " & TabellenName
            ' One row is enough to read the column names. myField has 201 slots, so a table with
            ' more columns fails by index and lands in the catch.
            rsT = DbConnect.SqlConnector.GetData(sSQL)
            For Each objColumn In rsT.Columns
                myField(i) = objColumn.ColumnName
                i = i + 1
            Next
            rsT.Clear()

            '==========================================================================================
            '5. Insert Command für Datensatz-Kopieren initalisieren
            '==========================================================================================
            sSQL = "INSERT INTO " & TabellenName & "(" & SchlüsselFelder(0)

            ' The key list ends at the first Nothing or empty entry.
            For j = 1 To SchlüsselFelder.Length - 1
                If Not UtilString.IsStringLeer(SchlüsselFelder(j)) Then
                    sSQL = sSQL & "," & SchlüsselFelder(j)
                ElseIf SchlüsselFelder(j) Is Nothing OrElse SchlüsselFelder(j) = "" Then
                    Exit For
                End If
            Next j

            ' Key columns and auto-value columns are excluded from the copied columns. The first
            ' empty slot in myField ends the list.
            For j = 0 To myField.Length - 1
                If Not UtilString.IsStringLeer(myField(j)) Then
                    If DatenSatzKopieren_IsSchlüssel(SchlüsselFelder, myField(j)) = False And
                           DatenSatzKopieren_IsSchlüssel(AutoWerte, myField(j)) = False Then

                        sSQL = sSQL & "," & myField(j)
                    End If
                Else
                    Exit For
                End If
            Next j
            '==========================================================================================
            '6. Felder in die Insert Command einsetzen
            '==========================================================================================
            sSQL = sSQL & ") SELECT " & AufSchlüsselWerte(0) & " AS " & SchlüsselFelder(0)
            '==========================================================================================
            '7. Schlüsselfelder und Datenfelder aus Datarow in Insert Command einsetzen
            '==========================================================================================
            For j = 1 To SchlüsselFelder.Length - 1
                If Not UtilString.IsStringLeer(SchlüsselFelder(j)) Then
                    sSQL = sSQL & "," & AufSchlüsselWerte(j) & " AS " & SchlüsselFelder(j)
                ElseIf SchlüsselFelder(j) Is Nothing OrElse SchlüsselFelder(j) = "" Then
                    Exit For
                End If
            Next j

            ' Same filter and order as the column list above, so each selected value lines up with
            ' its target column.
            For j = 0 To myField.Length - 1
                If Not UtilString.IsStringLeer(myField(j)) Then
                    If DatenSatzKopieren_IsSchlüssel(SchlüsselFelder, myField(j)) = False And _
                            DatenSatzKopieren_IsSchlüssel(AutoWerte, myField(j)) = False Then
                        sSQL = sSQL & "," & myField(j)
                    End If
                Else
                    Exit For
                End If
            Next j
            sSQL = sSQL & " FROM " & TabellenName
            ' Without a condition, every row of the table is copied.
            If Not UtilString.IsStringLeer(WhereCondition) Then
                sSQL = sSQL & " WHERE " & WhereCondition
            End If

            ' A False from RunSql only shows a message, and the function still returns True. Only
            ' exceptions set it to False.
            If Not DbConnect.SqlConnector.RunSql(sSQL) Then
                MsgBox("Artikel kopieren fehlgeschlagen")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            DatenSätzeKopieren = False
        End Try
    End Function

    Public Shared Sub DatenSatzKopieren(ByVal TabellenName As String, rS As DataTable, ByVal SchlüsselFelder() As String, ByVal VonSchlüsselWerte() As Object, ByVal AufSchlüsselWerte() As Object)
        Dim myField(250) As String
        Dim i As Integer
        Dim IsAuto As Boolean
        Dim sSQL As String
        Dim strFelder, strWerte As String
        Dim objColumn As DataColumn

        IsAuto = False
        strFelder = "(" & SchlüsselFelder(0)
        ' The first key is quoted only when its column type is String.
        If rS.Columns(SchlüsselFelder(0)).DataType.Name = "String" Then
            strWerte = "('" & AufSchlüsselWerte(0) & "'"
        Else
            strWerte = "(" & AufSchlüsselWerte(0)
        End If
        i = 1
        ' Nothing compares equal to "" in VB, so either one ends the loop. The array needs such an
        ' entry after the last key.
        Do While SchlüsselFelder(i) <> ""
            If rS.Columns(SchlüsselFelder(i)).DataType.Name = "String" Then
                ' IsAuto is never changed, so every call passes False and True.
                UtilString.sql_NullPruefenundBasteln_String(strFelder, strWerte,
                                                 SchlüsselFelder(i), AufSchlüsselWerte(i),
                                                 IsAuto, Not (IsAuto))
            Else
                UtilString.sql_NullPruefenundBasteln_Num(strFelder, strWerte,
                                              SchlüsselFelder(i), AufSchlüsselWerte(i),
                                              IsAuto, Not (IsAuto))
            End If
            i = i + 1
        Loop


        ' Non-key columns take their values from rS.Rows(0), so rS needs at least one row.
        For Each objColumn In rS.Columns
            If Not DatenSatzKopieren_IsSchlüssel(SchlüsselFelder, objColumn.ColumnName) Then
                If objColumn.DataType.Name = "String" Then
                    UtilString.sql_NullPruefenundBasteln_String(strFelder, strWerte,
                                                     objColumn.ColumnName, rS.Rows(0)(objColumn.ColumnName),
                                                     IsAuto, Not (IsAuto))
                Else
                    UtilString.sql_NullPruefenundBasteln_Num(strFelder, strWerte,
                                                  objColumn.ColumnName, rS.Rows(0)(objColumn.ColumnName),
                                                  IsAuto, Not (IsAuto))
                End If
            End If
        Next
        ' strFelder and strWerte each began with "(", and their closing parentheses are added
        ' here.
        sSQL = "INSERT INTO " & TabellenName & " " & strFelder & ") VALUES " & strWerte & ");"
        If Not DbConnect.SqlConnector.RunSql(sSQL) Then
            MsgBox("Händler kopieren fehlgeschlagen")
        End If
    End Sub

End Class
