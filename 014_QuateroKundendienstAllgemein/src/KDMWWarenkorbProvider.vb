' Builds a measurement basket for one plant as an XML string, and applies such a basket back to
' the database. GetMesswerteWarenkorb resolves the plant's macro and tree nodes, then fills the
' basket from GetHeader, GetBrennstoffe and GetMesswerte and serializes it. SaveMesswerte
' deserializes the XML and reads the stored rows with GetMesswerte before changing anything. It
' then uses those rows as the baseline for update comparisons and applies each row by its Status
' code. GetHeader and GetMesswerte are shared by both directions, so both paths rely on the same
' column numbering.
Imports Quatero.WebService.TelbeNia
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Data
Imports Quatero.Basis.Datentypen
Imports System.Xml
Imports System.Xml.XPath
Imports Quatero.Basis.Datenbank
Imports System.Xml.XPath.XPathNavigator
Imports System.IO
Public Class KDMWWarenkorbProvider

    ''' <summary>
    ''' Returns Nothing unless the plant has a MakroID above zero and a tree node for its
    ''' description. A missing Messwerte child node still produces XML, with no rows.
    ''' </summary>
    Public Shared Function GetMesswerteWarenkorb(ByVal ausstattID As Integer) As String
        Dim objAnlage As New KDAnlage(ausstattID)
        objAnlage.Nachlesen()

        If objAnlage.MakroID > 0 Then

            Dim baumIDAnlage As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, objAnlage.AnlageID)

            If baumIDAnlage > 0 Then
                ' A result of zero or less is treated as no Messwerte node below the plant; the
                ' later check decides whether rows are read.
                Dim baumIDMesswerte As Integer = KDBaumProviderBasis.GetChildBaumID(baumIDAnlage, KDObjectTyp.Messwerte)
                'Alles Nachlesen '

                Dim serializeKDMW As New KDMesswerteWarenkorb()
                serializeKDMW.MakroID = objAnlage.MakroID
                serializeKDMW.AnlagenID = objAnlage.AnlageID

                ' Stored even when not positive, because SaveMesswerte takes BaumID <= 0 as the
                ' signal to create the Messwerte node.
                serializeKDMW.BaumID = baumIDMesswerte
                serializeKDMW.Bezeichnung = GetAnlagenBez(objAnlage.MakroID)

                'Brennstoffe nachlesen
                serializeKDMW.Brennstoffe = GetBrennstoffe()

                'Header nachlesen
                serializeKDMW.Spalten = GetHeader(objAnlage.MakroID)

                'Messwerte nachlesen
                If baumIDMesswerte > 0 Then
                    serializeKDMW.Zeilen = GetMesswerte(baumIDMesswerte)
                Else
                    serializeKDMW.Zeilen = New List(Of KDMesswerteWarenkorbZeilen)
                End If

                'Xml erstellen
                Dim serViewFxKundenXML As XmlNode = SerializeKDMWStamm(serializeKDMW)

                ' The string is the root element's markup only, so any declaration node in the
                ' document is not part of it.
                Return serViewFxKundenXML.OuterXml
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Produces one header entry per column of the macro, in collection order, and adds the
    ''' database type of the matching KD_Meßwerte column as Typ.
    ''' </summary>
    Protected Friend Shared Function GetHeader(ByVal makroID As Integer) As List(Of KDMesswerteWarenkorbSpalten)

        Dim cltSpalten As KDMesswerteSpalteCollection = KDMesswerteSpaltenProviderBasis.GetMesswerteSpalten(makroID)
        Dim lstSpalten As New List(Of KDMesswerteWarenkorbSpalten)

        For Each spalte As KDMesswerteSpalte In cltSpalten
            Dim objSpalte As New KDMesswerteWarenkorbSpalten
            objSpalte.SpaltenNr = spalte.SpaltenNr
            objSpalte.Bezeichnung = spalte.Bezeichnung
            objSpalte.SpaltenName = spalte.SpaltenName
            objSpalte.Visible = spalte.Visible

            Try
                ' If the type lookup throws a NullReferenceException, the column falls back to
                ' VARCHAR instead of aborting the whole header.
                objSpalte.Typ = NachlesenTyp(objSpalte.SpaltenNr)
            Catch ex As NullReferenceException
                objSpalte.Typ = "VARCHAR"
            End Try


            lstSpalten.Add(objSpalte)

        Next

        Return lstSpalten
    End Function

    ''' <summary>
    ''' Writes the serialized basket into an empty XmlDocument through a navigator writer and
    ''' returns its root element.
    ''' </summary>
    Private Shared Function SerializeKDMWStamm(ByVal kdMWW As KDMesswerteWarenkorb) As XmlNode
        'Liste serialisieren 
        Dim MessWerteWarenkorbSerialize As New XmlSerializer(GetType(KDMesswerteWarenkorb))

        'Create a new XmlDocument
        Dim viewFxDoc As New XmlDocument()

        'Create a navigator to create the new document
        Dim xmlNav As XPathNavigator = viewFxDoc.CreateNavigator()

        'Create a writer to serialze the requirements. Note that the AppendChild
        'xpath function leaves the position on the parent node '. Hence we don't have
        'to move the cursor.
        'Add declaration and root if required (Begin Document...Declaration)
        Dim xmlWriter As XmlWriter = xmlNav.AppendChild()

        xmlWriter.WriteStartDocument()

        'Try to Serialize the viewFx class into the buffer (AppendToBuffer)
        MessWerteWarenkorbSerialize.Serialize(xmlWriter, kdMWW)
        

        ' The document must be ended, flushed and closed before DocumentElement is read, so the
        ' written nodes are in the document.
        xmlWriter.WriteEndDocument()
        xmlWriter.Flush()
        xmlWriter.Close()


        'Return the written xml
        Return viewFxDoc.DocumentElement

    End Function

    ''' <summary>
    ''' Maps the fixed column numbers 1 to 12 to KD_Meßwerte column names. It then asks the SQL
    ''' Server system tables for that column's type name, returned in upper case.
    ''' </summary>
    Private Shared Function NachlesenTyp(ByVal SpaltenNr As Integer) As String

        Dim Typ As String = "Feld"

        Select Case SpaltenNr
            Case 1
                Typ = "Datum"
            Case 2
                Typ = "Brennstoff"
            Case 3
                Typ = "Abgastemperatur"
            Case 4
                Typ = "Raumtemperatur"
            Case 5
                Typ = "Kohlendioxyd"
            Case 6
                Typ = "Sauerstoff"
            Case 7
                Typ = "Rußzahl"
            Case 8
                Typ = "Kohlenmonoxyd"
            Case 9
                Typ = "Stickstoffmonoxyd"
            Case 10
                Typ = "Abgasverlust"
            Case 11
                Typ = "Wirkungsgrad"
            Case 12
                Typ = "Bemerkung"
            Case Else
                ' Any other number is appended as text, so column 17 is looked up as "Feld17".
                Typ &= SpaltenNr
        End Select

        Dim dtTabelle As DataTable = KDConnect.SqlConnector.GetData(" SELECT sysobjects.name As TableName, syscolumns.name As ColumnName, " & _
                                                               "  systypes.name As DataType, syscolumns.length As Length " & _
                                                               " FROM sysobjects " & _
                                                               "  JOIN syscolumns ON sysobjects.id = syscolumns.id " & _
                                                               "  JOIN systypes ON syscolumns.xtype=systypes.xtype " & _
                                                               "  WHERE sysobjects.xtype='U' AND systypes.name<>'sysname' " & _
                                                               "  AND sysobjects.name='KD_Meßwerte' " & _
                                                               " AND syscolumns.name='" & Typ & "' " & _
                                                               " ORDER BY sysobjects.name, syscolumns.colid  " _
                                                                        )

        ' No table or no matching column yields VARCHAR below.
        If Not dtTabelle Is Nothing AndAlso dtTabelle.Rows.Count > 0 Then
            Return UtilString.NZ(dtTabelle.Rows(0)("DataType")).ToUpper
        End If

        Return "VARCHAR"

    End Function

    ''' <summary>
    ''' Supplies the basket's Bezeichnung from the macro header.
    ''' </summary>
    Private Shared Function GetAnlagenBez(ByVal makroID As Integer) As String
        Dim kopf As New KDMakroKopfBase(makroID)
        kopf.Nachlesen()

        Return kopf.Bezeichnung
    End Function

    ''' <summary>
    ''' Turns each stored row into a basket row with Status 0 and 24 values numbered SpaltenNr 1 to
    ''' 24. Row column 0 is the MesswertID and row column 1 is not read.
    ''' </summary>
    Protected Friend Shared Function GetMesswerte(ByVal baumID As Integer) As List(Of KDMesswerteWarenkorbZeilen)
        Dim lstZeilen As New List(Of KDMesswerteWarenkorbZeilen)

        Dim dtMW As DataTable = KDMesswerteProvider.GetAlleMesswerte(baumID)

        For Each dwMWZeile As DataRow In dtMW.Rows
            Dim objZeile As New KDMesswerteWarenkorbZeilen
            objZeile.MesswertID = UtilInt.NZ(dwMWZeile(0))
            objZeile.Status = 0

            objZeile.Werte = New List(Of KDMesswerteWarenkorbZeilenWerte)

            'Anlagen Daten eintragen
            For i As Integer = 2 To 25
                Dim objWert As New KDMesswerteWarenkorbZeilenWerte

                Select Case i
                    Case 2
                        objWert.SpaltenNr = 1
                        ' A null date becomes 1 January 1900. Columns 3 and 8 are read as bytes,
                        ' column 13 as text, and the others as doubles.
                        objWert.Wert = UtilDate.NZ(dwMWZeile(2), DateSerial(1900, 1, 1))
                    Case 3
                        objWert.SpaltenNr = 2
                        objWert.Wert = UtilByte.NZ(dwMWZeile(3))
                    Case 4
                        objWert.SpaltenNr = 3
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(4))
                    Case 5
                        objWert.SpaltenNr = 4
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(5))
                    Case 6
                        objWert.SpaltenNr = 5
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(6))
                    Case 7
                        objWert.SpaltenNr = 6
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(7))
                    Case 8
                        objWert.SpaltenNr = 7
                        objWert.Wert = UtilByte.NZ(dwMWZeile(8))
                    Case 9
                        objWert.SpaltenNr = 8
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(9))
                    Case 10
                        objWert.SpaltenNr = 9
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(10))
                    Case 11
                        objWert.SpaltenNr = 10
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(11))
                    Case 12
                        objWert.SpaltenNr = 11
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(12))
                    Case 13
                        objWert.SpaltenNr = 12
                        objWert.Wert = UtilString.NZ(dwMWZeile(13))
                    Case Else
                        objWert.SpaltenNr = i - 1
                        objWert.Wert = UtilDouble.NZ(dwMWZeile(i))
                End Select

                objZeile.Werte.Add(objWert)

            Next

            lstZeilen.Add(objZeile)
        Next

        Return lstZeilen
    End Function

    ''' <summary>
    ''' Status 1 inserts a row, 2 updates it and 3 deletes it; other codes are ignored. With no rows
    ''' in the basket, nothing is written and the plant's lock flag is left unchanged.
    ''' </summary>
    Public Shared Sub SaveMesswerte(ByVal messwerte As String)
        Dim objMW As KDMesswerteWarenkorb = DeserializeKDMWStamm(messwerte)

        'Nur wenn geänderte Zeilen vorhanden sind
        If objMW.Zeilen.Count > 0 Then

            'Wenn keine BaumID vorhanden ist dann eine neue Hierarchie anlegen
            If objMW.BaumID <= 0 Then
                Dim newTree As New KDBaum
                newTree.Typ = KDObjectTyp.Messwerte
                ' The new node hangs under the plant's description node, and the ID from Anlegen
                ' is used for every following write.
                newTree.ParentID = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, objMW.AnlagenID)
                objMW.BaumID = newTree.Anlegen
            End If

            'Messwerte einfügen und update/delete
            Dim lst As List(Of KDMesswerteWarenkorbZeilen) = GetMesswerte(objMW.BaumID)

            'Spalten der Anlage aus der Datenbank nachlesen
            Dim objAnlage As New KDAnlage(objMW.AnlagenID)
            ' The plant is reread from the database to get its MakroID, because the column names
            ' used by updates come from its header.
            objAnlage.Nachlesen()
            Dim lstSpalten As List(Of KDMesswerteWarenkorbSpalten) = GetHeader(objAnlage.MakroID)

            For Each zeile As KDMesswerteWarenkorbZeilen In objMW.Zeilen
                Select Case zeile.Status
                    Case 1 'Insert
                        Dim Wert As New List(Of String)
                        'BaumID einfügen
                        Wert.Add(objMW.BaumID)

                        ' The insert list is positional. BaumID comes first, then one slot per
                        ' value, and a slot keeps its value only if its SpaltenNr equals the slot
                        ' number. For example, values numbered 1, 2, 4 give BaumID, v1, v2,
                        ' Nothing.
                        Dim spaltennr As Integer = 1
                        For i As Integer = 0 To zeile.Werte.Count - 1
                            If zeile.Werte(i).SpaltenNr = spaltennr Then
                                Wert.Add(zeile.Werte(i).Wert)
                            Else
                                Wert.Add(Nothing)
                            End If
                            spaltennr += 1
                        Next

                        ' The BaumID is passed both as its own argument and as the first element
                        ' of Wert.
                        KDMesswerteProvider.MesswerteInsert(objMW.BaumID, Wert)

                    Case 2 'Update
                        'lst holen und mit zeile vergleichen und mit update aktualisieren
                        Dim lstCompare = From z In lst _
                        Where z.MesswertID = zeile.MesswertID _
                        Select (z)

                        ' Yields Nothing when no stored row has this MesswertID, and the update is
                        ' then skipped. SingleOrDefault throws if more than one stored row
                        ' matches.
                        Dim oldZeile As KDMesswerteWarenkorbZeilen = lstCompare.SingleOrDefault()

                        'Prüfen welcher Wert sich geändert hat
                        If Not oldZeile Is Nothing Then
                            ' Compares the first 24 values by position, so the incoming row needs
                            ' at least 24 values in the same order GetMesswerte produces.
                            For i As Integer = 0 To 23
                                If zeile.Werte(i).Wert <> oldZeile.Werte(i).Wert Then
                                    ' Each changed value is written as a separate update. The
                                    ' column name is taken from lstSpalten at the index equal to
                                    ' the value's SpaltenNr.
                                    KDMesswerteProvider.MesswerteUpdate(objMW.BaumID, zeile.MesswertID, zeile.Werte(i).Wert, lstSpalten(zeile.Werte(i).SpaltenNr).SpaltenName)
                                End If
                            Next
                        End If


                    Case 3 'Delete
                        ' Deletes by MesswertID within the basket's tree node; no stored values
                        ' are compared.
                        KDMesswerteProvider.MesswerteDelete(objMW.BaumID, zeile.MesswertID)
                End Select
            Next

            'Gesperrt Flag der Anlage zurücksetzen
            KDMesswerteProvider.MesswerteSetGesperrt(objMW.AnlagenID, False)

        End If
    End Sub

    ''' <summary>
    ''' The StringReader is disposed by the Using block after deserialization. XmlSerializer raises
    ''' InvalidOperationException when the XML does not match KDMesswerteWarenkorb.
    ''' </summary>
    Private Shared Function DeserializeKDMWStamm(ByVal messw As String) As KDMesswerteWarenkorb

        Using viewFxXML As New StringReader(messw)
            Dim serviceXML As New XmlSerializer(GetType(KDMesswerteWarenkorb))
            Return CType(serviceXML.Deserialize(XmlReader.Create(viewFxXML)), KDMesswerteWarenkorb)
        End Using

    End Function

    ''' <summary>
    ''' Reads every row of the Brennstoffe table into basket fuels, turning null fields into the NZ
    ''' helpers' defaults.
    ''' </summary>
    Protected Friend Shared Function GetBrennstoffe() As List(Of KDMesswerteWarenkorbBrennstoffe)
        Dim lstBrenns As New List(Of KDMesswerteWarenkorbBrennstoffe)

        Using conn As New SqlConnection(SqlConnect.GetConnectionString())
            conn.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = conn
            cmd.CommandText = "SELECT * FROM [Brennstoffe]"

            'Daten abfragen
            Dim ds = New DataSet()
            Using da = New SqlDataAdapter(cmd)
                da.Fill(ds)
            End Using

            ' The query has one result set, so the filled DataSet holds a single table.
            Dim tab As DataTable = ds.Tables(0)

            For Each dwBrennstoff As DataRow In tab.Rows
                'Einlesen
                Dim objBrenn As New KDMesswerteWarenkorbBrennstoffe
                ' Nummer becomes the fuel ID; A1, A2 and B are read as doubles.
                objBrenn.ID = UtilInt.NZ(dwBrennstoff("Nummer"))
                objBrenn.Bezeichnung = UtilString.NZ(dwBrennstoff("Bezeichnung"))
                objBrenn.A1 = UtilDouble.NZ(dwBrennstoff("A1"))
                objBrenn.A2 = UtilDouble.NZ(dwBrennstoff("A2"))
                objBrenn.B = UtilDouble.NZ(dwBrennstoff("B"))

                lstBrenns.Add(objBrenn)
            Next

            conn.Close()

        End Using

        Return lstBrenns
    End Function

End Class
