' Reads, creates, updates and deletes equipment or basket rows of an installation in a per-macro
' table whose name comes from the macro ID, so macro 7 uses KD_Ausstattung007. GetAusstattungen
' turns each table row into a KDAusstattung that holds one KDAusstattungFeld per column whose name
' starts with "Feld". AusstattungsZeilenNeuAnlegen seeds the rows from the macro's
' KD_MakrosZeilen, and GetSelectFelderFromAusstattung builds a column list that aliases each FeldN
' column with its macro column caption. The name helpers map column numbers or grid indexes back
' to column names. The update, insert and delete methods each act on one row, keyed by AnlageID
' and ZeilenNr, and return without touching the database when the installation ID is zero or
' negative.
Imports System.Windows.Forms
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein

Public Class KDAusstattungProvider
    ''' <summary>
    ''' Prefix that marks the value columns. GetAusstattungen matches it ignoring case, while
    ''' GetSelectFelderFromAusstattung compares it case-sensitively.
    ''' </summary>
    Public Const AUSSTATTUNG_FELD_BEZEICHNUNG As String = "Feld"

    ''' <summary>
    ''' Die Ausstattung/Warenkorb-Zeilen einer Anlage abhängig vom Makro auslesen.
    ''' </summary>
    ''' <param name="nMakroID"></param>
    ''' <param name="nAnlageID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungen(ByVal nMakroID As Integer, ByVal nAnlageID As Integer) As KDAusstattungCollection
        ' The result starts empty and stays empty when the query returns Nothing.
        GetAusstattungen = New KDAusstattungCollection
        Dim tblAusstatt As DataTable

        ' Rows are ordered by ZeilenNr, so the collection order is the line order.
        tblAusstatt = KDConnect.SqlConnector.GetData("SELECT * FROM [" & GetAusstattungsTableName(nMakroID) & "] WHERE AnlageID=" & nAnlageID & " ORDER BY ZeilenNr")

        If tblAusstatt IsNot Nothing Then
            Dim Ausstatt As KDAusstattung
            Dim AusstattFeld As KDAusstattungFeld
            Dim iColCounter As Integer, iFeldCounter As Integer
            For Each row As DataRow In tblAusstatt.Rows
                Ausstatt = New KDAusstattung
                Ausstatt.ID = UtilInt.NZ(row.Item("ID"))
                Ausstatt.AnlageID = UtilInt.NZ(row.Item("AnlageID"))
                Ausstatt.ZeilenNr = UtilInt.NZ(row.Item("ZeilenNr"))
                Ausstatt.Bezeichnung = UtilString.NZ(row.Item("Bezeichnung"))

                ' iColCounter is the row position the value is read from, while iFeldCounter
                ' numbers only the matching columns from 1. With the columns ID, AnlageID,
                ' ZeilenNr, Bezeichnung, Feld1, Feld2, field number 1 is read from index 4.
                iColCounter = 0
                iFeldCounter = 1
                For Each col As DataColumn In tblAusstatt.Columns
                    If col IsNot Nothing Then
                        ' Compares the first four upper-cased characters with "FELD", so a column
                        ' named "feld3" also counts.
                        If Left(col.ColumnName.ToUpper, 4) = AUSSTATTUNG_FELD_BEZEICHNUNG.ToUpper Then
                            AusstattFeld = New KDAusstattungFeld
                            AusstattFeld.FeldNummer = iFeldCounter
                            AusstattFeld.DBFeldName = col.ColumnName
                            AusstattFeld.DBFeldTyp = col.DataType
                            ' Wert keeps the raw cell value, which may be DBNull, and readers
                            ' convert it themselves.
                            AusstattFeld.Wert = row.Item(iColCounter)
                            Ausstatt.Felder.Add(AusstattFeld)
                            iFeldCounter += 1
                        End If
                    End If
                    iColCounter += 1
                Next
                GetAusstattungen.Add(Ausstatt)
            Next
        End If
    End Function

    ''' <summary>
    ''' Legt zur Anlage passende Datensätze in den Ausstattungen-Tabellen an.
    ''' </summary>
    ''' <param name="nMakroID"></param>
    ''' <param name="nAnlageID"></param>
    ''' <param name="nAusstatts"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AusstattungenAnlegenFürAnlageID(ByVal nMakroID As Integer, ByVal nAnlageID As Integer, ByVal nAusstatts As KDAusstattungCollection) As Boolean
        ' Each passed item is changed in place to carry the new installation ID before it is
        ' written. Exceptions from Anlegen propagate, so the function returns True only when every
        ' item was written.
        Dim a As KDAusstattung
        For Each a In nAusstatts
            a.AnlageID = nAnlageID
            a.Anlegen(nMakroID)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Legt die Ausstattungs-Zeilen definiert im Makro anhand EINER Zeile im Datensatz in der Ausstattungs-Tableanlegen.
    ''' </summary>
    ''' <param name="nMakroID"></param>
    ''' <param name="nAnlageID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AusstattungsZeilenNeuAnlegen(ByVal nMakroID As Integer, ByVal nAnlageID As Integer) As Boolean
        ' By default Feld1 is copied unchanged, and only the type of macro column 1 can change
        ' that.
        Dim sFeld1 As String = "Feld1"

        Dim makroSpalte As New KDMakroSpalteBase
        makroSpalte.MakroID = nMakroID
        makroSpalte.SpaltenNr = 1
        makroSpalte.NachlesenTyp()
        If makroSpalte.Typ IsNot Nothing Then
            ' Short text columns are cut to their defined length, so length 20 gives LEFT(Feld1,
            ' 20).
            If makroSpalte.Typ.Typ = KDMakroSpalteTyp.KDMakroSpalteTypOption.Text AndAlso makroSpalte.Typ.Länge < 50 Then
                sFeld1 = " LEFT(Feld1, " & makroSpalte.Typ.Länge & ") "
            ElseIf makroSpalte.Typ.Typ = KDMakroSpalteTyp.KDMakroSpalteTypOption.Datum Then
                ' Date columns pass through the database function dbo.sqlUtil_DatetimeNZ, with
                ' NULL as its second argument.
                sFeld1 = " dbo.sqlUtil_DatetimeNZ(Feld1, NULL) "
            End If
        End If

        Dim sqlCmd As SqlClient.SqlCommand
        sqlCmd = KDConnect.SqlConnector.CreateSqlCommand

        'einfacher komplett in SQL-Code schreiben!
        sqlCmd.CommandText = "INSERT INTO " & GetAusstattungsTableName(nMakroID) & " (AnlageID, ZeilenNr, Bezeichnung, " & _
                             "Feld1) " & _
                             " SELECT @AnlageID, ZeilenNr, Bezeichnung, " & sFeld1 & _
                             " FROM KD_MakrosZeilen WHERE MakroID=@MakroID "

        ' The INSERT … SELECT adds one row per macro row in KD_MakrosZeilen and takes ZeilenNr and
        ' Bezeichnung from it. Only Feld1 is filled, so the other field columns get their column
        ' defaults.
        sqlCmd.Parameters.AddWithValue("@AnlageID", nAnlageID)
        sqlCmd.Parameters.AddWithValue("@MakroID", nMakroID)

        ' An exception from the command propagates, so True means the insert ran.
        sqlCmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Index 0 keeps every column, including ID and AnlageID.
    ''' </summary>
    Public Shared Function GetSelectFelderFromAusstattung(ByVal nMakroID As Integer) As String
        Return GetSelectFelderFromAusstattung(nMakroID, 0)
    End Function
    ''' <summary>
    ''' Liefert die Select-Abfrage der Ausstattungsfelder.
    ''' </summary>
    ''' <param name="nMakroID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetSelectFelderFromAusstattung(ByVal nMakroID As Integer, ByVal nAbFeldIndex As Integer) As String
        ' The result grows by concatenation and is an empty string when no column qualifies.
        GetSelectFelderFromAusstattung = ""
        Dim sColumn As String
        Dim iFeldNr As Integer
        ' Holds the captions in collection order, and column Feld n takes its caption from
        ' position n-1.
        Dim arrSpalteBezeichnung(0) As String
        Dim makroSpalten As KDMakroSpalteBaseCollection = KDMakroSpaltenProvider.GetMakroSpalten(nMakroID)
        If makroSpalten IsNot Nothing AndAlso makroSpalten.Count > 0 Then
            ReDim arrSpalteBezeichnung(makroSpalten.Count - 1)
            Dim iCount As Integer = 0
            For Each spalte As KDMakroSpalteBase In makroSpalten
                ' An empty caption is replaced on the collection item itself, so the alias text is
                ' never empty.
                If UtilString.IsStringLeer(spalte.Bezeichnung) Then
                    spalte.Bezeichnung = "undefiniert"
                End If
                arrSpalteBezeichnung(iCount) = spalte.Bezeichnung
                iCount += 1
            Next
        End If

        ' Reads the column names of the macro's user table from the system catalog, in column
        ' definition order (colid), which the positional skip below depends on.
        Dim tbl As DataTable = KDConnect.SqlConnector.GetData(" SELECT sysobjects.name As TableName, syscolumns.name As ColumnName " & _
          "  FROM sysobjects " & _
          "  JOIN syscolumns ON sysobjects.id = syscolumns.id " & _
          "  JOIN systypes ON syscolumns.xtype=systypes.xtype " & _
          "  WHERE sysobjects.xtype='U' AND systypes.name<>'sysname' " & _
          "  AND sysobjects.name LIKE '" & GetAusstattungsTableName(nMakroID) & "' " & _
          "  AND syscolumns.xusertype<>189 " & _
          " ORDER BY sysobjects.name,syscolumns.colid " & _
          " ")


        Dim iIndex As Integer = 0
        For Each row As DataRow In tbl.Rows
            ' Skips leading columns by position, so 2 drops the first two columns. The counter
            ' advances for every catalog row, including ROWGUID.
            If iIndex >= nAbFeldIndex Then '//--- 0...ID, 1...Anlage_ID
                sColumn = UtilString.NZ(row("ColumnName"))
                ' A column named ROWGUID, in any case, is left out of the list.
                If sColumn.ToUpper <> "ROWGUID" Then
                    If Not UtilString.IsStringLeer(GetSelectFelderFromAusstattung) Then
                        GetSelectFelderFromAusstattung &= ", "
                    End If
                    GetSelectFelderFromAusstattung &= "[" & sColumn & "]"

                    If Left(sColumn, AUSSTATTUNG_FELD_BEZEICHNUNG.Length) = AUSSTATTUNG_FELD_BEZEICHNUNG Then
                        'avoid error if ausstattungs-db has too many fields...may occur when makro with many fields is "reloaded" or when makro-spalten-anzahl is reduced
                        iFeldNr = UtilInt.NZ(sColumn.Replace(AUSSTATTUNG_FELD_BEZEICHNUNG, ""))
                        ' A column without a caption stays un-aliased. With 8 macro columns, Feld9
                        ' is emitted as plain [Feld9].
                        If iFeldNr > 0 AndAlso arrSpalteBezeichnung.Count > (iFeldNr - 1) Then
                            ' Closing brackets in the caption are doubled so the bracketed alias
                            ' stays one identifier: "A]B" becomes [A]]B].
                            GetSelectFelderFromAusstattung &= " AS [" & arrSpalteBezeichnung(iFeldNr - 1).Replace("]", "]]") & "] "
                        End If
                    End If
                End If
            End If
            iIndex += 1
        Next

    End Function


    ''' <summary>
    ''' Liefert den Tabellen-Namen abhängig der Makro-ID.
    ''' </summary>
    ''' <param name="nMakroID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungsTableName(ByVal nMakroID As Integer) As String
        ' Pads to three digits, so 7 gives KD_Ausstattung007. Larger IDs are not cut, so 1234
        ' gives KD_Ausstattung1234.
        Return "KD_Ausstattung" & Format(nMakroID, "000")
    End Function
    ''' <summary>
    ''' Liefert den Feld-Namen abhängig der Spalten-ID.
    ''' </summary>
    ''' <param name="nSpaltenNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungsFeldName(ByVal nSpaltenNr As Integer) As String
        ' For example 3 gives Feld3. There is no range check, so 0 gives Feld0.
        Return AUSSTATTUNG_FELD_BEZEICHNUNG & nSpaltenNr
    End Function
    ''' <summary>
    ''' Liefert den Feld-Namen abhängig der Spalten-Nr (inkl "Bezeichnung" für Spalten-Nr=0).
    ''' </summary>
    ''' <param name="nSpaltenNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungsFeldNameMitBezSpalte(ByVal nSpaltenNr As Integer) As String
        If nSpaltenNr = 0 Then
            Return "Bezeichnung"
        Else
            Return AUSSTATTUNG_FELD_BEZEICHNUNG & nSpaltenNr
        End If
    End Function
    ''' <summary>
    ''' Liefert den Feld-Namen anhand der Gridview-Spalten-Nr.
    ''' </summary>
    ''' <param name="nColumnIndex">0=ID...1=AnlageID...2=ZeilenNr...3=Bezeichnung...3+n=Feld n, 4=Feld1 usw.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungsFeldNameByColumnIndex(ByVal nColumnIndex As Integer) As String
        'von GridView-Column-Index (aufgrund SelectAbfrage*) auf Ausstattung-FeldName umwandeln
        Select Case nColumnIndex
            ' Indexes follow the column order of the table's SELECT *, so index 5 gives Feld2.
            Case 0
                Return "ID"
            Case 1
                Return "AnlageID"
            Case 2
                Return "ZeilenNr"
            Case 3
                Return "Bezeichnung"
            Case Else
                Return AUSSTATTUNG_FELD_BEZEICHNUNG & (nColumnIndex - 3)
        End Select

    End Function

    ''' <summary>
    ''' Ausstattungs/Warenkorb-Feld aktualisieren.
    ''' </summary>
    ''' <param name="makroID"></param>
    ''' <param name="anlagenID"></param>
    ''' <param name="zeilenNr"></param>
    ''' <param name="value"></param>
    ''' <param name="spalte"></param>
    ''' <param name="spaltenTyp"></param>
    ''' <remarks></remarks>
    Public Shared Sub AusstattungUpdate(ByVal makroID As Integer, ByVal anlagenID As Integer, ByVal zeilenNr As Integer, ByVal value As String, ByVal spalte As String, ByVal spaltenTyp As String)
        ' Non-positive installation IDs return silently without any command.
        If anlagenID <= 0 Then
            Exit Sub
        End If

        Dim sqlCmd As System.Data.SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand

        ' The column name is placed into the SQL text directly because a parameter cannot name a
        ' column. The caller must therefore pass an existing column name, such as one from
        ' GetAusstattungsFeldName.
        Dim sql As String = "UPDATE " & GetAusstattungsTableName(makroID) & " SET " & spalte & "=@Wert WHERE AnlageID=@AnlageID AND ZeilenNr=@ZeilenNr"

        sqlCmd.CommandText = sql
        sqlCmd.Parameters.AddWithValue("@AnlageID", anlagenID)
        sqlCmd.Parameters.AddWithValue("@ZeilenNr", zeilenNr)
        Select Case spaltenTyp
            Case "FLOAT", "MONEY"
                If value <> "" Then
                    sqlCmd.Parameters.AddWithValue("@Wert", Convert.ToDouble(value))
                Else
                    sqlCmd.Parameters.AddWithValue("@Wert", value)
                End If

            Case Else
                sqlCmd.Parameters.AddWithValue("@Wert", value)
        End Select

        ' If no row matches AnlageID and ZeilenNr, nothing changes and no error is raised.
        sqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Ausstattungs/Warenkorb-Zeile einfügen.
    ''' </summary>
    ''' <param name="makroID"></param>
    ''' <param name="anlagenID"></param>
    ''' <param name="zeilenNr"></param>
    ''' <param name="lValues"></param>
    ''' <param name="SpalDef"></param>
    ''' <remarks></remarks>
    Public Shared Sub AusstattungInsert(ByVal makroID As Integer, ByVal anlagenID As Integer, ByVal zeilenNr As Integer, ByVal lValues As System.Collections.Generic.List(Of Quatero.WebService.TelbeNia.KDAusstattungWarenkorbZeilenWerte), ByVal SpalDef As Quatero.Kundendienst.Allgemein.KDMakroSpalteBaseCollection)
        If anlagenID <= 0 Then
            Exit Sub
        End If

        ' lValues(0) supplies Bezeichnung, and lValues(i) for i >= 1 fills Feld i with its type
        ' taken from SpalDef(i), so both lists are read with the same index.
        Dim sFieldList As String = "AnlageID, ZeilenNr, Bezeichnung"
        Dim sValueList As String = "@AnlagenID, @ZeilenNr, @Bezeichnung"

        Dim sqlCmd As System.Data.SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        sqlCmd.Parameters.AddWithValue("@AnlagenID", anlagenID)
        sqlCmd.Parameters.AddWithValue("@ZeilenNr", zeilenNr)
        sqlCmd.Parameters.AddWithValue("@Bezeichnung", lValues(0).Wert)
        ' Empty values are left out of the column list, so those columns keep their defaults. For
        ' DATETIME columns, "01.01.1900" is left out as well.
        For i As Integer = 1 To lValues.Count - 1
            'Felder zusammenstellen
            If SpalDef(i).Typ IsNot Nothing Then
                If SpalDef(i).Typ.TypDb = "DATETIME" Then
                    If lValues(i).Wert = "" Or lValues(i).Wert = "01.01.1900" Then
                        'Wird bei Datetime nicht eingefügt. Datum hat aktuelles Datum zugewiesen. Sonst Fehler mit SqlDateTime overflow
                        Continue For
                    End If
                ElseIf lValues(i).Wert = "" Then
                    'alle anderen
                    Continue For
                End If
            Else
                If lValues(i).Wert = "" Then
                    Continue For
                End If
            End If
            ' With values for Feld1 and Feld3 only, the lists become "AnlageID, ZeilenNr,
            ' Bezeichnung, Feld1, Feld3" and "@AnlagenID, @ZeilenNr, @Bezeichnung, @Feld1,
            ' @Feld3".
            sFieldList &= ", Feld" & i
            sValueList &= ", @Feld" & i
            'Parameter noch hinzufügen. 
            Dim sTypDb As String = ""
            If SpalDef(i).Typ IsNot Nothing Then sTypDb = SpalDef(i).Typ.TypDb
            Select Case sTypDb
                ' Only FLOAT is converted to a number here, unlike AusstattungUpdate, which also
                ' converts MONEY. Other types are sent as strings for the server to convert.
                Case "FLOAT"
                    sqlCmd.Parameters.AddWithValue("@Feld" & i, Convert.ToDouble(lValues(i).Wert))

                Case Else
                    sqlCmd.Parameters.AddWithValue("@Feld" & i, lValues(i).Wert)
            End Select
        Next

        ' INSERT … SELECT over a list of parameters inserts exactly one row.
        sqlCmd.CommandText = "INSERT INTO " & GetAusstattungsTableName(makroID) & " (" & sFieldList & ") Select " & sValueList

        Try
            sqlCmd.ExecuteNonQuery()
        Catch ex As SqlClient.SqlException
            Dim tbl As DataTable
            tbl = KDConnect.SqlConnector.GetData("SELECT ZeilenNr FROM [" & KDAusstattungProvider.GetAusstattungsTableName(makroID) & "] WHERE AnlageID=" & anlagenID & " ORDER BY ZeilenNr DESC")
            If tbl IsNot Nothing Then
                ' Because the rows are sorted in descending order, the first row holds the highest
                ' line number.
                Dim row As DataRow = tbl.Rows(0)
                sqlCmd.Parameters.Item("@ZeilenNr").Value = UtilInt.NZ(row(0)) + 1
            Else
                ' When the lookup returns Nothing, the requested number plus one is used.
                sqlCmd.Parameters.Item("@ZeilenNr").Value = zeilenNr + 1
            End If
            Try
                sqlCmd.ExecuteNonQuery()
            Catch ex2 As Exception
                ' A second failure is only shown in a message box and is not rethrown, so the
                ' caller cannot detect it.
                MessageBox.Show(ex2.Message)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Ausstattungs/Warenkorb-Zeile löschen.
    ''' </summary>
    ''' <param name="makroID"></param>
    ''' <param name="anlagenID"></param>
    ''' <param name="zeilenNr"></param>
    ''' <remarks></remarks>
    Public Shared Sub AusstattungDelete(ByVal makroID As Integer, ByVal anlagenID As Integer, ByVal zeilenNr As Integer)
        If anlagenID <= 0 Then
            Exit Sub
        End If

        Dim sqlCmd As System.Data.SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        ' The remaining rows keep their ZeilenNr and are not renumbered.
        sqlCmd.CommandText = "DELETE FROM " & GetAusstattungsTableName(makroID) & " WHERE AnlageID=@AnlageID And ZeilenNr=@ZeilenNr"
        sqlCmd.Parameters.AddWithValue("@AnlageID", anlagenID)
        sqlCmd.Parameters.AddWithValue("@ZeilenNr", zeilenNr)
        sqlCmd.ExecuteNonQuery()
    End Sub

End Class
