' Turns scanned time-tracking records into time bookings. Import holds one record, and
' ImportCollection pairs start records with later ones. Buchen pairs each ENDE record in memory
' with its start record. newBuchen first stores every record in the MZeitImport table and then
' books consecutive rows per HandyNr, MonteurID and day straight from the database. Both paths
' call ImportBuchen, which writes one row to ZeitErf_TOMTOMBuchungen and one to MZeitHistory, and
' MoveFile, which moves a record's file from BarCodes into Archiv\BarCodes.
Imports System.Data.SqlClient

''' <summary>
''' One scanned record: Datum carries both date and time, Info marks the kind of record (PAUSE, ENDE
''' or other), and Pause is filled only by GetItem with the file name of a matching PAUSE record.
''' </summary>
Public Class Import

    Public Property ProjektNr As String
    Public Property Kostenstelle As String
    Public Property Info As String
    Public Property Datum As DateTime
    Public Property MonteurID As Integer
    Public Property FileName As String
    Public Property Pause As String
    Public Property GPS As String
    Public Property HandyNr As String

End Class

Public Class ImportCollection
    Inherits ObjectModel.Collection(Of Import)

    ''' <summary>
    ''' Used only by ImportBuchen to look up Lohnkosten for a MonteurID.
    ''' </summary>
    Private f As New functions

    ''' <summary>
    ''' Returns a new collection holding the same Import objects, not copies, whose ProjektNr and
    ''' MonteurID both match; it is empty when none match.
    ''' </summary>
    Public Function GetCollection(ByVal ProjektNr As String, ByVal MonteurID As Integer) As ImportCollection
        Dim lst As New ImportCollection

        For Each i As Import In Items
            If i.ProjektNr = ProjektNr AndAlso i.MonteurID = MonteurID Then
                lst.Add(i)
            End If
        Next
        Return lst
    End Function

    Public Function GetItem(ByVal ProjektNr As String, ByVal MonteurID As Integer) As Import
        Dim lst As New Import
        Dim RueckZeitName As String = ""

        ' No Exit For here, so when several PAUSE records match, the FileName of the last one in
        ' the collection wins.
        For Each i As Import In Items
            If i.Info = "PAUSE" AndAlso i.MonteurID = MonteurID AndAlso i.ProjektNr = ProjektNr Then
                RueckZeitName = i.FileName
            End If
        Next

        ' Takes the first matching record that is neither PAUSE nor ENDE. Pause is written onto
        ' the stored item itself, because lst refers to the same object. With no match, a fresh
        ' Import is returned whose FileName and Pause are Nothing.
        For Each i As Import In Items
            If i.MonteurID = MonteurID AndAlso i.ProjektNr = ProjektNr AndAlso i.Info <> "PAUSE" AndAlso i.Info <> "ENDE" Then
                lst = i
                lst.Pause = RueckZeitName
                Exit For
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Same as the two-argument GetItem, but the start record must also match HandyNr and fall on
    ''' the same calendar day as datum; the PAUSE search still looks only at ProjektNr and
    ''' MonteurID.
    ''' </summary>
    Public Function GetItem(ByVal ProjektNr As String, ByVal MonteurID As Integer, ByVal handynr As String, ByVal datum As Date) As Import
        Dim lst As New Import
        Dim RueckZeitName As String = ""

        For Each i As Import In Items
            If i.Info = "PAUSE" AndAlso i.MonteurID = MonteurID AndAlso i.ProjektNr = ProjektNr Then
                RueckZeitName = i.FileName
            End If
        Next

        For Each i As Import In Items
            If i.MonteurID = MonteurID AndAlso i.ProjektNr = ProjektNr AndAlso i.HandyNr = handynr AndAlso datum.Year = i.Datum.Year _
                                            And datum.Month = i.Datum.Month AndAlso datum.Day = i.Datum.Day AndAlso i.Info <> "PAUSE" AndAlso i.Info <> "ENDE" Then
                lst = i
                lst.Pause = RueckZeitName
                Exit For
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' In-memory booking: for each ENDE record it finds the start record, books the span and
    ''' archives the start, pause and end files. It returns True in every case.
    ''' </summary>
    Public Function Buchen(ByVal Path As String) As Boolean

        For Each ImportElemt As Import In Items
            If ImportElemt.Info = "ENDE" Then
                ' The ENDE record's own HandyNr and Datum select the start record from the same
                ' phone and day.
                Dim StartItem As Import = GetItem(ImportElemt.ProjektNr, ImportElemt.MonteurID, ImportElemt.HandyNr, ImportElemt.Datum)
                ImportBuchen(StartItem, ImportElemt)

                MoveFile(StartItem.FileName, Path)
                If StartItem.Pause <> "" Then
                    MoveFile(StartItem.Pause, Path)
                End If
                MoveFile(ImportElemt.FileName, Path)

                ' Clearing the keys keeps a later ENDE record for the same project and MonteurID
                ' from matching this start record again. The item stays in the collection.
                StartItem.MonteurID = 0
                StartItem.ProjektNr = ""

            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Database booking: stores all records in MZeitImport, then for each HandyNr, MonteurID and
    ''' day books every row against the row before it. Rows are deleted once they have served as
    ''' both end and start.
    ''' </summary>
    Public Function newBuchen(ByVal Path As String) As Boolean
        For Each ImportElemt As Import In Items
            Dim insert As New Basis.Datenbank.SqlShortInsert
            insert.TableName = "MZeitImport"
            insert.AddFeldWithValue("Datum", ImportElemt.Datum)
            insert.AddFeldWithValue("HandyNr", ImportElemt.HandyNr)
            insert.AddFeldWithValue("ProjektNr", ImportElemt.ProjektNr)
            ' An Integer compared with Nothing is compared with 0, so MonteurID 0 is left out. The
            ' string checks below also skip Nothing, because VB treats Nothing as equal to "".
            If ImportElemt.MonteurID <> Nothing Then
                insert.AddFeldWithValue("MonteurID", ImportElemt.MonteurID)
            End If
            If ImportElemt.Kostenstelle <> "" Then
                insert.AddFeldWithValue("Kostenstelle", ImportElemt.Kostenstelle)
            End If
            If ImportElemt.Info <> "" Then
                insert.AddFeldWithValue("Info", ImportElemt.Info)
            End If
            If ImportElemt.GPS <> "" Then
                insert.AddFeldWithValue("GPS", ImportElemt.GPS)
            End If
            insert.AddFeldWithValue("Filename", ImportElemt.FileName)
            insert.Execute()
            ' Each file is archived right after its row is inserted, before any booking happens.
            MoveFile(ImportElemt.FileName, Path)
        Next


        Dim datahandyabfrage As New DataTable
        ' Reads every HandyNr in the table, including rows left from earlier runs, so older
        ' unpaired rows are also processed.
        datahandyabfrage = MZeitConnect.SqlConnector.GetData("SELECT DISTINCT HandyNr FROM MZeitImport")
        For Each handy As Object In datahandyabfrage.Rows

            Dim datamonteurabfrage As New DataTable
            Dim monteurCmd As New SqlCommand("SELECT DISTINCT MonteurID FROM MZeitImport WHERE HandyNr = @HandyNr", MZeitConnect.SqlConnector.GetSqlCon)
            monteurCmd.Parameters.AddWithValue("@HandyNr", handy("HandyNr"))
            Dim monteurAdapter As New SqlDataAdapter(monteurCmd)
            monteurAdapter.Fill(datamonteurabfrage)

            For Each monteur As Object In datamonteurabfrage.Rows

                Dim datadatumabfrage As New DataTable
                ' Style 104 renders Datum as dd.mm.yyyy text, so rows are grouped by calendar day
                ' whatever their time.
                Dim datumCmd As New SqlCommand("SELECT DISTINCT CONVERT(VARCHAR(10), Datum, 104) AS Datum FROM MZeitImport WHERE HandyNr = @HandyNr AND MonteurID = @MonteurID ", MZeitConnect.SqlConnector.GetSqlCon)
                datumCmd.Parameters.AddWithValue("@HandyNr", handy("HandyNr"))
                datumCmd.Parameters.AddWithValue("@MonteurID", monteur("MonteurID"))
                Dim datumAdapter As New SqlDataAdapter(datumCmd)
                datumAdapter.Fill(datadatumabfrage)

                For Each datum As Object In datadatumabfrage.Rows

                    Dim data As New DataTable
                    ' Rows of one day come back in time order, which the pairing below relies on.
                    Dim dataCmd As New SqlCommand("SELECT * FROM MZeitImport WHERE HandyNr = @HandyNr AND MonteurID = @MonteurID AND CONVERT(VARCHAR(10), Datum, 104) = @Datum ORDER BY DATUM ", MZeitConnect.SqlConnector.GetSqlCon)
                    dataCmd.Parameters.AddWithValue("@HandyNr", handy("HandyNr"))
                    dataCmd.Parameters.AddWithValue("@MonteurID", monteur("MonteurID"))
                    dataCmd.Parameters.AddWithValue("@Datum", datum("Datum"))
                    Dim dataAdapter As New SqlDataAdapter(dataCmd)
                    dataAdapter.Fill(data)
                    Dim dtrmtable As New DataTable("hu")

                    dtrmtable.Columns.Add("ID")
                    dtrmtable.Columns.Add("Datum")
                    dtrmtable.Columns.Add("HandyNr")
                    dtrmtable.Columns.Add("ProjektNr")
                    dtrmtable.Columns.Add("MonteurID")
                    dtrmtable.Columns.Add("Kostenstelle")
                    dtrmtable.Columns.Add("Info")
                    dtrmtable.Columns.Add("GPS")
                    dtrmtable.Columns.Add("Filename")

                    Dim newdtr As DataRow = dtrmtable.NewRow()
                    newdtr("ID") = "QuateRo"


                    Dim StartItem As New Import

                    ' Vermerk holds the ID of the previous row. For rows A, B and ENDE C: A books
                    ' nothing, B books A to B and deletes A, and C books B to C, deletes B and
                    ' then deletes C itself.
                    Dim Vermerk As Integer = 0
                    For Each importRow As Object In data.Rows

                        Dim ImportElement As New Import
                        ImportElement.Datum = importRow("Datum")
                        ImportElement.FileName = importRow("Filename")
                        If Not IsDBNull(importRow("GPS")) Then
                            ImportElement.GPS = importRow("GPS")
                        End If
                        ImportElement.HandyNr = importRow("HandyNr")
                        If Not IsDBNull(importRow("Info")) Then
                            ImportElement.Info = importRow("Info")
                        End If
                        If Not IsDBNull(importRow("Kostenstelle")) Then
                            ImportElement.Kostenstelle = importRow("Kostenstelle")
                        End If
                        ImportElement.MonteurID = importRow("MonteurID")
                        ImportElement.ProjektNr = importRow("ProjektNr")
                        ' Only the first row of a day has no StartItem yet, so it is never booked
                        ' as an end.
                        If StartItem.FileName IsNot Nothing Then
                            ImportBuchen(StartItem, ImportElement)
                        End If
                        newdtr = importRow
                        StartItem = ImportElement


                        ' The previous row is deleted only now, after it has served as the start
                        ' of this booking.
                        If Vermerk > 0 Then
                            Dim bef As New SqlClient.SqlCommand
                            bef.Connection = MZeitConnect.SqlConnector.GetSqlCon
                            bef.CommandText = "DELETE FROM MZeitImport WHERE ID = " & Vermerk
                            bef.ExecuteNonQuery()
                        End If
                        ' An ENDE row is deleted at once. A last row that is not ENDE stays in
                        ' MZeitImport and is paired again on a later run, as the first row of its
                        ' day.
                        If ImportElement.Info = "ENDE" Then
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.Connection = MZeitConnect.SqlConnector.GetSqlCon
                            cmd.CommandText = "DELETE FROM MZeitImport WHERE ID = @ID"
                            cmd.Parameters.AddWithValue("@ID", importRow("ID"))
                            cmd.ExecuteNonQuery()
                        End If
                        Vermerk = importRow("ID")

                    Next

                Next

            Next

        Next

        Return True
    End Function


    ''' <summary>
    ''' Writes one booking for the span from AnfangsItem to EndItem into ZeitErf_TOMTOMBuchungen and
    ''' a matching history row into MZeitHistory. Art, VorgangsNr, MonteurID and Kostenstelle are
    ''' taken from the start item.
    ''' </summary>
    Private Function ImportBuchen(ByVal AnfangsItem As Import, ByVal EndItem As Import) As Boolean

        Try
            Dim znz As New ZeitenAufbereiten(AnfangsItem.MonteurID, 4, AnfangsItem.Datum, EndItem.Datum)
            Dim ts As New TimeSpan
            ' Stunden is the elapsed time in decimal hours: a start at 08:00 and an end at 12:30
            ' give 4.5.
            ts = EndItem.Datum.Subtract(AnfangsItem.Datum)
            Dim Stunden As Double = ts.TotalHours

            Dim cmd As New SqlCommand
            cmd.Connection = MZeitConnect.SqlConnector.GetSqlCon
            cmd.CommandType = Data.CommandType.Text

            ' ProjektNr is split after a one-character prefix: "A-12345" gives Art "A" and
            ' VorgangsNr "12345". A ProjektNr shorter than two characters throws here and ends in
            ' the Catch.
            Dim Art As String = AnfangsItem.ProjektNr.Substring(0, 1)
            Dim VorgangsNr As String = AnfangsItem.ProjektNr.Substring(2, AnfangsItem.ProjektNr.Length - 2)

            Dim RechnerID As String = Quatero.Basis.ZugriffRecht.GetCurrentUserName

            Dim Datum As New DateTime(AnfangsItem.Datum.Year, AnfangsItem.Datum.Month, AnfangsItem.Datum.Day)

            Dim Lohnkosten As Double = f.GetLohnkosten(AnfangsItem.MonteurID)

            Dim Kostenstelle As String = ""
            ' A Kostenstelle whose value is "Info" is booked as an empty string.
            If AnfangsItem.Kostenstelle <> "Info" Then
                Kostenstelle = AnfangsItem.Kostenstelle
            End If

            Dim Bemerkung As String = ""

            ' ZeitVon and ZeitBis carry only the time of day, on the fixed base date 1899-12-30;
            ' the real date goes into the separate Datum parameter.
            Dim ZeitVon As New DateTime(1899, 12, 30, AnfangsItem.Datum.Hour, AnfangsItem.Datum.Minute, AnfangsItem.Datum.Second)
            Dim ZeitBis As New DateTime(1899, 12, 30, EndItem.Datum.Hour, EndItem.Datum.Minute, EndItem.Datum.Second)

            cmd.CommandText = "INSERT INTO ZeitErf_TOMTOMBuchungen (Art,VorgangsNr,MonteurNr,Datum,ZeitVon,ZeitBis,Lohnkosten,Stunden,Kostenstelle,Bemerkung,RechnerID)VALUES (@Art,@VorgangsNr,@MonteurNr,@Datum,@ZeitVon,@ZeitBis,@Lohnkosten,@Stunden,@Kostenstelle,@Bemerkung,@RechnerID)"

            cmd.Parameters.AddWithValue("@Art", Art)
            cmd.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
            cmd.Parameters.AddWithValue("@MonteurNr", AnfangsItem.MonteurID)
            cmd.Parameters.AddWithValue("@Datum", Datum)
            cmd.Parameters.AddWithValue("@ZeitVon", ZeitVon)
            cmd.Parameters.AddWithValue("@ZeitBis", ZeitBis)
            cmd.Parameters.AddWithValue("@Lohnkosten", Lohnkosten)
            cmd.Parameters.AddWithValue("@Stunden", Stunden)
            cmd.Parameters.AddWithValue("@Kostenstelle", Kostenstelle)
            cmd.Parameters.AddWithValue("@Bemerkung", Bemerkung)
            cmd.Parameters.AddWithValue("@RechnerID", MZeitConnect.SqlConnector.GetSqlComputerId)


            cmd.ExecuteNonQuery()

            ' For the history row, the times are combined with their real dates again, so
            ' Zeit_Start and Zeit_Ende can lie on different days.
            ZeitVon = New DateTime(AnfangsItem.Datum.Year, AnfangsItem.Datum.Month, AnfangsItem.Datum.Day, ZeitVon.Hour, ZeitVon.Minute, ZeitVon.Second)
            ZeitBis = New DateTime(EndItem.Datum.Year, EndItem.Datum.Month, EndItem.Datum.Day, ZeitBis.Hour, ZeitBis.Minute, ZeitBis.Second)

            Dim insert As New Basis.Datenbank.SqlShortInsert
            insert.TableName = "MZeitHistory"
            insert.AddFeldWithValue("Art", Art)
            insert.AddFeldWithValue("AuftragsNr", VorgangsNr)
            insert.AddFeldWithValue("Zeit_Start", ZeitVon)
            insert.AddFeldWithValue("Zeit_Ende", ZeitBis)
            ' GPS columns are added only when the records carry a position.
            If AnfangsItem.GPS <> "" Then
                insert.AddFeldWithValue("GPS_Start", AnfangsItem.GPS)
            End If
            If EndItem.GPS <> "" Then
                insert.AddFeldWithValue("GPS_Ende", EndItem.GPS)
            End If
            insert.AddFeldWithValue("MonteurID", AnfangsItem.MonteurID)
            insert.Execute()

        Catch ex As Exception
            ' An exception after the first ExecuteNonQuery leaves that booking written without its
            ' history row. The caller still gets True, as it does on success.
            Return True
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Creates Archiv and Archiv\BarCodes under Url when needed, then moves FileName from
    ''' Url\BarCodes into the archive.
    ''' </summary>
    Private Sub MoveFile(ByVal FileName As String, ByVal Url As String)

        If Not System.IO.Directory.Exists(Url & "\Archiv") Then
            System.IO.Directory.CreateDirectory(Url & "\Archiv")
        End If

        If Not System.IO.Directory.Exists(Url & "\Archiv\BarCodes\") Then
            System.IO.Directory.CreateDirectory(Url & "\Archiv\BarCodes\")
        End If

        ' A file that is not present is skipped silently. File.Move throws if a file of the same
        ' name already exists in the archive.
        If System.IO.File.Exists(Url & "\BarCodes\" & FileName) Then
            System.IO.File.Move(Url & "\BarCodes\" & FileName, Url & "\Archiv\BarCodes\" & FileName)
        End If

    End Sub

End Class
