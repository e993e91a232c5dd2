' Provides shared helpers for the article module: price-type selection, checks of sub-article and
' macro references against the Artikel tables, grid row selection, text splitting for search input
' and short texts, and database maintenance. Most checks build SQL strings whose literals pass
' through SqlText and are answered by Artikel_GlobalVar.SqlConnector. Database shrinking runs
' asynchronously through the shared m_objAsyncQrySuche, which DatenbankKomprimieren creates and
' the cancel and finish callbacks clear again. Option Compare Text makes every "=" string
' comparison below case-insensitive, so "abc" and "ABC" count as equal keys.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms

Public Class SharedFunktionen

    ' Rückgabe des Preisart-Kennzeichens 
    Public Shared Function PreisArtErmitteln(ByVal Werks As Double, ByVal netto As Double, ByVal Brutto As Double) As Artikel_GlobalVar.ArtikelPreisarten

        ' Priority is Werks, then Netto, then Brutto; the first nonzero price decides, e.g.
        ' Werks=0, netto=12.5, Brutto=15 gives Netto.
        If UtilDouble.NZ(Werks, 0) <> 0 Then
            Return Artikel_GlobalVar.ArtikelPreisarten.Werks
        ElseIf UtilDouble.NZ(netto) <> 0 Then
            Return Artikel_GlobalVar.ArtikelPreisarten.Netto
        ElseIf UtilDouble.NZ(Brutto) <> 0 Then
            Return Artikel_GlobalVar.ArtikelPreisarten.Brutto
        End If

        ' When all three prices are zero the result still falls back to Brutto.
        Return Artikel_GlobalVar.ArtikelPreisarten.Brutto
    End Function

    ' Hochkommas für SQL-Zeichenketten verdoppeln
    Private Shared Function SqlText(Wert As Object) As String
        ' Concatenating with "" turns Nothing into an empty string, and doubling quotes keeps a
        ' value like O'Brien inside its literal as O''Brien.
        Return Replace(CStr(Wert & ""), "'", "''")
    End Function

    Public Shared Function UnterArtikel_RekursionPrüfen(Haupt_HKZ As String, Haupt_BestellNummer As String, Unter_HKZ As String, Unter_BestellNummer As String, Optional MitMeldung As Boolean = True) As Boolean
        ' Prüft, ob der zu prüfende Unterartikel möglicher weise auch als Hauptartikelmit dem gegebenen Unter-Artikel (also der Hauptartikel)  bereits hinterlegt ist
        ' Rückgabe true = valide

        If UtilString.IsStringLeer(Unter_HKZ) OrElse UtilString.IsStringLeer(Unter_BestellNummer) Then Return False

        ' Counts rows where the proposed sub-article itself appears as a main article, i.e.
        ' already owns sub-articles.
        Dim counter = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("HauptHKZ", "Artikel_UnterArtikel", "HauptHKZ='" & SqlText(Unter_HKZ) & "' AND Artikel_UnterArtikel.HauptBestellNr='" & SqlText(Unter_BestellNummer) & "'"), 0)

        ' Also rejects an article being added as its own sub-article; the comparison ignores case
        ' because of Option Compare Text.
        If (counter > 0) Or (Haupt_HKZ = Unter_HKZ And Haupt_BestellNummer = Unter_BestellNummer) Then 'Artikel ist bereits als Hauptartikel vorhanden
            If MitMeldung Then
                EvrovanMsgBox.Show("Der von Ihnen gewählte Unterartikel ist bereits als Hauptartikel gespeichert - Unterartikel kann nicht hinzugefügt werden", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
            ' An empty sub key also returns False, but without a message.
            Return False
        End If

        Return True

    End Function

    Public Shared Function UnterArtikelCheck(HKZ As String, BestellNummer As String, Optional MitMeldung As Boolean = True) As Boolean

        ' Returns True only when sub-article rows exist and every referenced article is found and
        ' not marked Gelöscht; having no sub-articles counts as False.
        Dim dt As New DataTable

        Try
            If UtilString.IsStringLeer(HKZ) OrElse UtilString.IsStringLeer(BestellNummer) Then Return False


            dt = Artikel_GlobalVar.SqlConnector.GetData("Select * from Artikel_UnterArtikel WHERE Artikel_UnterArtikel.HauptHKZ='" & SqlText(HKZ) & "' AND Artikel_UnterArtikel.HauptBestellNr='" & SqlText(BestellNummer) & "'")

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' UnterArtikel vorhanden
                Dim res = True
                For Each rw As DataRow In dt.Rows
                    ' Looks up the Gelöscht flag of the referenced article; a Nothing result is
                    ' treated as the article not existing.
                    Dim o = Artikel_GlobalVar.SqlConnector.DLookUp("Gelöscht", "Artikel", "HKZ='" & SqlText(rw("UnterHKZ")) & "' AND BestellNr='" & SqlText(rw("UnterBestellNr")) & "'")
                    If o Is Nothing Then
                        If MitMeldung Then EvrovanMsgBox.Show("Der Unterartikel vom Händler:" & rw("UnterHKZ") & " mit der Bestellnummer:" & rw("UnterBestellNr") & " wurde nicht gefunden", EvrovanMsgBoxStyle.ButtonOKOnly, "Achtung - Fehler bei einem Unterartikel dieses Artikels")
                        res = False
                        ' Stops at the first faulty sub-article, so at most one message is shown.
                        Exit For
                    Else
                        If UtilBool.NZ(o) Then
                            If MitMeldung Then EvrovanMsgBox.Show("Der Unterartikel vom Händler:" & rw("UnterHKZ") & " mit der Bestellnummer:" & rw("UnterBestellNr") & " befindet sch zur Zeit im Papierkorb", EvrovanMsgBoxStyle.ButtonOKOnly, "Achtung - Fehler bei einem Unterartikel dieses Artikels")
                            res = False
                            Exit For
                        End If
                    End If
                Next
                Return res
            Else
                'Keine UnterArtikel vorhanden
                Return False
            End If

        Catch ex As Exception
            ' Any exception is shown as text and reported as an invalid check.
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    Public Shared Function GetFileName(FullFileName As String) As String

        Dim z As Integer
        ' Scans backwards for the last backslash; for "C:\a\b.txt" it is found at position 5,
        ' giving Right(…, 10-5) = "b.txt". Without a backslash Nothing is returned, and a trailing
        ' backslash yields "".
        For z = Len(FullFileName) To 1 Step -1
            If Mid(FullFileName, z, 1) = "\" Then
                Dim Dateiname = Right(FullFileName, Len(FullFileName) - z)
                Return Dateiname
            End If
        Next z
        Return Nothing

    End Function

    Public Shared Sub ZeileInGridMarkieren(grd As Controls.EvrovanDataGridView, Feldname As String, Wert As Object)
        Dim Z As Integer

        ' Existing row and cell selections are cleared first so that only the matched row ends up
        ' selected.
        Z = 0
        ' 14.01.2010
        If grd.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In grd.SelectedRows
                row.Selected = False
            Next
        End If
        If grd.SelectedCells.Count > 0 Then
            For Each row As DataGridViewCell In grd.SelectedCells
                row.Selected = False
            Next
        End If

        Do Until grd.Rows.Count = Z
            Try
                ' Linear scan for the first row whose column value equals Wert as a string,
                ' compared case-insensitively.
                If UtilString.NZ(grd.Item(Feldname, Z).Value, "") = Wert Then
                    grd.Rows(Z).Selected = True
                    ' CurrentCell is only moved onto a visible cell; setting it to a hidden cell
                    ' would raise an exception.
                    If grd.Rows(Z).Cells(Feldname).Visible Then
                        grd.CurrentCell = grd.Rows(Z).Cells(Feldname)
                        grd.Rows(Z).Cells(Feldname).Selected = True
                    End If
                    Exit Sub
                End If

                ' An empty value in the search column ends the scan and selects row 0 instead, so
                ' rows after the first empty one are never checked.
                If UtilString.NZ(grd.Item(Feldname, Z).Value, "") = "" Then
                    ' Sicherung, dass nach der letzten Zeile des Grid
                    grd.Rows(0).Selected = True

                    Exit Sub
                End If

            Catch ex As Exception
                ' Errors on a single row are only shown in debug mode, and the scan continues with
                ' the next row.
                If Quatero.Basis.App.IsDebug() Then MsgBox("Makieren der aktuellen Zeile fehlgeschlagen:" & ex.ToString)
            End Try

            Z = Z + 1
        Loop

    End Sub

    ' Member variables
    Private Shared m_objAsyncQrySuche As evrovanAsyncCommand

    ' Query abbrechen
    Public Shared Sub KomprimierenAbbruch()
        ' Called back when the user cancels; clearing the field lets the finish callback find
        ' nothing left to close.
        If Not m_objAsyncQrySuche Is Nothing Then
            m_objAsyncQrySuche.CancelQueryClick()
            m_objAsyncQrySuche = Nothing
        End If
    End Sub

    Private Delegate Sub del_SyncCLose(hm_objAsyncQrySuche As evrovanAsyncCommand)

    Private Shared Sub SyncClose(hm_objAsyncQrySuche As evrovanAsyncCommand)
        hm_objAsyncQrySuche.Close()
    End Sub

    ' Query ist fertig
    Public Shared Sub KomprimierenFertig()
        ' Suchform entladen
        If Not m_objAsyncQrySuche Is Nothing Then

            ' The reference is copied before the field is cleared, so the delegate still receives
            ' the object to close.
            Dim hm_objAsyncQrySuche As evrovanAsyncCommand = m_objAsyncQrySuche
            Dim d As New del_SyncCLose(AddressOf SyncClose)
            ' Close is routed through the object's Invoke so it runs on the thread that owns it,
            ' not on the thread that reports completion.
            m_objAsyncQrySuche.Invoke(d, New Object() {hm_objAsyncQrySuche})
            m_objAsyncQrySuche = Nothing
        End If


    End Sub

    Public Shared Sub DatenbankKomprimieren(Optional ProzentFreierPlatz As Integer = 10, Optional MeldungUnterdrücken As Boolean = False)

        If Not MeldungUnterdrücken Then
            ' Unless suppressed, the user must confirm with Yes; any other answer aborts.
            If EvrovanMsgBox.Show("Datenbank", EvrovanMsgBoxStyle.ButtonYesNo, "Komprimieren", "nicht komprimieren", "Artikel", "DBKomprimieren", "SQL Datenbank komprimieren") <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
        End If

        Dim strDB As String = SqlConnect.GetConnectionString()

        Try
            ' The database name is taken from the connection string, e.g. "…;Initial
            ' Catalog=Artikel;…" is cut between "=" and ";" to get Artikel.
            Dim pos = InStr(strDB, "Catalog=", CompareMethod.Text)
            If UtilInt.NZ(pos) > 0 Then
                strDB = Mid(strDB, pos)
                strDB = UtilString.CutBetweenChar(strDB, "=", ";")

                Dim thes As New EvrovanSqlCommandBuilder

                ' A separate connection from GetSqlConNeu is opened for the long-running shrink.
                thes.Connection = Artikel_GlobalVar.SqlConnector.GetSqlConNeu()

                If Not thes.Connection.State = ConnectionState.Open Then
                    thes.Connection.Open()
                End If

                m_objAsyncQrySuche = New evrovanAsyncCommand()
                m_objAsyncQrySuche.Connection = thes.Connection
                m_objAsyncQrySuche.Command = New SqlClient.SqlCommand
                m_objAsyncQrySuche.Command.CommandType = CommandType.Text
                ' DBCC SHRINKDATABASE keeps the given percentage as free space in the database
                ' files, 10 percent by default.
                m_objAsyncQrySuche.Command.CommandText = "DBCC SHRINKDATABASE(" & strDB & ", " & ProzentFreierPlatz.ToString & ")"
                ' The timeout is in seconds, so 18000 allows up to five hours.
                m_objAsyncQrySuche.Command.CommandTimeout = 18000

                ' Both callbacks are registered before StartQuery so cancel and completion can
                ' reset m_objAsyncQrySuche.
                m_objAsyncQrySuche.CallBackCancelQuery(AddressOf KomprimierenAbbruch)
                m_objAsyncQrySuche.CallBackQueryFinished(AddressOf KomprimierenFertig)

                m_objAsyncQrySuche.StartQuery("Suche läuft", False, True)
            Else
                EvrovanMsgBox.Show("Der Datenbankname konnte nicht ermittelt werden, Komprimierung fehlgeschlagen", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        Catch ex As Exception
            MsgBox("DB:" & strDB & " " & ex.ToString)
        End Try

    End Sub

    Public Shared Function HatReferenzArtikel(HKZ As String, BestellNr As String) As Boolean
        ' True when at least one Artikel_UnterArtikel row names this article as its main article.
        Return Not UtilString.IsStringLeer(Artikel_GlobalVar.SqlConnector.DLookUp("HauptHkz", "Artikel_UnterArtikel", "HauptHKZ='" & SqlText(HKZ) & "' AND HauptBestellNr='" & SqlText(BestellNr) & "'"))
    End Function

    Public Shared Function HatUnterArtikel(HKZ As String, BestellNr As String) As Boolean
        ' Runs the same lookup as HatReferenzArtikel, so both functions give the same answer for
        ' the same key.
        Return Not UtilString.IsStringLeer(Artikel_GlobalVar.SqlConnector.DLookUp("HauptHkz", "Artikel_UnterArtikel", "HauptHKZ='" & SqlText(HKZ) & "' AND HauptBestellNr='" & SqlText(BestellNr) & "'"))
    End Function

    Public Shared Function MakroArtikelPrüfen(MakroHKZ As String, MakroNummer As String, Optional MitMeldung As Boolean = True) As Boolean

        Dim dtMakroList As DataTable
        ' Selects the macro entries whose Haendler/ArtikelNr pair no longer exists in Artikel.
        dtMakroList = Artikel_GlobalVar.SqlConnector.GetData("Select ArtikelMakros.ArtikelNr, ArtikelMakros.Haendler " & _
    " FROM ArtikelMakros" & _
    " WHERE Not EXISTS (Select HKZ FROM Artikel " & _
    " WHERE ArtikelMakros.Haendler=Artikel.HKZ And ArtikelMakros.ArtikelNr=Artikel.BestellNr) And " & _
    " ArtikelMakros.HKZ='" & SqlText(MakroHKZ) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'")

        Dim s As String = ""

        For Each rw As DataRow In dtMakroList.Rows

            ' Entries with an empty dealer or number are skipped and therefore never count as
            ' missing.
            If UtilString.IsStringLeer(rw("Haendler")) OrElse UtilString.IsStringLeer(rw("Artikelnr")) Then Continue For

            s = s & "Händler: " & rw("Haendler") & " / BestellNummer: " & UtilString.NZ(rw("Artikelnr"), "") & vbCrLf

        Next

        If Not UtilString.IsStringLeer(s) AndAlso MitMeldung Then
            s = "Fehlende Artikel aus Makro in Stamm: " & s
            EvrovanMsgBox.Show(s, EvrovanMsgBoxStyle.ButtonOKOnly, "Artikel nicht mehr vorhanden")
        End If

        ' True means no missing article was listed; MitMeldung only controls the message, not the
        ' result.
        Return UtilString.IsStringLeer(s)
    End Function


    ' Jedes Feld der fertigen Kurztextstringarray enthält 40 Zeichen
    ' Kurztextstring enthält jetzt einen langen Text
    ' Keine Leerzeichen wurden eliminiert
    ' Trotzdem soll immer am Ende oder am Anfang eines Satzes getrennt werden
    ' Wir prüfen deshalb immer nur auf ','.';'!'?'.
    '01.12.2017
    Public Shared Sub MakeKurztext(memFeld As String, str() As String)

        ' str must have an upper bound of at least 3; only elements 1 to 3 are written and element
        ' 0 is left unchanged.
        Dim i As Integer, s1 As String, s2 As String

        For i = 1 To 3
            str(i) = ""
        Next i

        ' 01.12.2017
        ' alle whiesapces aud ein Leerzeichen reduzieren 
        ' Alle whitespaces durch Leerzeichen ersetzen
        s1 = UtilString.FlattenString(memFeld, 40, vbCrLf, ",.;:-?!")

        For i = 1 To 3
            ' The loop ends early once nothing is left, leaving the remaining elements empty.
            If s1 = "" Then Exit Sub

            ' 01.12.2017
            s2 = UtilString.CutBeforeChar(s1, vbCrLf, "l")

            str(i) = s2
        Next i

    End Sub

    Public Shared Function GetFeldLängeFromTable(FeldName As String, TableName As String) As Integer

        ' Feldlänge in der Datenbank ermitteln:
        Dim strSQL As String = "SELECT syscolumns.name As ColumnName, systypes.name As DataType, syscolumns.length As Length FROM sysobjects" & vbCrLf &
                               "                                JOIN syscolumns ON sysobjects.id = syscolumns.id JOIN systypes ON syscolumns.xtype=systypes.xtype " & vbCrLf &
                               "                                WHERE sysobjects.xtype='U' AND systypes.name<>'sysname' AND sysobjects.name LIKE '" & SqlText(TableName) & "' AND syscolumns.name='" & SqlText(FeldName) & "'" & vbCrLf &
                               "                                ORDER BY sysobjects.name,syscolumns.colid"
        ' Uses the SQL Server catalog tables; excluding the alias type sysname keeps nvarchar
        ' columns from matching twice through the shared xtype.
        Dim dt As DataTable
        dt = Artikel_GlobalVar.SqlConnector.GetData(strSQL)

        ' - 1 = Fehler
        '   0 = Maximale Länge
        Dim lngLaenge As Integer = -1
        ' Returns -1 when no column matches, 0 for text and ntext, and otherwise
        ' syscolumns.length, which counts bytes, so nvarchar(50) gives 100.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Felddefinitionen vorhanden
            If dt.Rows(0).Item("Datatype") = "ntext" Or dt.Rows(0).Item("Datatype") = "text" Then
                lngLaenge = 0
            Else
                ' Länge ermitteln für die, die nicht als Text voreingetragen waren
                If dt.Rows(0).Item("Length") = 16 Then System.Diagnostics.Debugger.Break()
                lngLaenge = dt.Rows(0).Item("Length")
            End If
        End If

        Return lngLaenge
    End Function


    Public Shared Sub Artikel_TextSucheAufbauen(Optional MitMeldung As Boolean = True)

        Dim mcmSuchfeldAufbau As New SqlClient.SqlCommand
        Try
            mcmSuchfeldAufbau.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon()
            mcmSuchfeldAufbau.CommandType = CommandType.StoredProcedure
            mcmSuchfeldAufbau.CommandTimeout = 18000
            mcmSuchfeldAufbau.CommandText = "Artikel_TextSuche_Aufbauen"
            ' Runs the stored procedure synchronously, so the caller waits for up to the
            ' 18000-second timeout.
            mcmSuchfeldAufbau.ExecuteNonQuery()
            mcmSuchfeldAufbau.Dispose()
            mcmSuchfeldAufbau = Nothing
            If MitMeldung Then
                EvrovanMsgBox.Show("Die Suchtabelle wurde erfolgreich aufgebaut", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If

        Catch ex As Exception
            ' Errors are only shown and not rethrown, so callers resume normally after a failed
            ' build.
            MsgBox("Fehler bei der Artikel_TextSuche_Aufbauen" & ex.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub
    Public Shared Sub ArtikelVollTextSucheCheck()

        ' The flag in the global settings makes the build a one-time step; declining leaves it
        ' unset, so the question comes up again next time.
        If Not VorgabenVerwalten.globalVorgaben().Artikel_TextSucheAufgebaut Then
            If EvrovanMsgBox.Show("Damit Sie unsere neue Textsuche verwenden können, wird jetzt eine neue Suchtabelle aufgebaut (einmalig). Dieser Vorgang dauert < 1 Minute.", EvrovanMsgBoxStyle.ButtonYesNo, "Suchtabelle aufbauen", "Abbruch (Textsuche nicht möglich)", "Textsuche aufbauen") = EvrovanMsgBoxResult.EvrovanYes Then
                Artikel_TextSucheAufbauen()
                ' The flag is set once the build call returns.
                VorgabenVerwalten.globalVorgaben().Artikel_TextSucheAufgebaut = True
            End If
        End If

    End Sub


    Public Shared Function LagerScharf() As Boolean
        ' Returns a constant True without consulting any data.
        Return True
    End Function

    ' Entfaltung der Synonyme
    Public Shared Sub SynSuchen(Kriterien As String, ByRef SynFeld As String)
        Dim i As Integer, syndt As DataTable

        ' Kriterien is inserted unchanged as the WHERE clause, so the caller must pass a complete,
        ' escaped condition.
        syndt = Artikel_GlobalVar.SqlConnector.GetData("SELECT Synonym FROM Artikel_Synonyme WHERE " & Kriterien)
        For i = 0 To syndt.Rows.Count - 1
            ' Each synonym is appended with `" OR "`, so "auto" with synonym "wagen" becomes auto"
            ' OR "wagen; once the caller wraps it in (" "), it reads ("auto" OR "wagen").
            SynFeld = SynFeld & """ OR """ & syndt.Rows(i).Item("Synonym")
        Next
    End Sub

    ' Besteht aus lauter Funktionen, die den St-Eingabestring aufzerpflücken haben:

    Public Shared Function SucheZerpflücken(st As String, Feld() As String, AnzahlElemente As Integer) As Boolean
        Dim i As Integer, Pos As Integer, Anfang As Integer
        Dim SyncKriterien As String
        Dim mitSynonyme As Boolean

        mitSynonyme = False  ' Mit (D. E.) statt D und E

        For i = 1 To AnzahlElemente
            Feld(i) = ""
        Next i

        ' An empty input returns False with all fields cleared; any other input returns True.
        If Len(st) <= 0 Then Return False

        SucheZerpflücken = True

        ' Aufbau des Artikelsuch-Strings:
        i = 1
        Anfang = 1
        ' Pos runs one past the end so the last word is also stored; consecutive spaces produce
        ' empty fields.
        For Pos = 1 To Len(st) + 1
            If Mid(st, Pos, 1) = " " Or Pos > Len(st) Then ' Stringende liest ab wie ein Leerzeichen

                Feld(i) = Mid(st, Anfang, Pos - Anfang)

                If mitSynonyme Then
                    SyncKriterien = "Orginal='" & SqlText(Feld(i)) & "'"
                    SynSuchen(SyncKriterien, Feld(i))
                    Feld(i) = "(""" & Feld(i) & """)"
                End If

                Anfang = Pos + 1
                i = i + 1
                ' Exits when i reaches AnzahlElemente, so at most AnzahlElemente-1 words are
                ' stored: "a b c" with AnzahlElemente=3 fills only Feld(1)="a" and Feld(2)="b".
                If i = AnzahlElemente Then Exit For
            End If
        Next
        ' AnzahlElemente is passed ByVal, so this count stays local to the function.
        AnzahlElemente = i - 1

    End Function

    Public Shared Function GetProgId() As String

        Dim objGlobals As New Globals()

        Dim progId = objGlobals.ProgID
        ' An empty ProgID only triggers a message; the empty value is still returned.
        If UtilString.IsStringLeer(progId) Then MsgBox("ProgID ist leer")

        Return progId

    End Function

End Class
