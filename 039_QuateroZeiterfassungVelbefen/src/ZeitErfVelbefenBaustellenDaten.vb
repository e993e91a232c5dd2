' Exports the site records held in a collection, either as INSERT statements into the
' Import_Baustellendaten table or through one call to a SOAP web service. The "VelbefenWebservice"
' setting chooses the path, and its default "1" selects the web service. On the SQL path, each
' row's Projektname gets the Gewerk of the matching Auftrag row appended to it.
' ExportBaustellenDaten first deletes rows flagged Geloescht for each item and then sends one
' multi-row INSERT, filtered by the button flag and the automatic-export settings.
' ExportBaustellenDaten2 inserts every item in batches and appends each statement to a log file
' through WriteDebugg.
Imports System.Data.SqlClient
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports System.Text
Imports Quatero.Basis.Registry
Imports System.IO
Imports Quatero.Basis.Vorgaben
Imports System.Runtime.Serialization.Formatters.Binary
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Zeiterfassung.Velbefen.Mitarbeiter
''' <summary>
''' One exported record. The export filters compare VorgangsArt with "P" and "R", and the
''' web-service path sends only its first character as VART.
''' </summary>
Public Class ZeitErfVelbefenBaustellenDaten
    Property VorgangsArt As String
    Property VorgangsNr As String
    Property Straße As String
    Property PLZ As String
    Property Ort As String
    Property Projektname As String
    Property RechAdr As String
    Property Baustelle As String
    Property PNR As Integer

End Class

''' <summary>
''' Callers fill Items first and then call one of the export methods, which read the collection
''' without changing it.
''' </summary>
Public Class ZeitErfVelbefenBaustellenCollection : Inherits Collection(Of ZeitErfVelbefenBaustellenDaten)

    ''' <summary>
    ''' Supplies the connection for the SQL path. Each export opens and closes it around every
    ''' statement it runs.
    ''' </summary>
    Private VelbefenConnection As New ZeitErfVelbefenConnect

    ''' <summary>
    ''' Provides the SOAP client and the login that the web-service path passes with each call.
    ''' </summary>
    Dim objVelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' When button is True, every item is exported. Otherwise only "P" items are exported when
    ''' automatischerProjektExport is on, and only "R" items when automatischerRegieExport is on.
    ''' </summary>
    Public Function ExportBaustellenDaten(Optional ByVal button As Boolean = False) As Boolean

        ' Any value other than "1" selects the direct SQL path.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim intZähler As Integer = 0
            Dim conSQL As SqlClient.SqlConnection = VelbefenConnection.GetConnection
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conSQL
            ' This opening serves only the delete loop. The Finally below closes it again before
            ' the INSERT is built.
            conSQL.Open()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Try

                Try

                    ' For each item, counts the rows with the same VorgangsNr and VorgangsArt that
                    ' are flagged Geloescht = 1, and deletes them only when that count is
                    ' positive. Single quotes are doubled to keep the SQL literals intact.
                    For Each objItem As ZeitErfVelbefenBaustellenDaten In Items

                        'Nach Gelöschten suchen und löschen
                        cmd.CommandText = "SELECT Count(VorgangsNr) " & _
                            "FROM Import_Baustellendaten " & _
                            "WHERE VorgangsNr = '" & objItem.VorgangsNr.Replace("'", "''") & "' " & _
                            "AND VorgangsArt = '" & objItem.VorgangsArt.Replace("'", "''") & "' " & _
                            "AND Geloescht = 1"
                        intZähler = cmd.ExecuteScalar

                        If intZähler > 0 Then
                            cmd.CommandText = "DELETE FROM Import_Baustellendaten " & _
                                "WHERE VorgangsNr = '" & objItem.VorgangsNr.Replace("'", "''") & "' " & _
                                "AND VorgangsArt = '" & objItem.VorgangsArt.Replace("'", "''") & "' " & _
                                "AND Geloescht = 1"
                            cmd.ExecuteNonQuery()
                        End If

                    Next

                Catch ex As Exception
                Finally
                    conSQL.Close()
                End Try

                ' All accepted items go into one multi-row INSERT statement.
                Dim strText0 As String = "INSERT INTO Import_Baustellendaten " & _
                    "(VorgangsArt,VorgangsNr,Straße,PLZ,Ort,Projektname,AnlageDatum,RechAdr,PNR) VALUES "

                Dim intZähler2 As Integer = 0

                For Each objItem As ZeitErfVelbefenBaustellenDaten In Items
                    ' Puts a comma before every tuple except the first; for example, three
                    ' accepted items give "VALUES (...),(...),(...)". intZähler2 counts only
                    ' accepted items, so skipped items add no comma.
                    If intZähler2 <> 0 Then strText0 = strText0 & ","

                    'Gewerk hinzufügen
                    Dim strGewerk As String = UtilString.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT TOP 1 Gewerk FROM Auftrag WHERE AuftragNr = '" & UtilString.Convert(objItem.VorgangsNr).Replace("'", "''") & "'"))
                    strGewerk = strGewerk.Trim.Replace("'", "''")
                    If strGewerk <> "" Then strGewerk = " / " & strGewerk

                    If button = True Then 'Regie und Projekt
                        ' AnlageDatum is written as today's date in dd.MM.yyyy text. PNR goes
                        ' through UtilInt.NZ and is inserted without quotes.
                        strText0 = strText0 & "('" & objItem.VorgangsArt.Replace("'", "''") & "','" & objItem.VorgangsNr.Replace("'", "''") & "','" & objItem.Straße.Replace("'", "''") & "','" & objItem.PLZ.Replace("'", "''") & "','" & objItem.Ort.Replace("'", "''") & "','" & objItem.Projektname.Replace("'", "''") & strGewerk & "','" & Date.Now.ToString("dd.MM.yyyy") & "','" & objItem.RechAdr.Replace("'", "''") & "'," & UtilInt.NZ(objItem.PNR) & ")"

                        intZähler2 += 1
                    Else
                        'automatischer Export Projekte und Regien
                        If objItem.VorgangsArt = "P" And VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Then
                            strText0 = strText0 & "('" & objItem.VorgangsArt.Replace("'", "''") & "','" & objItem.VorgangsNr.Replace("'", "''") & "','" & objItem.Straße.Replace("'", "''") & "','" & objItem.PLZ.Replace("'", "''") & "','" & objItem.Ort.Replace("'", "''") & "','" & objItem.Projektname.Replace("'", "''") & strGewerk & "','" & Date.Now.ToString("dd.MM.yyyy") & "','" & objItem.RechAdr.Replace("'", "''") & "'," & UtilInt.NZ(objItem.PNR) & ")"

                            intZähler2 += 1

                        ElseIf objItem.VorgangsArt = "R" And VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then
                            strText0 = strText0 & "('" & objItem.VorgangsArt.Replace("'", "''") & "','" & objItem.VorgangsNr.Replace("'", "''") & "','" & objItem.Straße.Replace("'", "''") & "','" & objItem.PLZ.Replace("'", "''") & "','" & objItem.Ort.Replace("'", "''") & "','" & objItem.Projektname.Replace("'", "''") & strGewerk & "','" & Date.Now.ToString("dd.MM.yyyy") & "','" & objItem.RechAdr.Replace("'", "''") & "'," & UtilInt.NZ(objItem.PNR) & ")"

                            intZähler2 += 1
                        End If
                    End If

                Next

                'Export durchführen
                If intZähler2 <> 0 Then

                    conSQL.Open()

                    Try
                        cmd.CommandText = strText0
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    Finally
                        conSQL.Close()
                    End Try

                    ' Returns True once the insert has been attempted, because an exception from
                    ' ExecuteNonQuery is caught here and not rethrown.
                    Return True
                End If

            Catch ex As Exception
            Finally
                ' Resets the wait cursor on every exit from the SQL path.
                System.Windows.Forms.Cursor.Current = Nothing
            End Try
        Else

            Try
                Dim VelbefenClient As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                ' The array is sized for all items. Slots of items the filter rejects stay Nothing
                ' and are still sent to the service.
                Dim objBaustellenArray(Items.Count - 1) As VelbefenService.BSDaten

                For i As Integer = 0 To Items.Count - 1
                    If button = True Or (Items(i).VorgangsArt = "R" And VorgabeBool.GetVorgabewert("automatischerRegieExport", False)) Or (Items(i).VorgangsArt = "P" And VorgabeBool.GetVorgabewert("automatischerProjektExport", False)) Then


                        ' GeloeschtAm and ZDate are both set to 1 January 1753. Geloescht is False
                        ' and BaustAdr is empty for every new record.
                        objBaustellenArray(i) = New VelbefenService.BSDaten With {.VART = CChar(Items(i).VorgangsArt), .VNR = Me.Item(i).VorgangsNr, .Straße = Me.Item(i).Straße, .PLZ = Me.Item(i).PLZ, .Ort = Me.Item(i).Ort, .PName = Me.Item(i).Projektname, .ADate = DateTime.Now(), .RAdr = Me.Item(i).RechAdr, .PNR = Me.Item(i).PNR, .GeloeschtAm = New Date(1753, 1, 1), .Geloescht = False, .BaustAdr = "", .ZDate = New Date(1753, 1, 1)}

                    End If
                Next

                ' Sends the whole array together with the login in a single call.
                VelbefenClient.InsertEvrovanBSDaten(objVelbefenServiceProvider.GetLogin, objBaustellenArray)
                Return True

            Catch ex As Exception
                ' Shows the service error in a message box instead of rethrowing it, and reports
                ' failure through the return value.
                MsgBox(ex.Message, , "WebFehler export Baustellendaten")
                Return False
            End Try

        End If
        ' Reached when the SQL path accepted no item, or when an exception ended it before the
        ' Return True.
        Return False

    End Function

    ''' <summary>
    ''' Unlike ExportBaustellenDaten, this method exports every item without filtering and deletes
    ''' nothing first.
    ''' </summary>
    Public Function ExportBaustellenDaten2() As Boolean

        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then

            Dim conSQL As SqlClient.SqlConnection = VelbefenConnection.GetConnection()
            Dim strText0 As String = ""
            Dim intZähler As Integer = 0
            Dim intZähler2 As Integer = 0
            Dim booDebugg As Boolean = RegistryBool.GetSetting(RegistrySection.ZeitErfassung, "ZeitErfExportDatenDebuggen", False)

            For Each objItem As ZeitErfVelbefenBaustellenDaten In Items

                ' The statement header is started whenever the counter is 0, which happens at the
                ' first item and again after each batch is sent.
                If intZähler = 0 Then strText0 = "INSERT INTO Import_Baustellendaten " & _
                    "(VorgangsArt,VorgangsNr,Straße,PLZ,Ort,RechAdr,Projektname,AnlageDatum,PNR) VALUES "
                If intZähler <> 0 Then strText0 = strText0 & ","

                'Gewerk hinzufügen
                Dim strGewerk As String = UtilString.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT TOP 1 Gewerk FROM Auftrag WHERE AuftragNr = '" & UtilString.Convert(objItem.VorgangsNr).Replace("'", "''") & "'"))
                strGewerk = strGewerk.Trim.Replace("'", "''")
                If strGewerk <> "" Then strGewerk = " / " & strGewerk

                ' Here RechAdr comes before Projektname, matching this method's column list.
                strText0 = strText0 & "('" & objItem.VorgangsArt.Replace("'", "''") & "','" & objItem.VorgangsNr.Replace("'", "''") & "','" & objItem.Straße.Replace("'", "''") & "','" & objItem.PLZ.Replace("'", "''") & "','" & objItem.Ort.Replace("'", "''") & "','" & objItem.RechAdr.Replace("'", "''") & "','" & objItem.Projektname.Replace("'", "''") & strGewerk & "','" & Date.Now.ToString("dd.MM.yyyy") & "'," & UtilInt.NZ(objItem.PNR) & ")"
                intZähler += 1

                'Ausführung aller 10 Baustellendaten
                If intZähler > 10 Then

                    conSQL.Open()
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = conSQL

                    cmd.CommandText = strText0

                    'Datei mit den Ausführungen descreiben
                    WriteDebugg(strText0)

                    cmd.ExecuteNonQuery()
                    conSQL.Close()

                    intZähler = 0
                    ' Records that at least one statement has run; this alone decides the return
                    ' value.
                    intZähler2 = 1
                    strText0 = ""
                End If

            Next

            'Den noch nicht ausgeführten Teil abarbeiten
            If intZähler <> 0 Then
                conSQL.Open()
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = conSQL
                cmd.CommandText = strText0

                'Datei mit den Ausführungen descreiben
                WriteDebugg(strText0)

                cmd.ExecuteNonQuery()
                conSQL.Close()
                intZähler2 = 1
            End If

            ' An empty collection runs no statement and therefore returns False.
            If intZähler2 = 1 Then
                Return True
            Else
                Return False
            End If

        Else
            'ab hier Velbefen Webservice

            Try
                Dim VelbefenClient As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                ' With an empty collection the upper bound is -1, which gives a zero-length array.
                Dim objBaustellenArray(Items.Count - 1) As VelbefenService.BSDaten

                For i As Integer = 0 To Items.Count - 1

                    ' Every item is converted here, regardless of VorgangsArt or the
                    ' automatic-export settings.
                    objBaustellenArray(i) = New VelbefenService.BSDaten With {.VART = CChar(Items(i).VorgangsArt), .VNR = Me.Item(i).VorgangsNr, .Straße = Me.Item(i).Straße, .PLZ = Me.Item(i).PLZ, .Ort = Me.Item(i).Ort, .PName = Me.Item(i).Projektname, .ADate = DateTime.Now(), .RAdr = Me.Item(i).RechAdr, .PNR = Me.Item(i).PNR, .GeloeschtAm = New Date(1753, 1, 1), .Geloescht = False, .BaustAdr = "", .ZDate = New Date(1753, 1, 1)}

                Next

                VelbefenClient.InsertEvrovanBSDaten(objVelbefenServiceProvider.GetLogin, objBaustellenArray)
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, , "WebFehler export Baustellendaten2")
                Return False
            End Try

        End If

    End Function

    'Writen Methode
    Private Sub WriteDebugg(ByVal txtText As String)

        ' The log folder is the \DLLs subfolder next to the path in the registry setting
        ' ProgrammMDE.
        Dim strPath As String = UtilString.GetPathName(RegistryStr.GetSetting(RegistrySection.Dateien, "ProgrammMDE")) & "\DLLs"

        Dim output As New StringBuilder
        ' Each entry is a separator line, a timestamp, the statement and a blank line.
        output.AppendLine("=======================================")
        output.AppendLine(Date.Now.ToString())
        output.AppendLine(txtText)
        output.AppendLine()

        ' The True argument appends to ZeitErfExpDebug.txt, so entries from earlier runs are kept.
        Using sr As New StreamWriter(strPath & "\ZeitErfExpDebug.txt", True)
            sr.Write(output)
        End Using

    End Sub


End Class
