' Reads and writes UGS article-list files. These are fixed-width text files in which a V header
' line is followed by A article lines, in either a standard or an extended column layout, and
' their contents move into and out of the ArtikelUGS table for the current ProgID. For import,
' Open picks the file and calls ErweitertChecken to set the layout flag before the reader is
' created. ReadZeile then parses each line into the reused record objects, and UGSTabelleFuellen
' runs one article search per A line and patches the row it produced. For export, Create opens the
' writer and writes the header, UgsSchreiben appends one A line per table row, and Close releases
' both streams. Option Compare Text makes the = and <> string tests below case-insensitive, so a
' KZ of "a" also counts as an article line.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Forms.EvrovanMsgBox

Public Class UGS

    '==============================================================================================================
#Region " Überschrift "

#End Region

    '==============================================================================================================
#Region " Datenbankverbindung und weitere Objekte "

    ''' <summary>
    ''' Program id taken from SharedFunktionen in Init. Every ArtikelUGS query, update and insert
    ''' here is filtered by it or stamped with it, and its single quotes are doubled before it goes
    ''' into SQL text.
    ''' </summary>
    Private m_ProgID As String
    ''' <summary>
    ''' Shared by all UGS instances, so every instance talks to the same connector.
    ''' </summary>
    Shared Property SqlConnector As New SqlConnector
#End Region

    '==============================================================================================================
#Region " Schnittstellen Eigenschaften "
    ''' <summary>
    ''' File to read. Open asks for it through a file dialog when it is empty, and that dialog
    ''' stores a full path. Create appends it to Pfad, so for writing it is expected to be a bare
    ''' file name.
    ''' </summary>
    Public Property DateiName As String
    Public Property VorherLöschen As Boolean
    Public Property ArtikelUGSTabelleFuellen As Boolean
    Public Property Kommission As String = ""
    ''' <summary>
    ''' Output folder for Create. A folder dialog fills it when it is empty, and a trailing
    ''' backslash is added before DateiName.
    ''' </summary>
    Public Property Pfad As String

    Private m_ErweitertesUGSFormat As Boolean
    ''' <summary>
    ''' Selects which record pair ReadZeile, UgsSchreiben, Create and the import use. Open calls
    ''' ErweitertChecken, which resets it from the file, so for reading any value set here
    ''' beforehand is replaced.
    ''' </summary>
    Public Property ErweitertesUGSFormat As Boolean
        Get
            Return m_ErweitertesUGSFormat
        End Get
        Set(ByVal value As Boolean)
            m_ErweitertesUGSFormat = value
        End Set
    End Property
#End Region

    '==============================================================================================================
#Region " Daten Eigenschaften "
    Private m_fs As StreamReader
    Private m_fs_Writer As StreamWriter
    Private intTECount As Byte
#End Region

    '==============================================================================================================
#Region " Objekte "
    ''' <summary>
    ''' These record objects are reused for every line: each read or write overwrites their
    ''' properties, so they hold only the most recent line.
    ''' </summary>
    Public m_Satz_V As Satz_V = New Satz_V
    Public m_SatzErweitert_V As Satz_Erweitert_V = New Satz_Erweitert_V
    Public m_Satz_A As Satz_A = New Satz_A
    Public m_Satz_Erweiter_A As Satz_Erweitert_A = New Satz_Erweitert_A
    Public col_UGS As New Collection
#End Region

    Public Sub New()
        Init()
    End Sub

    '==============================================================================================================
#Region " Interne Prozeduren "

    ''' <summary>
    ''' Appends one A line per ArtikelUGS row of this ProgID, in Sortierung order, to the writer
    ''' that Create opened, so Create must run first and Close afterwards. When the query returns no
    ''' rows, nothing is written and the progress bar is left untouched. Errors are shown in a
    ''' message box and not rethrown.
    ''' </summary>
    Public Sub UgsSchreiben(Optional ByVal ProgressBar As ProgressBar = Nothing, Optional ByVal MitHkzAusgabe As Boolean = False)
        Try
            Dim dt As DataTable = SqlConnector.GetData("SELECT * FROM ArtikelUGS WHERE ProgID='" & Replace(m_ProgID, "'", "''") & "' Order By Sortierung")
            If dt.Rows.Count > 0 Then
                If ProgressBar IsNot Nothing Then
                    ProgressBar.Visible = True
                    ' One step per row, so the bar reaches Maximum after the last row.
                    ProgressBar.Maximum = dt.Rows.Count
                    ProgressBar.Step = 1
                End If
                For Each dr As DataRow In dt.Rows
                    If ErweitertesUGSFormat Then
                        If MitHkzAusgabe Then
                            ' HKZ is written only on request; otherwise the dealer column stays
                            ' blank.
                            m_Satz_Erweiter_A.HKZ = UtilString.NZ(dr("HKZ"), "")
                        Else
                            m_Satz_Erweiter_A.HKZ = ""
                        End If
                        ' A missing BestellNr becomes "0". A missing Menge goes through "0" to 0,
                        ' which MengeZumSchreiben writes as eight zeros.
                        m_Satz_Erweiter_A.ArtikelNummer = UtilString.NZ(dr("BestellNr"), "0")
                        m_Satz_Erweiter_A.Menge = UtilDouble.NZ(UtilString.NZ(dr("Menge"), "0"))
                        m_Satz_Erweiter_A.MengenEinheit = UtilString.NZ(dr("MengenEinheit"), "")
                        m_Satz_Erweiter_A.HerstellerNr = UtilString.NZ(dr("HerstellerNr"), "")
                        ' Both text columns are joined into the single 80-column ArtikelText
                        ' field.
                        m_Satz_Erweiter_A.ArtikelText = UtilString.NZ(dr("Text1"), "") & UtilString.NZ(dr("Text2"), "")
                        m_Satz_Erweiter_A.VKz = ""
                        m_Satz_Erweiter_A.Schreiben(m_fs_Writer)
                    Else
                        If MitHkzAusgabe Then
                            m_Satz_A.HKZ = UtilString.NZ(dr("HKZ"), "")
                        Else
                            m_Satz_A.HKZ = ""
                        End If
                        m_Satz_A.ArtikelNummer = UtilString.NZ(dr("BestellNr"), "0")
                        m_Satz_A.Menge = UtilDouble.NZ(UtilString.NZ(dr("Menge"), "0"))
                        m_Satz_A.VKz = ""
                        m_Satz_A.Schreiben(m_fs_Writer)
                    End If
                    If ProgressBar IsNot Nothing Then
                        ProgressBar.PerformStep()
                    End If
                Next
                If ProgressBar IsNot Nothing Then
                    ProgressBar.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the output file and writes the header line, using whatever date and comments the
    ''' caller set on m_Satz_V or m_SatzErweitert_V. The file is opened only when SchonDaUndWeiter
    ''' returns True. The function returns True whenever no exception is caught, including when no
    ''' writer was opened, and returns False only after a caught exception.
    ''' </summary>
    Public Function Create() As Boolean
        Try
            Dim myStr As String
            Dim SysDatei As New Datenhandling_Tools
            If UtilString.IsStringLeer(Pfad) Then
                UGS_PfadFestlegen()
            End If
            If Not UtilString.Right(Pfad, 1) = "\" Then Pfad = Pfad & "\"
            myStr = Pfad & DateiName
            Dim res As Boolean
            res = SysDatei.SchonDaUndWeiter(myStr, False)
            Dim utf As Encoding
            If res = True Then
                utf = Encoding.Default
                ' Append False truncates an existing file, and ASCII encoding applies to whatever
                ' WinToDos returns in the record writers.
                m_fs_Writer = OpenTextFileWriter(myStr, False, ASCIIEncoding.ASCII)
                intTECount = 0
                If ErweitertesUGSFormat Then
                    m_SatzErweitert_V.Schreiben(m_fs_Writer)
                Else
                    m_Satz_V.Schreiben(m_fs_Writer)
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Leaves Pfad unchanged when the dialog is not confirmed with OK.
    ''' </summary>
    Private Sub UGS_PfadFestlegen()
        Dim fd As New System.Windows.Forms.FolderBrowserDialog
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Pfad = fd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Sets DateiName to the full chosen path. On Cancel it stays empty, and Open then returns
    ''' False.
    ''' </summary>
    Private Sub UGS_Datei_Suchen()
        Dim dlgDsp As New OpenFileDialog
        With dlgDsp
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = "*.UGS"
            .Filter = "UGS Dateien (*.UGS)|*.ugs|All files (*.*)|*.*"

            Dim intZw As DialogResult = .ShowDialog()

            If intZw = Windows.Forms.DialogResult.Cancel _
            Then
                Exit Sub
            Else
                DateiName = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only valid after Open has created the reader.
    ''' </summary>
    Public Function EOF() As Boolean
        Return m_fs.EndOfStream
    End Function

    ''' <summary>
    ''' Reads the next line and routes it by its first character. A line starting with V fills the
    ''' header record; every other line, blank ones included, goes to the article parser, in the
    ''' layout chosen by the format flag. It returns False at end of stream or after a shown
    ''' exception and True otherwise; with no declared type, callers receive that Boolean as Object.
    ''' </summary>
    Public Function ReadZeile()
        Dim sZeile As String = ""
        ReadZeile = True
        Try
            If Not m_fs.EndOfStream Then
                sZeile = m_fs.ReadLine
                ' StartsWith is a .NET comparison unaffected by Option Compare Text, so only an
                ' upper-case V selects the header parser.
                If sZeile.StartsWith("V") Then
                    If m_ErweitertesUGSFormat Then
                        m_SatzErweitert_V.Lesen(sZeile)
                    Else
                        m_Satz_V.Lesen(sZeile)
                    End If
                Else
                    If m_ErweitertesUGSFormat Then
                        m_Satz_Erweiter_A.Lesen(sZeile)
                    Else
                        m_Satz_A.Lesen(sZeile)
                    End If
                End If
            Else
                ReadZeile = False
            End If
        Catch ex As Exception
            ReadZeile = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Applies the last parsed article line to ArtikelUGS after the search has run. It takes the
    ''' highest ID among rows with this BestellNr and ProgID, meaning the newest such row, and
    ''' updates it. If no such row exists, the user is told and a new row is inserted from the file
    ''' values alone.
    ''' </summary>
    Private Sub WerteAusUGSInArtikelUGSEintragen()
        Dim artLong As Long
        Dim artikelnummer As String

        If m_ErweitertesUGSFormat Then
            artikelnummer = m_Satz_Erweiter_A.ArtikelNummer
        Else
            artikelnummer = m_Satz_A.ArtikelNummer
        End If
        ' UtilInt.NZ turns the DMax result into a number, and NumLeer then decides between update
        ' and insert.
        artLong = UtilInt.NZ(SqlConnector.DMax("ID", "ArtikelUGS", "BestellNr='" & Replace(artikelnummer, "'", "''") & "' AND ProgID='" & Replace(m_ProgID, "'", "''") & "'"))
        If UtilInt.NumLeer(artLong) = False Then
            If m_ErweitertesUGSFormat Then
                ' Datensatz schreiben
                Dim sqlUpdate As New SqlShortUpdate("ArtikelUGS", "ProgID='" & Replace(m_ProgID, "'", "''") & "' AND ArtikelUGS_ID=" & artLong)
                ' In the extended layout a zero quantity is stored as 1, while the standard branch
                ' below stores Menge as parsed, zero included.
                If UtilDouble.NZ(m_Satz_Erweiter_A.Menge) <> 0 Then
                    sqlUpdate.AddFeldWithValue("Menge", m_Satz_Erweiter_A.Menge)
                Else
                    sqlUpdate.AddFeldWithValue("Menge", 1)
                End If
                ' Empty unit, maker number or text halves are left out of the update, so the row
                ' keeps its existing values for those columns.
                If UtilString.IsStringLeer(m_Satz_Erweiter_A.MengenEinheit) = False Then
                    sqlUpdate.AddFeldWithValue("MengenEinheit", m_Satz_Erweiter_A.MengenEinheit)
                End If
                If UtilString.IsStringLeer(m_Satz_Erweiter_A.HerstellerNr) = False Then
                    sqlUpdate.AddFeldWithValue("HerstellerNr", m_Satz_Erweiter_A.HerstellerNr)
                End If
                ' ArtikelText is split into 40-character halves for Text1 and Text2. For example,
                ' a 55-character text gives characters 1–40 and 41–55. Mid returns an empty string
                ' when the text is shorter than the start position, so that half is skipped.
                If UtilString.IsStringLeer(Mid(m_Satz_Erweiter_A.ArtikelText, 1, 40)) = False Then
                    sqlUpdate.AddFeldWithValue("Text1", Mid(m_Satz_Erweiter_A.ArtikelText, 1, 40))
                End If
                If UtilString.IsStringLeer(Mid(m_Satz_Erweiter_A.ArtikelText, 41, 40)) = False Then
                    sqlUpdate.AddFeldWithValue("Text2", Mid(m_Satz_Erweiter_A.ArtikelText, 41, 40))
                End If
                sqlUpdate.Execute()
            Else
                ' Datensatz schreiben
                Dim sqlUpdate As New SqlShortUpdate("ArtikelUGS", "ProgID='" & Replace(m_ProgID, "'", "''") & "' AND ID=" & artLong)
                sqlUpdate.AddFeldWithValue("Menge", m_Satz_A.Menge)
                sqlUpdate.Execute()
            End If
        Else ' Artikel in Artikelstamm nicht gefunden.
            If m_ErweitertesUGSFormat Then
                ' The insert below still runs after this message, so the article stays in the list
                ' even without a master record.
                EvrovanMsgBox.Show("Der Artikel:" & m_Satz_Erweiter_A.ArtikelNummer & " konnte im Artikelstamm nicht gefunden werden", CType(200, EvrovanMsgBoxStyle))
                Dim sqlInsert As New SqlShortInsert("ArtikelUGS")
                sqlInsert.AddFeldWithValue("ProgID", m_ProgID)
                sqlInsert.AddFeldWithValue("BestellNr", m_Satz_Erweiter_A.ArtikelNummer)
                If UtilDouble.NZ(m_Satz_Erweiter_A.Menge) <> 0 Then
                    sqlInsert.AddFeldWithValue("Menge", m_Satz_Erweiter_A.Menge)
                Else
                    sqlInsert.AddFeldWithValue("Menge", 1)
                End If
                If UtilString.IsStringLeer(m_Satz_Erweiter_A.MengenEinheit) = False Then
                    sqlInsert.AddFeldWithValue("MengenEinheit", m_Satz_Erweiter_A.MengenEinheit)
                End If
                If UtilString.IsStringLeer(m_Satz_Erweiter_A.HerstellerNr) = False Then
                    sqlInsert.AddFeldWithValue("HerstellerNr", m_Satz_Erweiter_A.HerstellerNr)
                End If
                If UtilString.IsStringLeer(Mid(m_Satz_Erweiter_A.ArtikelText, 1, 40)) = False Then
                    sqlInsert.AddFeldWithValue("Text1", Mid(m_Satz_Erweiter_A.ArtikelText, 1, 40))
                End If
                If UtilString.IsStringLeer(Mid(m_Satz_Erweiter_A.ArtikelText, 41, 40)) = False Then
                    sqlInsert.AddFeldWithValue("Text2", Mid(m_Satz_Erweiter_A.ArtikelText, 41, 40))
                End If
                sqlInsert.Execute()
            Else
                EvrovanMsgBox.Show("Der Artikel:" & m_Satz_A.ArtikelNummer & " konnte im Artikelstamm nicht gefunden werden", CType(200, EvrovanMsgBoxStyle))
                Dim sqlInsert As New SqlShortInsert("ArtikelUGS")
                sqlInsert.AddFeldWithValue("ProgID", m_ProgID)
                sqlInsert.AddFeldWithValue("BestellNr", m_Satz_A.ArtikelNummer)
                sqlInsert.AddFeldWithValue("Menge", m_Satz_A.Menge)
                sqlInsert.Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the search should cover all dealers: the HKZ is empty, no Händler row has
    ''' that Nummer, or no Artikel row has both that HKZ and the BestellNr. Only when all three
    ''' checks pass does it return False, and the search is then limited to that dealer.
    ''' </summary>
    Private Function HKZoderArtikel_NichtVorhanden() As Boolean

        Dim hkz As String
        Dim bestellnummer As String

        If m_ErweitertesUGSFormat Then
            hkz = UtilString.NZ(m_Satz_Erweiter_A.HKZ)
            bestellnummer = UtilString.NZ(m_Satz_Erweiter_A.ArtikelNummer)
        Else
            hkz = UtilString.NZ(m_Satz_A.HKZ)
            bestellnummer = UtilString.NZ(m_Satz_A.ArtikelNummer)
        End If

        If UtilString.IsStringLeer(hkz) Then
            Return True
        Else
            If UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & Replace(hkz, "'", "''") & "'")) Then
                Return True
            Else
                If UtilString.IsStringLeer(SqlConnector.DLookUp("Bestellnr", "Artikel", "HKZ='" & Replace(hkz, "'", "''") & "' AND BestellNr='" & Replace(bestellnummer, "'", "''") & "'")) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Imports the file into ArtikelUGS. The first ReadZeile consumes the header line, and only if
    ''' that succeeds is the table cleared and the search set up. Each later line with KZ A and a
    ''' non-empty article number triggers one exact search for BN=&lt;number&gt;, followed by
    ''' WerteAusUGSInArtikelUGSEintragen. It returns False if the file does not open, is empty, a
    ''' line fails to read or an exception occurs. The reader is left open, so Close is up to the
    ''' caller.
    ''' </summary>
    Public Function UGSTabelleFuellen() As Boolean
        UGSTabelleFuellen = True

        Dim abs As New ArtikelSuche
        Try
            If Open() Then
                If ReadZeile() Then
                    ' Clearing happens only after the file has been opened and its first line
                    ' read, so a failed Open leaves the previous table contents in place.
                    ArtikelUGS_Löschen()
                    ' At most one hit, an exact match, with hits marked for taking over; each file
                    ' line therefore adds at most one row for the update step to find via DMax.
                    abs.MaxAnzahlArtikel = 1
                    abs.UnscharfeSuche = False
                    abs.GefundeneZumUebernehmenMarkieren = True
                    abs.InEigenerHKZSuchen = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ_Einbeziehen
                    abs.HKZ_Eigen = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ
                    Do While Not EOF()
                        If ReadZeile() Then
                            If m_ErweitertesUGSFormat Then
                                ' Continue Do skips non-article lines and article lines without a
                                ' number, returning to the EOF test.
                                If Not m_Satz_Erweiter_A.KZ = "A" Or UtilString.IsStringLeer(m_Satz_Erweiter_A.ArtikelNummer) Then
                                    Continue Do
                                End If
                                If HKZoderArtikel_NichtVorhanden() Then
                                    abs.AlleHändler = True
                                    abs.HKZ = ""
                                Else
                                    abs.AlleHändler = False
                                    abs.HKZ = UtilString.NZ(m_Satz_Erweiter_A.HKZ)
                                End If
                                abs.SuchBegriff = "BN=" & UtilString.NZ(m_Satz_Erweiter_A.ArtikelNummer)
                            Else
                                If Not m_Satz_A.KZ = "A" Or UtilString.IsStringLeer(m_Satz_A.ArtikelNummer) Then
                                    Continue Do
                                End If
                                If HKZoderArtikel_NichtVorhanden() Then
                                    abs.AlleHändler = True
                                    abs.HKZ = ""
                                Else
                                    abs.AlleHändler = False
                                    abs.HKZ = UtilString.NZ(m_Satz_A.HKZ)
                                End If
                                abs.SuchBegriff = "BN=" & UtilString.NZ(m_Satz_A.ArtikelNummer)
                            End If
                            ' Runs the search; what it writes into ArtikelUGS is decided inside
                            ' ArtikelSuche.
                            abs.Artikel_UGSTabelleFüllen(False)
                            WerteAusUGSInArtikelUGSEintragen()
                        Else
                            UGSTabelleFuellen = False
                            Exit Do
                        End If
                    Loop
                Else
                    UGSTabelleFuellen = False
                End If
            Else
                UGSTabelleFuellen = False
            End If
            abs.GefundeneZumUebernehmenMarkieren = False
        Catch ex As Exception
            MsgBox(ex.ToString)
            UGSTabelleFuellen = False
        End Try

    End Function

    ''' <summary>
    ''' Runs the full import, then reads ArtikelUGS back into col_UGS through ArtikelUGS_Verarbeiten
    ''' beans. The first bean reads with Erster; each later bean is seeded with the previous ID and
    ''' reads with Naechster, until a read fails. col_UGS is cleared only when the first read
    ''' succeeds, so a failed import or an empty table returns the previous contents unchanged.
    ''' </summary>
    Public Function GetUGSCollection() As Collection

        If UGSTabelleFuellen() Then
            Dim bean As New Sätze.ArtikelUGS_Verarbeiten
            bean.LeseArt = Datenhandling_Tools.LeseArt.Erster
            If bean.Lesen("") Then
                col_UGS.Clear()
                Dim Position As Integer
                Do
                    Position = bean.ID
                    ' A new bean is created after each Add, so the collection holds one distinct
                    ' object per row; the final bean, whose read failed, is not added.
                    col_UGS.Add(bean)
                    bean = New Sätze.ArtikelUGS_Verarbeiten
                    bean.LeseArt = Datenhandling_Tools.LeseArt.Naechster
                    bean.ID = Position
                Loop Until Not bean.Lesen("")
            End If
        End If
        Return col_UGS
    End Function

    ''' <summary>
    ''' Decides the layout from the second line, which is the first article line after the header.
    ''' The file counts as extended when that line is longer than 80 characters and the 80
    ''' characters starting at index 42, inside the maker-number and text columns, are not blank. A
    ''' file with fewer than two lines stays standard, and errors are shown and leave the flag
    ''' False.
    ''' </summary>
    Public Sub ErweitertChecken()
        m_ErweitertesUGSFormat = False
        Try
            Dim ZeileExt As String
            ' This method uses its own reader, so the main reader that Open creates afterwards
            ' starts again at the header line.
            Dim _fs As New StreamReader(DateiName, System.Text.Encoding.GetEncoding(1252))
            Try
                If Not _fs.EndOfStream Then
                    ZeileExt = _fs.ReadLine
                    ZeileExt = Space(201)
                    ZeileExt = _fs.ReadLine
                    If ZeileExt.Length > 80 Then
                        If UtilString.IsStringLeer(ZeileExt.Substring(42, 80)) = False Then
                            m_ErweitertesUGSFormat = True
                        End If
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                _fs.Close()
            End Try
            _fs.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a file if DateiName is empty, sets the layout flag through ErweitertChecken before any
    ''' line is parsed, and opens the reader with code page 1252. It returns True only when the file
    ''' has at least one line. An empty file or a cancelled dialog gives False, although a reader
    ''' that was opened stays assigned until Close.
    ''' </summary>
    Public Function Open() As Boolean

        Try
            If UtilString.IsStringLeer(DateiName) Then
                UGS_Datei_Suchen()
            End If

            If Not UtilString.IsStringLeer(DateiName) Then
                ErweitertChecken()
                m_fs = New StreamReader(DateiName, System.Text.Encoding.GetEncoding(1252))
                If m_fs.EndOfStream Then
                    ' Datei hat keinen Inhalt
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Closes and clears both streams and skips any that are already Nothing, so a second call does
    ''' nothing. Closing the writer flushes the lines UgsSchreiben wrote.
    ''' </summary>
    Public Sub Close()
        If m_fs IsNot Nothing Then
            m_fs.Close()
            m_fs = Nothing
        End If
        If m_fs_Writer IsNot Nothing Then
            m_fs_Writer.Close()
            m_fs_Writer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Passes True to ArtikelUGSLöschen, and that class decides what is deleted. UGSTabelleFuellen
    ''' calls this before importing.
    ''' </summary>
    Sub ArtikelUGS_Löschen()
        Dim bean As New Sätze.ArtikelUGS_Verarbeiten
        bean.ArtikelUGSLöschen(True)
    End Sub

    ''' <summary>
    ''' Satz_A.Frei starts as a single space and is set empty here; the {0,-1} format pads it back
    ''' to one space on writing, so the column is unchanged.
    ''' </summary>
    Private Sub Init()
        m_ProgID = SharedFunktionen.GetProgId()
        ArtikelUGSTabelleFuellen = False
        m_SatzErweitert_V.Frei = ""
        m_SatzErweitert_V.Frei2 = ""
        m_Satz_V.Frei = ""
        m_Satz_V.Frei2 = ""
        m_Satz_Erweiter_A.Frei = ""
        m_Satz_Erweiter_A.Frei2 = ""
        m_Satz_A.Frei = ""
    End Sub
#End Region

#Region " Sub_Sätze "


    ''' <summary>
    ''' Standard article line with fixed columns: KZ at index 0, Frei at 1, HKZ at 2–5, article
    ''' number at 6–22, quantity at 23–30 and VKz at 31–34, 35 characters in all. String.Format
    ''' alignment pads short values but does not cut long ones, so an over-long field shifts every
    ''' column after it.
    ''' </summary>
    Public Class Satz_A
        Public Property KZ As String
        Public Property Frei As String = " "
        Public Property HKZ As String
        Public Property ArtikelNummer As String
        Public Property Menge As Double
        ''' <summary>
        ''' Quantity as eight characters in thousandths. For example, Menge 2.5 gives 2500, then a
        ''' leading "0", 7 − 4 = 3 padding zeros and "2500", which makes "00002500". Zero gives
        ''' eight zeros.
        ''' </summary>
        Public ReadOnly Property MengeZumSchreiben
            Get
                If UtilDouble.NZ(Menge) <> 0 Then
                    Dim menWerte As Integer = UtilInt.NZ(Menge * 1000)
                    Dim strWerte As String = ""
                    If menWerte < 0 Then
                        strWerte = "-"
                    Else
                        strWerte = "0"
                    End If
                    Dim strNullen As String = New String("0", 7 - Len(menWerte.ToString))
                    strWerte = strWerte & strNullen & Format(menWerte, "00")
                    Return strWerte
                Else
                    Dim strWerte As String = New String("0", 8)
                    Return strWerte
                End If
            End Get
        End Property
        Public Property VKz As String

        Public Overridable Sub Schreiben(ByVal m_fs As StreamWriter)
            Dim strSchrott As String = "0"
            Dim strZeile As String
            ' KZ is set to A before writing, whatever was read or assigned earlier.
            KZ = "A"
            strZeile = String.Format("{0,-1:G}", KZ) & String.Format("{0,-1:G}", Frei) & String.Format("{0,-4:G}", HKZ) & String.Format("{0,-17:G}", ArtikelNummer) & _
            MengeZumSchreiben & String.Format("{0,-4:G}", VKz)
            m_fs.WriteLine(UtilString.WinToDos(strZeile))
        End Sub

        Public Overridable Sub Lesen(ByVal Zeile As String)
            Try
                ' Padding with 36 spaces lets every Substring below reach index 34 even on a short
                ' or empty line, so missing trailing columns read as blanks instead of throwing.
                Zeile = Zeile & Space(36)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                HKZ = Trim(UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(UtilString.NZ(Zeile.Substring(6, 17)))
                ' Minus signs become zeros before parsing, and the sign is applied after scaling:
                ' "-0001500" parses as 1500, becomes 1.5 and then −1.5. Without a minus,
                ' "00002500" gives 2.5. A field that does not parse leaves Menge at 0 through
                ' TryParse.
                If InStr(1, Zeile.Substring(23, 8), "-") Then
                    Dim merkStr As String = Zeile.Substring(23, 8).Replace("-", "0")
                    Double.TryParse(UtilString.NZ(merkStr), Me.Menge)
                    If UtilDouble.IsDouble(Me.Menge) Then Me.Menge = Me.Menge / 1000
                    Me.Menge = Menge * -1
                Else
                    Double.TryParse(UtilString.NZ(Zeile.Substring(23, 8)), Me.Menge)
                    If UtilDouble.IsDouble(Me.Menge) Then Me.Menge = Me.Menge / 1000
                End If
                VKz = Trim(UtilString.NZ(Zeile.Substring(31, 4)))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Extended article line: the 35 standard columns, then Frei2 at 35, unit at 36–39, Kennung at
    ''' 40, maker number at 41–120 and article text at 121–200, 201 characters in all.
    ''' </summary>
    Public Class Satz_Erweitert_A
        Inherits Satz_A
        Public Property Frei2 As String
        Public Property MengenEinheit As String
        Public Property Kennung As String
        Public Property HerstellerNr As String
        Public Property ArtikelText As String

        Public Overrides Sub Schreiben(ByVal m_fs As StreamWriter)
            Dim strSchrott As String = "0"
            Dim strZeile As String
            KZ = "A"
            strZeile = String.Format("{0,-1:G}", KZ) & String.Format("{0,-1:G}", Frei) & String.Format("{0,-4:G}", HKZ) & String.Format("{0,-17:G}", ArtikelNummer) & _
            MengeZumSchreiben & String.Format("{0,-4:G}", VKz) & String.Format("{0,-1:G}", Frei2) & String.Format("{0,-4:G}", MengenEinheit) & String.Format("{0,-1:G}", Kennung) & _
            String.Format("{0,-80:G}", HerstellerNr) & String.Format("{0,-80:G}", ArtikelText)
            m_fs.WriteLine(UtilString.WinToDos(strZeile))
        End Sub

        Public Overrides Sub Lesen(ByVal Zeile As String)
            Try
                ' 202 spaces of padding cover the last field, which ends at index 200.
                Zeile = Zeile & Space(202)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                HKZ = Trim(UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(UtilString.NZ(Zeile.Substring(6, 17)))
                If InStr(1, Zeile.Substring(23, 8), "-") Then
                    Dim merkStr As String = Zeile.Substring(23, 8).Replace("-", "0")
                    Double.TryParse(UtilString.NZ(merkStr), Me.Menge)
                    If UtilDouble.IsDouble(Me.Menge) Then Me.Menge = Me.Menge / 1000
                    Me.Menge = Menge * -1
                Else
                    Double.TryParse(UtilString.NZ(Zeile.Substring(23, 8)), Me.Menge)
                    If UtilDouble.IsDouble(Me.Menge) Then Me.Menge = Me.Menge / 1000
                End If
                VKz = Trim(UtilString.NZ(Zeile.Substring(31, 4)))
                ' Unlike the other text fields, MengenEinheit and Kennung are not trimmed, so a
                ' short unit keeps its trailing spaces.
                MengenEinheit = UtilString.NZ(Zeile.Substring(36, 4))
                Kennung = UtilString.NZ(Zeile.Substring(40, 1))
                HerstellerNr = Trim(UtilString.NZ(Zeile.Substring(41, 80)))
                ArtikelText = Trim(UtilString.NZ(Zeile.Substring(121, 80)))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Header line: KZ at 0, Frei at 1, the date as yymmdd at 2–7, two 40-character comments at
    ''' 8–47 and 48–87, then Frei2 padded to 15 characters.
    ''' </summary>
    Public Class Satz_V
        Public Property KZ As String
        Public Property Frei As String
        Public Property Datum As Date
        ''' <summary>
        ''' Day and month get two digits by adding 100 and taking the last two characters, so day 7
        ''' gives 107 and then "07". The year keeps only its last two digits.
        ''' </summary>
        Public ReadOnly Property DatumZumSchreiben As String
            Get
                Dim str As String
                Dim strTag As String = UtilString.Right(100 + Datum.Day, 2)
                Dim strMonat As String = UtilString.Right(100 + Datum.Month, 2)
                Dim strJahr As String = UtilString.Right(Datum.Year, 2)
                str = String.Format("{0,-2:G}", strJahr) & _
                      String.Format("{0,-2:G}", strMonat) & _
                      String.Format("{0,-2:G}", strTag)
                Return str
            End Get
        End Property
        Public Property Kommentar1 As String
        Public Property Kommentar2 As String

        ''' <summary>
        ''' Overridable so the extended header can give it an empty default and write it as a single
        ''' character.
        ''' </summary>
        Public Overridable Property Frei2 As String

        Public Overridable Sub Schreiben(ByVal m_fs As StreamWriter)
            KZ = "V"
            Dim strZeile As String = String.Format("{0,-1:G}", KZ) & _
                                     String.Format("{0,-1:G}", Frei) & _
                                     DatumZumSchreiben & _
                                     String.Format("{0,-40:G}", Kommentar1) & String.Format("{0,-40:G}", Kommentar2) & _
                                     String.Format("{0,-15:G}", Frei2)
            m_fs.WriteLine(UtilString.WinToDos(strZeile))
        End Sub

        ''' <summary>
        ''' Rebuilds the date as dd.mm.yy from the yymmdd field and parses it with the current
        ''' culture; if parsing fails, Datum becomes the default Date value. The Frei and Frei2
        ''' columns are not read.
        ''' </summary>
        Public Overridable Sub Lesen(ByVal Zeile As String)
            Try
                Zeile = Zeile & Space(90)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                Dim strTmp As String = UtilString.NZ(Zeile.Substring(6, 2)) & "." & UtilString.NZ(Zeile.Substring(4, 2)) & "." & UtilString.NZ(Zeile.Substring(2, 2))
                Date.TryParse(strTmp, Datum)
                Kommentar1 = Trim(UtilString.NZ(Zeile.Substring(8, 40)))
                Kommentar2 = Trim(UtilString.NZ(Zeile.Substring(48, 40)))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Extended header: after the 88 standard columns come LohnMinuten in 6 characters,
    ''' Pauschalpreis in 9, one Frei2 character, an eight-digit yyyymmdd date and a 6-character
    ''' Uhrzeit.
    ''' </summary>
    Public Class Satz_Erweitert_V
        Inherits Satz_V
        Public Property LohnMinuten As Double = 0
        Public Property Pauschalpreis As Double = 0
        Public Overrides Property Frei2 As String = ""
        Public Property Datum_8 As Date
        ''' <summary>
        ''' Built from Datum; Lesen copies Datum into Datum_8, so after a read both hold the same
        ''' value.
        ''' </summary>
        Public ReadOnly Property Datum_8_ZumSchreiben As String
            Get
                Dim str As String
                Dim strTag As String = UtilString.Right(100 + Datum.Day, 2)
                Dim strMonat As String = UtilString.Right(100 + Datum.Month, 2)
                Dim strJahr As String = UtilString.Right(Datum.Year, 4)
                str = String.Format("{0,-4:G}", strJahr) & _
                      String.Format("{0,-2:G}", strMonat) & _
                      String.Format("{0,-2:G}", strTag)
                Return str
            End Get
        End Property
        Public Property Uhrzeit As String

        ''' <summary>
        ''' LohnMinuten and Pauschalpreis are written with ToString in the current culture, so the
        ''' decimal separator follows the machine settings, and a value wider than its column shifts
        ''' the fields after it.
        ''' </summary>
        Public Overrides Sub Schreiben(ByVal m_fs As StreamWriter)
            KZ = "V"
            Dim strZeile As String = String.Format("{0,-1:G}", KZ) & _
                                     String.Format("{0,-1:G}", Frei) & _
                                     DatumZumSchreiben & _
                                     String.Format("{0,-40:G}", Kommentar1) & String.Format("{0,-40:G}", Kommentar2) & _
                                     String.Format("{0,-6:G}", LohnMinuten.ToString) & _
                                     String.Format("{0,-9:G}", Pauschalpreis.ToString) & _
                                     String.Format("{0,-1:G}", Frei2) & _
                                     Datum_8_ZumSchreiben & _
                                     String.Format("{0,-6:G}", Uhrzeit)
            m_fs.WriteLine(UtilString.WinToDos(strZeile))
        End Sub

        ''' <summary>
        ''' Datum_8 is taken from the date parsed at columns 2–7, not from a column of its own.
        ''' LohnMinuten and Pauschalpreis fall back to 0 when their columns do not parse.
        ''' </summary>
        Public Overrides Sub Lesen(ByVal Zeile As String)
            Try
                Zeile = Zeile & Space(120)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                Dim strTmp As String = UtilString.NZ(Zeile.Substring(6, 2)) & "." & UtilString.NZ(Zeile.Substring(4, 2)) & "." & UtilString.NZ(Zeile.Substring(2, 2))
                Date.TryParse(strTmp, Datum)
                Kommentar1 = Trim(UtilString.NZ(Zeile.Substring(8, 40)))
                Kommentar2 = Trim(UtilString.NZ(Zeile.Substring(48, 40)))
                Double.TryParse(UtilString.NZ(Zeile.Substring(88, 6)), LohnMinuten)
                Double.TryParse(Zeile.Substring(94, 9), Pauschalpreis)
                Datum_8 = Datum
                Uhrzeit = Trim(Zeile.Substring(111, 6))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
    End Class

#End Region

End Class
