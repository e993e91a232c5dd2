' Keeps a technician's notebook for one order as a row in table KT_ABA_NoteBook, with equipment
' (Ausstattung) and measurement (Messwerte) data stored as XML. Lesen loads the row and
' deserializes both XML columns into the private basket objects. AusstattungDataTableSetzen and
' MesswerteDataTableSetzen then turn those baskets into DataTables for editing, and
' MesswerteDataTableSetzen also relabels grid columns and builds the fuel table. After editing,
' the two XMLAusDatatableBasteln methods serialize the tables back into the XML properties, and
' Schreiben inserts or updates the row. The baskets are only filled by Lesen or the Basteln
' methods, so one of those must run before the DataTableSetzen methods.
Imports Quatero.Basis.Datenbank
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls

''' <summary> 
''' Der Notebook (Warenkorb) wird vom Techniker erstellt, um seine Arbeit zu sichern (auch wennn noch nicht alles fertig ist) 
''' </summary>
Public Class KT_ABA_Notebook


#Region "Enums/Const"
    ''' <summary>
    ''' Chooses which XML columns Schreiben writes; AuftragGUID and KopfNummer are written for every
    ''' choice.
    ''' </summary>
    Public Enum eSchreibart
        Alles = 1
        Ausstattung = 2
        Messwerte = 3
    End Enum

    ''' <summary>
    ''' Row status values kept in the Status column of both tables; the table builders compare
    ''' against the literal 3 (Gelöscht) to drop deleted rows.
    ''' </summary>
    Public Enum eStatus
        Nixgeändert = 0 'Bereits bestehend, unverändert
        Neu = 1 'Neu Hinzugefügt, oder neu dazu geholt
        Bearbeitet = 2 'Bereits bestehend und bearbeitet
        Gelöscht = 3 'Gelöscht, wird nicht gespeichert
    End Enum

#End Region

#Region "Member"
    ''' <summary>
    ''' Shared, so every notebook instance runs its SQL through the same connector.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector

    ''' <summary>
    ''' Untyped, so it stays Nothing until MesswerteDataTableSetzen stores the highest MesswertID
    ''' seen; it is never reset between calls.
    ''' </summary>
    Private m_MessWertID

#End Region

#Region "Property"
    ''' <summary>
    ''' AuftragGUID has priority over KopfNummer as the key in Löschen and Lesen, and it is the only
    ''' key used by Schreiben.
    ''' </summary>
    Public Property AuftragGUID As String = ""
    Public Property KopfNummer As String = ""
    Public Property AusstattungXML As String
    Public Property MesswerteXML As String

    '#1739 messwerte jetzt als xml
    Private Property Ausstatung_Warenkorb As KDAusstattungWarenkorb
    Private Property Messwerte_Warenkorb As KDMesswerteWarenkorb

    Public Property dtAusstattung As DataTable = Nothing
    Public Property dtMesswerte As DataTable = Nothing
    Public Property dtBrennstoffe As DataTable = Nothing

    ''' <summary>
    ''' Returns 0 while no measurement rows have been loaded.
    ''' </summary>
    Public ReadOnly Property MesswertID As Integer
        Get
            Return UtilInt.NZ(m_MessWertID, 0)
        End Get
    End Property
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Every DataTable column, including MesswertID and Status, becomes one value numbered from 1;
    ''' a table with three measurement columns plus MesswertID and Status gives values numbered 1 to
    ''' 5. dtMesswerte must contain Status and MesswertID columns, otherwise the caught exception
    ''' leaves MesswerteXML unchanged.
    ''' </summary>
    Public Sub MesswerteXMLAusDatatableBasteln()
        Dim Zeile As KDMesswerteWarenkorbZeilen
        Dim Wert As KDMesswerteWarenkorbZeilenWerte

        If dtMesswerte Is Nothing Then
            EvrovanMsgBox.Show("Es wurde keinen Ausstattung zum speichern gefunden", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Try
            If Messwerte_Warenkorb Is Nothing Then Messwerte_Warenkorb = New KDMesswerteWarenkorb

            ' Only the rows are replaced; Spalten and Brennstoffe from the loaded XML stay in the
            ' basket and are serialized again.
            If Messwerte_Warenkorb.Zeilen IsNot Nothing Then Messwerte_Warenkorb.Zeilen.Clear()

            For Each dr As DataRow In dtMesswerte.Rows
                Zeile = New KDMesswerteWarenkorbZeilen
                Zeile.Werte = New Generic.List(Of KDMesswerteWarenkorbZeilenWerte)

                Dim Count As Integer = 1
                For Each dc As DataColumn In dtMesswerte.Columns
                    Wert = New KDMesswerteWarenkorbZeilenWerte
                    Wert.Wert = UtilString.NZ(dr(dc))
                    Wert.SpaltenNr = Count
                    Zeile.Werte.Add(Wert)
                    Count = Count + 1
                Next

                Zeile.Status = UtilInt.NZ(dr("Status"), 0)

                Zeile.MesswertID = UtilInt.NZ(dr("MesswertID"))

                ' If the basket's Zeilen list is Nothing, this guard skips every row and the XML
                ' carries no rows.
                If Zeile IsNot Nothing AndAlso Messwerte_Warenkorb.Zeilen IsNot Nothing Then
                    Messwerte_Warenkorb.Zeilen.Add(Zeile)
                End If
            Next

            MesswerteXML = Messwerte_Warenkorb.Serialize()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ZeilenNr and Status are kept on the row itself, not as values, so the remaining values line
    ''' up with the Spalten order that AusstattungDataTableSetzen reads back by position.
    ''' </summary>
    Public Sub AusstatttungXMLAusDatatableBasteln()

        Dim Zeile As KDAusstattungWarenkorbZeilen
        Dim Wert As KDAusstattungWarenkorbZeilenWerte

        If dtAusstattung Is Nothing Then
            EvrovanMsgBox.Show("Es wurde keinen Ausstattung zum speichern gefunden", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Try
            If Ausstatung_Warenkorb Is Nothing Then Ausstatung_Warenkorb = New KDAusstattungWarenkorb

            If Ausstatung_Warenkorb.Zeilen IsNot Nothing Then Ausstatung_Warenkorb.Zeilen.Clear()

            For Each dr As DataRow In dtAusstattung.Rows
                Zeile = New KDAusstattungWarenkorbZeilen
                Zeile.Werte = New Generic.List(Of KDAusstattungWarenkorbZeilenWerte)

                For Each dc As DataColumn In dtAusstattung.Columns
                    If dc.ColumnName <> "ZeilenNr" And dc.ColumnName <> "Status" Then
                        Wert = New KDAusstattungWarenkorbZeilenWerte
                        Wert.Wert = UtilString.NZ(dr(dc))
                        Zeile.Werte.Add(Wert)
                    End If
                Next

                Zeile.Status = UtilInt.NZ(dr("Status"))

                Zeile.ZeilenNr = dr("ZeilenNr")

                If Zeile IsNot Nothing AndAlso Ausstatung_Warenkorb.Zeilen IsNot Nothing Then
                    Ausstatung_Warenkorb.Zeilen.Add(Zeile)
                End If
            Next

            AusstattungXML = Ausstatung_Warenkorb.Serialize()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds ZeilenNr and Bezeichnung, then one column per Spalte with SpaltenNr above 0, then
    ''' Status. Returns True only if at least one non-deleted row was added.
    ''' </summary>
    Public Function AusstattungDataTableSetzen() As Boolean
        Dim Column As Integer
        Dim ColumnName As String
        Try


            If Ausstatung_Warenkorb Is Nothing OrElse Ausstatung_Warenkorb.Spalten Is Nothing OrElse Ausstatung_Warenkorb.Zeilen Is Nothing Then Return False

            If Ausstatung_Warenkorb.Spalten.Count = 0 Or Ausstatung_Warenkorb.Zeilen.Count = 0 Then Return False

            dtAusstattung = New DataTable
            dtAusstattung.Columns.Add("ZeilenNr", GetType(Integer))
            dtAusstattung.Columns.Add("Bezeichnung", GetType(String))
            For Each Spalte As KDAusstattungWarenkorbSpalten In Ausstatung_Warenkorb.Spalten
                If UtilInt.NZ(Spalte.SpaltenNr, 0) > 0 Then dtAusstattung.Columns.Add(Spalte.Bezeichnung, GetDataType(Spalte.Typ))
            Next
            dtAusstattung.Columns.Add("Status", GetType(Integer))

            ' Index of the last column, used to size the row array.
            Column = dtAusstattung.Columns.Count - 1

            ColumnName = ""

            ' The array is reused for every row; Rows.Add copies its values into a new DataRow.
            Dim newRow(Column) As Object
            ' Values fill positions from 1 in Spalten order. Example: Spalten Nr 0 "Bezeichnung",
            ' Nr 1 "Menge" REAL and Nr 2 "Datum" give columns ZeilenNr, Bezeichnung, Menge, Datum
            ' and Status (indexes 0 to 4). The Nr 0 value lands in Bezeichnung at 1, Menge at 2,
            ' Datum at 3 and Status at 4.
            For Each Zeile As KDAusstattungWarenkorbZeilen In Ausstatung_Warenkorb.Zeilen
                Dim ColAt As Integer = 0
                Dim Col As Integer = 0
                newRow(0) = UtilInt.NZ(Zeile.ZeilenNr)
                Col = 1
                ' Rows with status 3 (Gelöscht) are not loaded, so the next serialize leaves them
                ' out.
                If UtilInt.NZ(Zeile.Status, 0) <> 3 Then
                    For Each Spalte As KDAusstattungWarenkorbSpalten In Ausstatung_Warenkorb.Spalten
                        ' These comparisons are case-sensitive, unlike GetDataType, which
                        ' uppercases the type name.
                        If Spalte.Typ.ToString = "REAL" Or Spalte.Typ.ToString = "FLOAT" Then
                            newRow(Col) = UtilDouble.SetNachkomma(UtilDouble.NZ(Zeile.Werte(ColAt).Wert), 2)
                        ElseIf Spalte.Typ.ToString = "MONEY" Then
                            newRow(Col) = UtilDouble.SetNachkomma(UtilDouble.NZ(Zeile.Werte(ColAt).Wert), 2)
                        ElseIf Spalte.Typ.ToString = "BIT" OrElse Spalte.Typ.ToString = "BOOLEAN" Then
                            newRow(Col) = UtilBool.NZ(Zeile.Werte(ColAt).Wert, 0)
                        ElseIf Spalte.Typ.ToString = "TINYINT" Then
                            newRow(Col) = UtilInt.NZ(Zeile.Werte(ColAt).Wert, 0)
                        ElseIf Spalte.Typ.ToString = "INT" OrElse Spalte.Typ.ToString = "INT64" OrElse Spalte.Typ.ToString = "INTEGER" Then
                            newRow(Col) = UtilInt.NZ(Zeile.Werte(ColAt).Wert, 0)
                        ElseIf Spalte.Typ.ToString = "SMALLDATETIME" OrElse Spalte.Typ.ToString = "DATETIME" Then
                            ' An empty or unreadable date becomes the time-only value parsed from
                            ' "00:00:00".
                            newRow(Col) = UtilDate.NZ(Zeile.Werte(ColAt).Wert, CDate("00:00:00"))
                        Else
                            newRow(Col) = UtilString.NZ(Zeile.Werte(ColAt).Wert, "")
                        End If

                        Col = Col + 1
                        ColAt = ColAt + 1
                    Next
                    newRow(Col) = UtilInt.NZ(Zeile.Status, 0)
                    dtAusstattung.Rows.Add(newRow)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Also reached after a caught exception, so a partly filled table still counts if it holds
        ' rows.
        Return dtAusstattung IsNot Nothing AndAlso dtAusstattung.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Needs Messwerte_Warenkorb to be loaded; when it is Nothing the caught exception shows a
    ''' message and the method returns False.
    ''' </summary>
    Public Function BrennstoffeDataTableSetzen() As Boolean
        Try
            dtBrennstoffe = New DataTable
            Dim Zeile As New KDMesswerteWarenkorbBrennstoffe
            dtBrennstoffe.Columns.Add("Nummer", GetType(Integer))
            dtBrennstoffe.Columns.Add("Bezeichnung", GetType(String))
            dtBrennstoffe.Columns.Add("A1", GetType(Single))
            dtBrennstoffe.Columns.Add("A2", GetType(Single))
            dtBrennstoffe.Columns.Add("B", GetType(Single))

            Dim newRow(dtBrennstoffe.Columns.Count - 1) As Object
            For Each Zeile In Messwerte_Warenkorb.Brennstoffe
                newRow(0) = Zeile.ID
                newRow(1) = Zeile.Bezeichnung
                newRow(2) = Zeile.A1
                newRow(3) = Zeile.A2
                newRow(4) = Zeile.B
                dtBrennstoffe.Rows.Add(newRow)
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The comparison is case-insensitive. Any type not listed, including INT, INT64 and INTEGER,
    ''' gets a String column, so integer values written into such columns are stored as text.
    ''' </summary>
    Private Function GetDataType(strType As String) As Type
        Try
            Select Case strType.ToUpper
                Case "TINYINT"
                    Return Type.GetType("System.Int32")
                Case "DateTime".ToUpper
                    Return Type.GetType("System.DateTime")
                Case "SmallDateTime".ToUpper
                    Return Type.GetType("System.DateTime")
                Case "Real".ToUpper
                    Return Type.GetType("System.Double")
                Case "String".ToUpper
                    Return Type.GetType("System.String")
                Case "Boolean".ToUpper  'ist das richtig, ein object sollte doch gehen, oder
                    Return Type.GetType("System.Boolean")
                Case "Bit".ToUpper  'ist das richtig, ein object sollte doch gehen, oder
                    Return Type.GetType("System.Boolean")
                Case "FLOAT".ToUpper
                    Return Type.GetType("System.Double")
                Case "Money".ToUpper
                    Return Type.GetType("System.Double")
                Case Else
                    Return Type.GetType("System.String")
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Type.GetType("System.String")
        End Try
    End Function

    ''' <summary>
    ''' Only visible Spalten become DataTable columns; MesswertID and Status are appended last.
    ''' Returns True once the table exists, even if it has no rows.
    ''' </summary>
    Public Function MesswerteDataTableSetzen(ByRef grid As EvrovanDataGridView) As Boolean
        Try
            If Messwerte_Warenkorb Is Nothing OrElse Messwerte_Warenkorb.Spalten Is Nothing OrElse Messwerte_Warenkorb.Zeilen Is Nothing Then Return False

            If Messwerte_Warenkorb.Spalten.Count = 0 Then Return False
            dtMesswerte = New DataTable
            ' Detaches the grid from the previous table before a new one is built.
            grid.DataSource = Nothing
            Dim ColumnName As String

            For Each Spalte In Messwerte_Warenkorb.Spalten
                If Spalte.Visible Then
                    dtMesswerte.Columns.Add(Spalte.Bezeichnung, GetDataType(Spalte.Typ))
                    ' Errors here are reported per column and do not stop the table build.
                    Try

                        If grid Is Nothing = False Then
                            ' Only Spalten numbered 13 and up are remapped. Spalte 13 maps to grid
                            ' column 15, and only when that column's header still shows the raw
                            ' SpaltenName. The header and DataPropertyName are then set to
                            ' Bezeichnung so the column binds to the new DataTable column.
                            If UtilInt.NZ(Spalte.SpaltenNr) >= 13 AndAlso grid.Columns.Count >= Spalte.SpaltenNr + 2 Then
                                If UtilString.NZ(grid.Columns(UtilInt.NZ(Spalte.SpaltenNr) + 2).HeaderText) = UtilString.NZ(Spalte.SpaltenName) Then
                                    grid.Columns(UtilInt.NZ(Spalte.SpaltenNr) + 2).HeaderText = UtilString.NZ(Spalte.Bezeichnung)
                                    grid.Columns(UtilInt.NZ(Spalte.SpaltenNr) + 2).DataPropertyName = UtilString.NZ(Spalte.Bezeichnung)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox("Messerte Datatable: " + ex.ToString)
                    End Try
                End If
            Next


            dtMesswerte.Columns.Add("MesswertID", GetType(Integer))
            dtMesswerte.Columns.Add("Status", GetType(Integer))

            ColumnName = ""
            Dim newRow(dtMesswerte.Columns.Count - 1) As Object
            ' ColAt walks every Spalte, visible or not, while Column advances only for visible
            ' ones. Example: A visible, B hidden, C visible and values [a, b, c] give newRow(0)=a
            ' and newRow(1)=c, followed by MesswertID at 2 and Status at 3.
            For Each Zeile As KDMesswerteWarenkorbZeilen In Messwerte_Warenkorb.Zeilen
                Dim ColAt As Integer = 0
                Dim Column As Integer = 0
                If UtilInt.NZ(Zeile.Status, 0) <> 3 Then ' Status 3 = gelöscht

                    For Each Spalte As KDMesswerteWarenkorbSpalten In Messwerte_Warenkorb.Spalten

                        If Spalte.Visible Then
                            If Spalte.Typ.ToString = "REAL" Or Spalte.Typ.ToString = "FLOAT" Then
                                newRow(Column) = UtilDouble.SetNachkomma(UtilDouble.NZ(Zeile.Werte(ColAt).Wert), 2)
                            ElseIf Spalte.Typ.ToString = "MONEY" Then
                                newRow(Column) = UtilDouble.SetNachkomma(UtilDouble.NZ(Zeile.Werte(ColAt).Wert), 2)
                            ElseIf Spalte.Typ.ToString = "BIT" OrElse Spalte.Typ.ToString = "BOOLEAN" Then
                                newRow(Column) = UtilBool.NZ(Zeile.Werte(ColAt).Wert, 0)
                            ElseIf Spalte.Typ.ToString = "TINYINT" Then
                                newRow(Column) = UtilInt.NZ(Zeile.Werte(ColAt).Wert, 0)
                            ElseIf Spalte.Typ.ToString = "INT" OrElse Spalte.Typ.ToString = "INT64" OrElse Spalte.Typ.ToString = "INTEGER" Then
                                newRow(Column) = UtilInt.NZ(Zeile.Werte(ColAt).Wert, 0)
                            ElseIf Spalte.Typ.ToString = "SMALLDATETIME" OrElse Spalte.Typ.ToString = "DATETIME" Then
                                newRow(Column) = UtilDate.NZ(Zeile.Werte(ColAt).Wert, CDate("00:00:00"))
                            Else
                                newRow(Column) = UtilString.NZ(Zeile.Werte(ColAt).Wert, "")
                            End If

                            Column = Column + 1
                        End If


                        ColAt = ColAt + 1
                        ' Stops when the row runs out of values, so a row shorter than Spalten
                        ' does not index past its value list.
                        If ColAt >= Zeile.Werte.Count Then Exit For
                    Next
                    newRow(Column) = UtilInt.NZ(Zeile.MesswertID, 0)
                    newRow(Column + 1) = UtilInt.NZ(Zeile.Status, 0)
                    dtMesswerte.Rows.Add(newRow)
                    ' Keeps the largest MesswertID of all loaded rows for the MesswertID property.
                    If UtilInt.NZ(Zeile.MesswertID) > UtilInt.NZ(m_MessWertID, 0) Then m_MessWertID = UtilInt.NZ(Zeile.MesswertID)
                End If
            Next

            ' Its result is ignored, so a failed fuel table does not change this method's result.
            BrennstoffeDataTableSetzen()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

        Return dtMesswerte IsNot Nothing

    End Function

    ''' <summary>
    ''' Die Daten aller Zeilen löschen
    ''' </summary>
    Public Sub Löschen()


        'Tabelle Notebook leeren
        If UtilString.IsStringLeer(AuftragGUID) = False Then

            ' Single quotes are doubled so the key can sit inside the SQL string literal; when
            ' both keys are empty nothing is deleted.
            SqlConnector.RunSql("DELETE FROM KT_ABA_NoteBook WHERE AuftragGUID='" & Replace(AuftragGUID, "'", "''") & "'")
        ElseIf UtilString.IsStringLeer(KopfNummer) = False Then
            SqlConnector.GetData("Delete FROM KT_ABA_NoteBook WHERE KopfNummer='" & Replace(KopfNummer, "'", "''") & "'")
        End If

    End Sub

    ''' <summary>
    ''' Looks up by AuftragGUID, or by KopfNummer when AuftragGUID is empty. Returns True only if a
    ''' found row supplied a non-empty AuftragGUID.
    ''' </summary>
    Public Function Lesen() As Boolean
        Dim dt As DataTable
        If UtilString.IsStringLeer(AuftragGUID) = False Then
            dt = SqlConnector.GetData("Select * FROM KT_ABA_NoteBook WHERE AuftragGUID='" & Replace(AuftragGUID, "'", "''") & "'")
        ElseIf UtilString.IsStringLeer(KopfNummer) = False Then
            dt = SqlConnector.GetData("Select * FROM KT_ABA_NoteBook WHERE KopfNummer='" & Replace(KopfNummer, "'", "''") & "'")
        Else
            dt = Nothing
        End If
        ' AuftragGUID and the XML texts are cleared so a missing row leaves them empty, while
        ' KopfNummer keeps its value.
        Me.AuftragGUID = ""
        AusstattungXML = ""
        MesswerteXML = ""

        If dt IsNot Nothing Then
            ' With several matching rows, the last one's values remain.
            For Each dr As DataRow In dt.Rows
                AuftragGUID = dr("AuftragGUID")
                KopfNummer = dr("KopfNummer")
                AusstattungXML = dr("AusstattungXML")

                ' Empty XML leaves the previously loaded basket in place rather than clearing it.
                If UtilString.IsStringLeer(AusstattungXML) = False Then
                    Ausstatung_Warenkorb = KDAusstattungWarenkorb.Deserialize(AusstattungXML)
                End If

                MesswerteXML = dr("MesswerteXML")
                '#1739 Messwerte jetzt als xml
                If UtilString.IsStringLeer(MesswerteXML) = False Then
                    Messwerte_Warenkorb = KDMesswerteWarenkorb.Deserialize(MesswerteXML)
                End If
            Next
        End If

        Return UtilString.IsStringLeer(AuftragGUID) = False

    End Function

    ''' <summary>
    ''' Die Daten aller Zeilen schreiben
    ''' </summary>
    Public Sub Schreiben(Optional SchreibArt As eSchreibart = KT_ABA_Notebook.eSchreibart.Alles)

        'Id muss als GUID gesetzt werden, weil sonst bei ToDo Data keine neue Zeile geschrieben wird

        Dim s As Object

        ' An existing row with this AuftragGUID decides between update and insert.
        If UtilString.IsStringLeer(SqlConnector.DLookUp("AuftragGUID", "KT_ABA_Notebook", "AuftragGuid='" & Replace(AuftragGUID, "'", "''") & "'")) Then
            ' Declared as Object, so the insert and update builders are called late-bound through
            ' the same AddFeldWithValue and Execute calls.
            s = New SqlShortInsert("KT_ABA_Notebook")
        Else
            s = New SqlShortUpdate("KT_ABA_Notebook", "AuftragGUID='" & Replace(AuftragGUID, "'", "''") & "'")
        End If

        s.AddFeldWithValue("AuftragGUID", AuftragGUID)

        '#1715 ist nicht nötig, weil KopfNummer nicht im Datarow
        s.AddFeldWithValue("KopfNummer", KopfNummer)

        '16.12.2013 #1739 Notebook in File Aufsplitten, wegen der Übergabe an HH-Gerät
        If SchreibArt = eSchreibart.Alles OrElse SchreibArt = eSchreibart.Ausstattung Then
            ' Writes whatever AusstattungXML holds, as an empty string when it is Nothing, so
            ' AusstatttungXMLAusDatatableBasteln must run first for the edits to be stored.
            s.AddFeldWithValue("AusstattungXML", UtilString.NZ(AusstattungXML))
        End If
        If SchreibArt = eSchreibart.Alles OrElse SchreibArt = eSchreibart.Messwerte Then
            ' MesswerteXML likewise needs MesswerteXMLAusDatatableBasteln to run before this call.
            s.AddFeldWithValue("MesswerteXML", UtilString.NZ(MesswerteXML))
        End If

        s.Execute()

    End Sub

#End Region

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets both lookup keys so Lesen, Löschen and Schreiben can find the row.
    ''' </summary>
    Public Sub New(ByVal AuftragGUID As String, ByVal KopfNummer As String)
        Me.AuftragGUID = AuftragGUID
        Me.KopfNummer = KopfNummer
    End Sub



End Class
