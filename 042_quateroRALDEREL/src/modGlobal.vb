' Holds the application's shared state and helpers: the settings object, the access-rights
' manager, the data paths and a module-wide copy buffer of Leistung entries. It also provides file
' pickers for the .mdb data and .mdw security files, a reversible hex text encoding, a busy-wait,
' a copy of the Access tables into SQL Server and an import of a nested Kapitel-to-Leistung
' collection. Copy and paste form a pair: LeistungKopieren fills colCopyPaste from the selected
' list rows, and LeistungEinfügen later writes one record for each buffered entry, using the IDs
' held in DB_Objects.
Option Strict Off

Imports Quatero.Basis.Datenbank
Imports System.Data.OleDb
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports System.Data.SqlClient

Module modGlobal
    Public Structure aryNeuerEintrag

        Dim Nummer As String

        Dim Beschreibung As String

    End Structure
    Public GlobalVar As clsRALDERELProgEinstellungen

    ''' <summary>
    ''' Hierarchy levels from outermost to innermost, numbered 0 to 3; LeistungEinfügen passes
    ''' Leistung to write at the innermost level.
    ''' </summary>
    Public Enum enuEbene As Long
        Kapitel
        Baugruppe
        Bauelement
        Leistung
    End Enum

    ''' <summary>
    ''' Blocks the caller in an empty loop, and neither branch yields to the message queue, so a
    ''' window served by the calling thread does not repaint while it waits.
    ''' </summary>
    Public Sub AppWait(ByVal bytMethode As enuWaitMethode, ByVal lngValue As Long)

        'Methode               Wert      Beschreibung
        'Sekundenvergleich     0         Wartet einen bestimmten Zeitraum in Sekunden seit Eintritt in die Funktion
        'DoEvents              1         Wartet einen bestimmten Zeitraum in DoEvents-Zyklen

        ' Hier  aus Fehlerbereinigungsgründen eine Art Ticker zwischen geschaltet,
        ' der sicherstellt, dass zumindest eine Sekunde gewartet wird, bevor die Funktion abgebrochen wird!
        ' Das ist das alte Problem mit "Sleep" - "DoEvents" - "Wait" etc... 

        On Error Resume Next

        Dim lngCount As Long
        Dim TickerTime As Date
        Select Case bytMethode
            ' Loops until DateDiff reports more than lngValue whole seconds, so the wait always
            ' lasts longer than lngValue; with lngValue 1 it ends only once the reported
            ' difference reaches 2.
            Case enuWaitMethode.Seconds
                TickerTime = Now
                Do
                Loop While DateDiff(DateInterval.Second, TickerTime, Now) <= lngValue

            ' Counts from 0 to lngValue inclusive, so lngValue 5 gives six passes; the time this
            ' takes depends on machine speed, not on the clock.
            Case enuWaitMethode.DoEvents
                For lngCount = 0 To lngValue
                Next lngCount


        End Select

    End Sub

    Public Enum enuWaitMethode
        Seconds
        DoEvents
    End Enum

    Public ZugriffRecht As New clsZugriffRechtVerwaltung

    Public Datenpfad As String
    Public LokalerPfad As String


    ''' <summary>
    ''' Lets the user pick the data file; with AddExtension set, a name typed without an extension
    ''' gets .mdb appended. The ShowDialog result is discarded, so a caller can tell whether a file
    ''' was chosen only from the returned FileName itself.
    ''' </summary>
    Function GetRALDERELData() As String

        Dim DlgFile As New Windows.Forms.OpenFileDialog

        DlgFile.AddExtension = True
        DlgFile.CheckFileExists = True
        DlgFile.CheckPathExists = True
        DlgFile.DefaultExt = "mdb"
        DlgFile.Multiselect = False
        DlgFile.Title = "Wählen Sie die Quatero RALDEREL Daten aus."


        DlgFile.ShowDialog()

        Return DlgFile.FileName
    End Function

    ''' <summary>
    ''' Same as GetRALDERELData, but for the .mdw security file.
    ''' </summary>
    Function GetRALDERELSecure() As String

        Dim DlgFile As New Windows.Forms.OpenFileDialog

        DlgFile.AddExtension = True
        DlgFile.CheckFileExists = True
        DlgFile.CheckPathExists = True
        DlgFile.DefaultExt = "mdw"
        DlgFile.Multiselect = False
        DlgFile.Title = "Wählen Sie die Quatero RALDEREL Sicherheitsdatei aus."


        DlgFile.ShowDialog()

        Return DlgFile.FileName

    End Function

    ''' <summary>
    ''' Reverses StringVerschlüsseln: splits on G, reads each piece as hex through Val, subtracts
    ''' bytFaktor and turns the number back into a character with Chr. Example: "A5GA6" gives 165
    ''' and 166, minus 100 gives 65 and 66, so "AB". The same bytFaktor as on encoding is needed, or
    ''' every character shifts.
    ''' </summary>
    Function StringEntschlüsseln(ByVal strValue As String, Optional ByVal bytFaktor As Byte = 100) As String

        On Error Resume Next

        Dim lngCount As Long
        Dim strChar As String
        Dim lngWert As Integer
        Dim strWert As String
        Dim strHexCode As String
        Dim aryHexCude() As String

        ' sicherheitshalber nochmal zurücksetzen - auch hier
        strWert = ""

        If Len(strValue) = 0 Then

            StringEntschlüsseln = ""
            Exit Function

        End If
        ' Text comparison makes a lower-case g split as well; G never occurs inside a hex number,
        ' since hex digits stop at F.
        aryHexCude = Split(strValue, "G", , CompareMethod.Text)

        For lngCount = 0 To UBound(aryHexCude)
            strHexCode = aryHexCude(lngCount)

            lngWert = Val("&H" & strHexCode)

            lngWert = lngWert - bytFaktor

            strChar = Chr(lngWert)

            strWert = strWert & strChar
        Next lngCount

        StringEntschlüsseln = strWert

    End Function

    ''' <summary>
    ''' Turns each character into its character code plus bytFaktor, written in hex, and joins the
    ''' codes with G. Example with the default 100: "A" is 65, plus 100 gives 165, hex A5; "AB"
    ''' becomes "A5GA6".
    ''' </summary>
    Function StringVerschlüsseln(ByVal strValue As String, Optional ByVal bytFaktor As Byte = 100) As String

        On Error Resume Next

        Dim lngCount As Long
        Dim strChar As String
        Dim lngWert As Integer
        Dim strWert As String
        Dim strHexCode As String

        ' sicherheitshalber nochmal zurücksetzen - egal warum hier
        ' immer wieder Objekte der Funktion ihre Werte in den
        ' Einstellungen behalten
        strWert = ""

        ' Empty input returns at once; the trim at the end needs at least one code plus its
        ' separator.
        If Len(strValue) = 0 Then

            StringVerschlüsseln = ""
            Exit Function

        End If


        For lngCount = 0 To strValue.Length - 1

            strChar = strValue.Substring(lngCount, 1)
            lngWert = Asc(strChar)
            lngWert = lngWert + bytFaktor

            strHexCode = Hex(lngWert)
            strWert = strWert & strHexCode & "G"
        Next lngCount
        ' Drops the trailing G that the last pass left behind.
        strWert = strWert.Substring(0, strWert.Length - 1)

        StringVerschlüsseln = strWert


    End Function

    ''' <summary>
    ''' Copy buffer of Export.structLeistung entries; it stays Nothing until LeistungKopieren runs.
    ''' </summary>
    Public colCopyPaste As Collection

    ''' <summary>
    ''' Each call replaces the buffer with a new collection, so only the latest selection is kept.
    ''' Sub-items 5 to 8 go into Text, Ausführung, Zyklus and Lohnminute; because of On Error Resume
    ''' Next, a row lacking one of these is still added with that field unset.
    ''' </summary>
    Public Sub LeistungKopieren(ByVal objListView As Windows.Forms.ListView)

        On Error Resume Next

        Dim aryEinsetzen As Export.structLeistung
        Dim objLine As Windows.Forms.ListViewItem

        colCopyPaste = New Collection

        For Each objLine In objListView.SelectedItems

            aryEinsetzen = New Export.structLeistung
            aryEinsetzen.Text = objLine.SubItems(5).Text
            aryEinsetzen.Ausführung = objLine.SubItems(6).Text
            aryEinsetzen.Zyklus = objLine.SubItems(7).Text
            aryEinsetzen.Lohnminute = objLine.SubItems(8).Text
            colCopyPaste.Add(aryEinsetzen)

        Next

    End Sub

    ''' <summary>
    ''' Requires LeistungKopieren to have filled colCopyPaste first; this sub has no error handler,
    ''' so a Nothing buffer raises an error. Each entry's 1-based position goes to DatenSchreiben
    ''' together with the Kapitel, Baugruppe and Bauelement IDs held in DB_Objects.
    ''' </summary>
    Public Sub LeistungEinfügen()

        Dim lngAnzahl As Long
        For lngAnzahl = 1 To colCopyPaste.Count

            ' Waits before every insert after the first, so three buffered entries add more than
            ' two seconds in total.
            If lngAnzahl > 1 Then AppWait(enuWaitMethode.Seconds, 1)

            DB_Objects.DatenSchreiben(enuEbene.Leistung, DB_Objects.strKapitelID, DB_Objects.strBaugruppeID, DB_Objects.strBauelementID, lngAnzahl)
        Next

    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes.
    ''' </summary>
    Public Function DsLöschen() As Boolean

        If MsgBox("Wollen Sie wirklich löschen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "!!! FRAGE !!!") = vbYes Then

            DsLöschen = True

        Else

            DsLöschen = False

        End If

    End Function

    ''' <summary>
    ''' Copies the four Access tables into SQL Server stage by stage, from Kapitel down to Leistung.
    ''' Each source table is read whole and its rows are inserted one by one through a single reused
    ''' parameterised command. Each stage first runs a DELETE through SqlConnect.RunSql before its
    ''' inserts.
    ''' </summary>
    Public Sub DatenVonMDBZuSQLServerUmziehen()

        Dim cn As New OleDbConnection(strCN)

        Try : cn.Open() : Catch ex As Exception : MsgBox(ex.Message) : End Try

        Dim cmdTarget As New SqlCommand
        cmdTarget.CommandType = CommandType.Text
        cmdTarget.Connection = SqlConnect.GetSqlConNeu

        ' Kapitel behandeln
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabKapitel")
        cmdTarget.CommandText = "INSERT INTO RALDEREL_tabKapitel(KapitelID,KapitelName) VALUES(@ID,@Bez)"
        cmdTarget.Parameters.Add("@ID", SqlDbType.Int)
        cmdTarget.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
        Dim tblKapitel As DataTable = OpenQuelle(cn, "tabKapitel")
        For Each dsKapitel As DataRow In tblKapitel.Rows
            cmdTarget.Parameters("@ID").Value = dsKapitel("KapitelID")
            cmdTarget.Parameters("@Bez").Value = dsKapitel("Kapitelname")
            cmdTarget.ExecuteNonQuery()
        Next

        ' Baugruppen behandeln
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabBaugruppe")
        ' Parameters are cleared before each stage so that the parameter set matches the
        ' placeholders of the new statement, which adds @ID and @Bez again.
        cmdTarget.Parameters.Clear()
        cmdTarget.CommandText = "INSERT INTO RALDEREL_Baugruppe(FID_KapitelID,BaugruppeID,BaugruppeName) VALUES(@FID,@ID,@Bez)"
        cmdTarget.Parameters.Add("@FID", SqlDbType.Int)
        cmdTarget.Parameters.Add("@ID", SqlDbType.Int)
        cmdTarget.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
        Dim tblBaugruppe As DataTable = OpenQuelle(cn, "tabBaugruppe")
        For Each dsBaugruppe As DataRow In tblBaugruppe.Rows
            cmdTarget.Parameters("@FID").Value = dsBaugruppe("FID_KapitelID")
            cmdTarget.Parameters("@ID").Value = dsBaugruppe("BaugruppeID")
            cmdTarget.Parameters("@Bez").Value = dsBaugruppe("BaugruppeName")
            cmdTarget.ExecuteNonQuery()
        Next

        ' Bauelemente behandeln
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabBauelement")
        cmdTarget.Parameters.Clear()
        cmdTarget.CommandText = "INSERT INTO RALDEREL_Bauelement(FID_KapitelID,FID_BaugruppeID,BauelementID,BauelementName) VALUES(@FID1,@FID2,@ID,@Bez)"
        cmdTarget.Parameters.Add("@FID1", SqlDbType.Int)
        cmdTarget.Parameters.Add("@FID2", SqlDbType.Int)
        cmdTarget.Parameters.Add("@ID", SqlDbType.Int)
        cmdTarget.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
        Dim tblBauelement As DataTable = OpenQuelle(cn, "tabBauelement")
        For Each dsBauelement As DataRow In tblBauelement.Rows
            cmdTarget.Parameters("@FID1").Value = dsBauelement("FID_KapitelID")
            cmdTarget.Parameters("@FID2").Value = dsBauelement("FID_BaugruppeID")
            cmdTarget.Parameters("@ID").Value = dsBauelement("BauelementID")
            cmdTarget.Parameters("@Bez").Value = dsBauelement("BauelementName")
            cmdTarget.ExecuteNonQuery()
        Next

        ' Leistungen ganz einfach zuordnen
        SqlConnect.RunSql("DELETE FROM RALDEREL_tabLeistung")
        cmdTarget.Parameters.Clear()
        cmdTarget.CommandText = "INSERT INTO RALDEREL_Leistung(FID_KapitelID,FID_BaugruppeID,FID_BauelementID,LeistungID,LeistungText,Ausführung,Zyklus,Lohnminuten) " _
                                & "VALUES(@FID1,@FID2,@FID3,@ID,@Bez,@Ausf,@Zyk,@LM)"
        cmdTarget.Parameters.Add("@FID1", SqlDbType.Int)
        cmdTarget.Parameters.Add("@FID2", SqlDbType.Int)
        cmdTarget.Parameters.Add("@FID3", SqlDbType.Int)
        cmdTarget.Parameters.Add("@ID", SqlDbType.Int)
        cmdTarget.Parameters.Add("@Bez", SqlDbType.VarChar, 250)
        cmdTarget.Parameters.Add("@Ausf", SqlDbType.VarChar, 50)
        cmdTarget.Parameters.Add("@Zyk", SqlDbType.VarChar, 50)
        ' Lohnminuten is sent as Float, while Ausführung and Zyklus use 50-character parameters.
        cmdTarget.Parameters.Add("@LM", SqlDbType.Float)
        Dim tblLeistung As DataTable = OpenQuelle(cn, "tabLeistung")
        For Each dsLeistung As DataRow In tblLeistung.Rows
            cmdTarget.Parameters("@FID1").Value = dsLeistung("FID_KapitelID")
            cmdTarget.Parameters("@FID2").Value = dsLeistung("FID_BaugruppeID")
            cmdTarget.Parameters("@FID3").Value = dsLeistung("FID_BauelementID")
            cmdTarget.Parameters("@ID").Value = dsLeistung("LeistungID")
            cmdTarget.Parameters("@Bez").Value = dsLeistung("LeistungText")
            cmdTarget.Parameters("@Ausf").Value = dsLeistung("Ausführung")
            cmdTarget.Parameters("@Zyk").Value = dsLeistung("Zyklus")
            cmdTarget.Parameters("@LM").Value = dsLeistung("Lohnminuten")

            cmdTarget.ExecuteNonQuery()

        Next

        cn.Close()

        SqlConnect.GetConnectionString()

    End Sub

    ''' <summary>
    ''' Reads a whole Access table into memory; the name is bracketed so that table names with
    ''' spaces or reserved words work. The connection must already be open, because the reader is
    ''' executed directly.
    ''' </summary>
    Private Function OpenQuelle(ByVal cn As OleDbConnection, ByVal QuellTabelle As String) As DataTable

        Dim cmdSource As New OleDbCommand("SELECT * FROM [" & QuellTabelle & "]", cn)
        Dim tblSource As New DataTable


        ' Tabelle laden
        tblSource.Load(cmdSource.ExecuteReader())

        Return tblSource

    End Function

    ''' <summary>
    ''' Upserts an imported Kapitel tree: Kapitel, Baugruppe and Bauelement are updated when Exist
    ''' finds them and added otherwise, while Unterteilungen and Leistungen are added only when
    ''' missing. Leistungen are then updated for every Unterteilung. With no As clause the function
    ''' returns Object, and its only Return yields True.
    ''' </summary>
    Public Function KapitelCollectionImportieren(ByVal objCon As SqlConnection, ByVal objC As Collection)

        For Each objKapitel As ImportInterface.clsRALDERELKapitel In objC

            If clsRALDERELKapitel.Exist(objCon, objKapitel.Nr, objKapitel.evrovanErzeugteTeilID) = True Then

                clsRALDERELKapitel.Update(objCon, objKapitel.Nr, objKapitel.Bezeichnung)

            Else

                ' A failed Kapitel insert is swallowed, and the loop still goes on to that
                ' Kapitel's Baugruppen.
                Try

                    clsRALDERELKapitel.Add(objCon, objKapitel.Bezeichnung, objKapitel.Nr, Nothing, objKapitel.evrovanErzeugteTeilID)

                Catch ex As Exception

                End Try

            End If

            For Each objBaugruppe As ImportInterface.clsRALDERELBaugruppe In objKapitel.Baugruppen

                If clsRALDERELBaugruppe.Exist(objCon, objKapitel.Nr, objBaugruppe.Nr, objBaugruppe.evrovanErzeugteTeilID) = True Then

                    clsRALDERELBaugruppe.Update(objCon, objKapitel.Nr, objBaugruppe.Nr, objBaugruppe.Bezeichnung)

                Else

                    clsRALDERELBaugruppe.Add(objCon, True, objKapitel.Nr, objBaugruppe.Nr, objBaugruppe.Bezeichnung, Nothing, objBaugruppe.evrovanErzeugteTeilID)

                End If

                ' Is Nothing = False is a not-Nothing test; a Baugruppe without Bauelemente is
                ' passed over.
                If objBaugruppe.Bauelemente Is Nothing = False Then

                    For Each objBauelement As ImportInterface.clsRALDERELBauelement In objBaugruppe.Bauelemente

                        If clsRALDERELBauelement.Exist(objCon, objKapitel.Nr, objBaugruppe.Nr, objBauelement.Nr) = True Then

                            clsRALDERELBauelement.Update(objCon, objKapitel.Nr, objBaugruppe.Nr, objBauelement.Nr, objBauelement.Bezeichnung)

                        Else

                            clsRALDERELBauelement.Add(objCon, objKapitel.Nr, objBaugruppe.Nr, objBauelement.Nr, objBauelement.Bezeichnung, objBauelement.evrovanErzeugteTeilID)

                        End If

                        If objBauelement.BauelementUnterteilungen Is Nothing = False Then

                            ' The collection is indexed from 1, so the loop runs from 1 to Count.
                            For lngBaUntCount As Integer = 1 To objBauelement.BauelementUnterteilungen.Count

                                Dim objBaUnt As ImportInterface.clsRALDERELBauelementUnterteilung = objBauelement.BauelementUnterteilungen.Item(lngBaUntCount)

                                If clsRALDERELBauelementUnterteilung.Exist _
                                    (objCon, _
                                    objKapitel.Nr, _
                                    objBaugruppe.Nr, _
                                    objBauelement.Nr, _
                                    objBaUnt.Bezeichnung, _
                                    objBaUnt.evrovanErzeugteTeilID) = False Then

                                    ' The Unterteilung row is added with the parents' Nr values
                                    ' and their evrovanErzeugteTeilID values.
                                    clsRALDERELBauelementUnterteilung.Add(objCon, _
                                                                        objKapitel.Nr, _
                                                                        objKapitel.evrovanErzeugteTeilID, _
                                                                        objBaugruppe.Nr, _
                                                                        objBaugruppe.evrovanErzeugteTeilID, _
                                                                        objBauelement.Nr, _
                                                                        objBaUnt.Bezeichnung, _
                                                                        objBaUnt.evrovanErzeugteTeilID)

                                End If

                            Next


                            ' Only the first Unterteilung's Leistungen are inserted, each checked
                            ' by Kapitel, Baugruppe, Bauelement and Leistung Nr; Item(1) presumes
                            ' the collection holds at least one entry.
                            If objBauelement.BauelementUnterteilungen.Item(1).Leistungen Is Nothing = False Then

                                For Each objLeistung As ImportInterface.clsRALDERELLeistung In objBauelement.BauelementUnterteilungen.Item(1).Leistungen

                                    If clsRALDERELLeistung.Exist(objCon, objKapitel.Nr, objBaugruppe.Nr, objBauelement.Nr, objLeistung.Nr) = False Then

                                        clsRALDERELLeistung.Add(objCon, objKapitel.Nr, objBaugruppe.Nr, objBauelement.Nr, objLeistung.Nr, objLeistung.Bezeichnung, _
                                                        objLeistung.Ausführung, objLeistung.Zyklus, objLeistung.Lohnminuten, objLeistung.evrovanErzeugteTeilID)

                                    End If

                                Next

                            End If


                            ' Every Unterteilung's Leistungen are then updated, keyed by the
                            ' evrovanErzeugteTeilID values of Kapitel, Baugruppe and Unterteilung
                            ' plus the Leistung Nr.
                            For Each objBaUnt As ImportInterface.clsRALDERELBauelementUnterteilung In objBauelement.BauelementUnterteilungen

                                For Each objLeistung As ImportInterface.clsRALDERELLeistung In objBaUnt.Leistungen

                                    clsRALDERELLeistung.Update(objCon, objKapitel.evrovanErzeugteTeilID, objBaugruppe.evrovanErzeugteTeilID, objBaUnt.evrovanErzeugteTeilID, objLeistung.Nr, objLeistung.Ausführung, objLeistung.Zyklus, objLeistung.Lohnminuten)

                                Next

                            Next

                        End If

                    Next

                End If

            Next

        Next

        Return True

    End Function

End Module
