' Reads and writes UGS order files, which are fixed-width text files with one V header record
' followed by A article records, in either a standard or a wider extended layout. It moves their
' contents between the file and the ArtikelUGS table for the current ProgID. Reading starts with
' Open, which picks the file, detects the layout through ErweitertChecken and opens m_fs.
' ReadZeile then parses each line into the shared Satz_* instances, and UGSTabelleFuellen drives
' that loop, searching per A record and writing values back. Writing runs Create, which opens
' m_fs_Writer and writes the V record, then UgsSchreiben; Close releases both streams. Option
' Compare Text makes = and <> string comparisons here case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datentypen

Public Class UGS

#Region "UGS-Tabelle Allgemein"
#Region "Datei lesen-schreiben usw"
    ''' <summary>
    ''' Set once in Init from SharedFunktionen.GetProgId; every ArtikelUGS query, update and insert
    ''' built in this class is filtered by or stamped with it, so rows of other ProgIDs are left
    ''' alone.
    ''' </summary>
    Private m_ProgID As String
    ''' <summary>
    ''' Shared, so all UGS instances send their SQL through the same connector.
    ''' </summary>
    Public Shared Property SqlConnector As New Basis.Datenbank.SqlConnector
    Public Property DateiName As String
    Public Property VorherLöschen As Boolean
    Public Property ArtikelUGSTabelleFuellen As Boolean
    Public Property Pfad As String
    ''' <summary>
    ''' Backing field for ErweitertesUGSFormat; ErweitertChecken overwrites it on each Open that has
    ''' a file name, so a value set before reading does not survive, while writing uses whatever the
    ''' caller set.
    ''' </summary>
    Private m_ErweitertesUGSFormat As Boolean
    ''' <summary>
    ''' Open creates the reader, which ReadZeile and EOF consume; Create opens the writer; Close
    ''' closes both and sets them to Nothing.
    ''' </summary>
    Private m_fs As System.IO.StreamReader
    Private m_fs_Writer As System.IO.StreamWriter
    Private intTECount As Byte
    ''' <summary>
    ''' These record instances are reused for every line: ReadZeile overwrites their properties in
    ''' place, and callers read the parsed values from these public fields after each call.
    ''' </summary>
    Public m_Satz_V As New Satz_V
    Public m_SatzErweitert_V As New Satz_Erweitert_V
    Public m_Satz_A As New Satz_A
    Public m_Satz_Erweiter_A As New Satz_Erweitert_A

    Public Property ErweitertesUGSFormat As Boolean
        Get
            Return m_ErweitertesUGSFormat
        End Get
        Set(value As Boolean)
            m_ErweitertesUGSFormat = value
        End Set
    End Property


    ''' <summary>
    ''' Writes one A record for each ArtikelUGS row of the current ProgID, in Sortierung order, into
    ''' m_fs_Writer, so Create must already have opened the writer and written the V record. The
    ''' extended layout also carries MengenEinheit, HerstellerNr and the article text. HKZ is filled
    ''' only when MitHkzAusgabe is set; otherwise its four-character field is blank. Errors appear
    ''' in a message box and are not rethrown, so records written before a failure stay in the
    ''' writer.
    ''' </summary>
    Sub UgsSchreiben(Optional ByVal ProgressBar As ProgressBar = Nothing, Optional ByVal MitHkzAusgabe As Boolean = False)
        Dim Table As DataTable
        Try
            Table = SqlConnector.GetData("SELECT * FROM ArtikelUGS WHERE ProgID='" & m_ProgID & "' Order By Sortierung")
            If Table.Rows.Count > 0 Then
                If ProgressBar IsNot Nothing Then
                    ProgressBar.Visible = True
                    ProgressBar.Maximum = Table.Rows.Count
                    ProgressBar.Step = 1
                End If
                For Each Row As DataRow In Table.Rows
                    If ErweitertesUGSFormat Then
                        If MitHkzAusgabe Then
                            m_Satz_Erweiter_A.HKZ = UtilString.NZ(Row("HKZ"))
                        Else
                            m_Satz_Erweiter_A.HKZ = ""
                        End If
                        ' A null BestellNr is written as "0". A null Menge becomes the string "0"
                        ' before conversion, giving quantity zero, which MengeZumSchreiben renders
                        ' as eight zeros.
                        m_Satz_Erweiter_A.ArtikelNummer = UtilString.NZ(Row("BestellNr"), "0")
                        m_Satz_Erweiter_A.Menge = UtilDouble.NZ(UtilString.NZ(Row("Menge"), "0"))
                        m_Satz_Erweiter_A.MengenEinheit = UtilString.NZ(Row("MengenEinheit"))
                        m_Satz_Erweiter_A.HerstellerNr = UtilString.NZ(Row("HerstellerNr"))
                        ' Text1 and Text2 are joined without a separator; the extended record pads
                        ' the result to 80 characters, the width that
                        ' WerteAusUGSInArtikelUGSEintragen splits back into two 40-character
                        ' halves.
                        m_Satz_Erweiter_A.ArtikelText = UtilString.NZ(Row("Text1")) & UtilString.NZ(Row("Text2"))
                        m_Satz_Erweiter_A.VKz = ""
                        m_Satz_Erweiter_A.Schreiben(m_fs_Writer)
                    Else
                        If MitHkzAusgabe Then
                            m_Satz_A.HKZ = UtilString.NZ(Row("HKZ"))
                        Else
                            m_Satz_A.HKZ = ""
                        End If
                        m_Satz_A.ArtikelNummer = UtilString.NZ(Row("BestellNr"), "0")
                        m_Satz_A.Menge = UtilDouble.NZ(UtilString.NZ(Row("Menge"), "0"))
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
    ''' Prepares a file for writing. It asks for a folder when Pfad is empty and ensures a trailing
    ''' backslash. If DatenHandling_Tools.SchonDaUndWeiter agrees for the target, it opens
    ''' m_fs_Writer in overwrite mode and writes the V header in the current layout. The result is
    ''' True whenever no exception occurs, including when SchonDaUndWeiter returned False, so a True
    ''' result does not by itself mean the writer exists.
    ''' </summary>
    Function Create() As Boolean
        Try
            Dim V As New DatenHandling_Tools
            If IsStringLeer(Pfad) Then
                UGS_PfadFestlegen()
            End If
            ' Example: Pfad "Export" becomes "Export\" before DateiName is appended.
            If UtilString.Right(Pfad, 1) <> "\" Then
                Pfad &= "\"
            End If
            Dim lcFilename As String = Pfad & DateiName
            If V.SchonDaUndWeiter(lcFilename) Then
                Dim WIN1252 As System.Text.Encoding = System.Text.Encoding.GetEncoding(850)
                ' The writer is created without an encoding argument, so .NET's default UTF-8
                ' applies, whereas Open and ErweitertChecken read with code page 1252.
                m_fs_Writer = New System.IO.StreamWriter(lcFilename, False)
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
    ''' Cancelling the dialog leaves Pfad unchanged.
    ''' </summary>
    Private Sub UGS_PfadFestlegen()
        Dim dlg As New FolderBrowserDialog
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Pfad = dlg.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an existing file. On cancel DateiName stays as it was, so Open then finds
    ''' it empty and returns False.
    ''' </summary>
    Private Sub UGS_Datei_Suchen()
        Dim dlg As New OpenFileDialog
        With dlg
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = "*.UGS"
            .Filter = "UGS Dateien (*.UGS)|*.ugs|All files (*.*)|*.*"
            Dim result As DialogResult = .ShowDialog()
            If result = Windows.Forms.DialogResult.Cancel Then
            Else
                DateiName = .FileName
            End If
        End With
    End Sub


    ''' <summary>
    ''' Valid only after Open has created m_fs; after Close, m_fs is Nothing and this call throws.
    ''' </summary>
    Public Function EOF() As Boolean
        Return m_fs.EndOfStream
    End Function



    ''' <summary>
    ''' Reads the next line and parses it into the matching reusable record: lines beginning with V
    ''' go to the V record, all others to the A record, each in the layout chosen by
    ''' m_ErweitertesUGSFormat. Returns Object True after parsing a line, and False at end of stream
    ''' or on an exception; callers test it directly in If, relying on implicit Boolean conversion.
    ''' Only the record matching the line's type is overwritten, so the other keeps the values from
    ''' the last line of its type.
    ''' </summary>
    Public Function ReadZeile() As Object
        Dim sZeile As String = ""
        Dim Ergebnis As Object = True
        Try
            If Not m_fs.EndOfStream Then
                sZeile = m_fs.ReadLine
                ' StartsWith is a .NET method unaffected by Option Compare Text, so this test is
                ' case-sensitive: a line starting with a lowercase v is parsed as an A record.
                If sZeile.StartsWith("V") Then
                    If m_ErweitertesUGSFormat Then
                        m_SatzErweitert_V.Lesen(sZeile)
                    Else
                        m_Satz_V.Lesen(sZeile)
                    End If
                Else 'A-Satz
                    If m_ErweitertesUGSFormat Then

                        m_Satz_Erweiter_A.Lesen(sZeile)
                    Else
                        m_Satz_A.Lesen(sZeile)

                    End If
                End If
            Else
                Ergebnis = False
            End If
        Catch ex As Exception
            Ergebnis = False
            MsgBox(ex.ToString)
        End Try
        Return Ergebnis
    End Function

#End Region


    ''' <summary>
    ''' Writes the values of the current A record into ArtikelUGS. It finds the highest ID with that
    ''' BestellNr for the current ProgID and updates that row. When the lookup yields no ID, it
    ''' tells the user the article is not in the article master and inserts a new row instead.
    ''' UGSTabelleFuellen calls it right after Suche.Artikel_UGSTabelleFüllen.
    ''' </summary>
    Private Sub WerteAusUGSInArtikelUGSEintragen()
        Dim sArtikelNr As String
        If m_ErweitertesUGSFormat Then
            sArtikelNr = m_Satz_Erweiter_A.ArtikelNummer
        Else
            sArtikelNr = m_Satz_A.ArtikelNummer
        End If
        ' Single quotes in the article number are doubled for the SQL literal, so O'1 becomes
        ' O''1. DMax picks the highest ID when several rows share the number.
        Dim ArtikelUGS_ID As Long = UtilInt.NZ(SqlConnector.DMax("ID", "ArtikelUGS", "BestellNr='" & Replace(sArtikelNr, "'", "''") & "' AND ProgID='" & m_ProgID & "'"))
        If Not UtilInt.NumLeer(ArtikelUGS_ID) Then
            If m_ErweitertesUGSFormat Then
                Dim U As New Basis.Datenbank.SqlShortUpdate("ArtikelUGS", "ProgID='" & m_ProgID & "' AND ArtikelUGS_ID=" & ArtikelUGS_ID)
                ' In the extended record a zero quantity is stored as 1; the standard branch below
                ' stores the quantity as read, zero included.
                If UtilDouble.NZ(m_Satz_Erweiter_A.Menge) <> 0 Then
                    U.AddFeldWithValue("Menge", m_Satz_Erweiter_A.Menge)
                Else
                    U.AddFeldWithValue("Menge", 1)
                End If
                If IsStringLeer(m_Satz_Erweiter_A.MengenEinheit) = False Then
                    U.AddFeldWithValue("MengenEinheit", m_Satz_Erweiter_A.MengenEinheit)
                End If
                If IsStringLeer(m_Satz_Erweiter_A.HerstellerNr) = False Then
                    U.AddFeldWithValue("HerstellerNr", m_Satz_Erweiter_A.HerstellerNr)
                End If
                ' Padding with 80 spaces keeps both Substring calls in range. Example: a
                ' 50-character text gives Text1 = its first 40 characters and Text2 = the
                ' remaining 10 plus 30 spaces. Characters beyond 80 are dropped, and an all-blank
                ' half leaves its column unchanged.
                Dim ArtikelText80 As String = m_Satz_Erweiter_A.ArtikelText & Space(80)
                If IsStringLeer(ArtikelText80.Substring(0, 40)) = False Then
                    U.AddFeldWithValue("Text1", ArtikelText80.Substring(0, 40))
                End If
                If IsStringLeer(ArtikelText80.Substring(40, 40)) = False Then
                    U.AddFeldWithValue("Text2", ArtikelText80.Substring(40, 40))
                End If
                U.Execute()
            Else
                ' Standard records carry only a quantity, so only Menge is updated.
                Dim U As New Basis.Datenbank.SqlShortUpdate("ArtikelUGS", "ProgID='" & m_ProgID & "' AND ID=" & ArtikelUGS_ID)
                U.AddFeldWithValue("Menge", m_Satz_A.Menge)
                U.Execute()
            End If
        Else
            If m_ErweitertesUGSFormat Then
                ' After the warning the row is inserted anyway with the record's values, using the
                ' same defaults as the update branch: zero quantity becomes 1 and blank fields are
                ' omitted.
                Basis.Forms.EvrovanMsgBox.Show("Der Artikel:" & m_Satz_Erweiter_A.ArtikelNummer & " konnte im Artikelstamm nicht gefunden werden", Basis.Forms.EvrovanMsgBoxStyle.PictureCritical)
                Dim i As New Basis.Datenbank.SqlShortInsert("ArtikelUGS")
                i.AddFeldWithValue("ProgID", m_ProgID)
                i.AddFeldWithValue("BestellNr", m_Satz_Erweiter_A.ArtikelNummer)
                If UtilDouble.NZ(m_Satz_Erweiter_A.Menge) <> 0 Then
                    i.AddFeldWithValue("Menge", m_Satz_Erweiter_A.Menge)
                Else
                    i.AddFeldWithValue("Menge", 1)
                End If
                If IsStringLeer(m_Satz_Erweiter_A.MengenEinheit) = False Then
                    i.AddFeldWithValue("MengenEinheit", m_Satz_Erweiter_A.MengenEinheit)
                End If
                If IsStringLeer(m_Satz_Erweiter_A.HerstellerNr) = False Then
                    i.AddFeldWithValue("HerstellerNr", m_Satz_Erweiter_A.HerstellerNr)
                End If
                Dim ArtikelText80 As String = m_Satz_Erweiter_A.ArtikelText & Space(80)
                If IsStringLeer(ArtikelText80.Substring(0, 40)) = False Then
                    i.AddFeldWithValue("Text1", ArtikelText80.Substring(0, 40))
                End If
                If IsStringLeer(ArtikelText80.Substring(40, 40)) = False Then
                    i.AddFeldWithValue("Text2", ArtikelText80.Substring(40, 40))
                End If
                i.Execute()
            Else
                Basis.Forms.EvrovanMsgBox.Show("Der Artikel:" & m_Satz_A.ArtikelNummer & " konnte im Artikelstamm nicht gefunden werden", Basis.Forms.EvrovanMsgBoxStyle.PictureCritical)
                Dim i As New Basis.Datenbank.SqlShortInsert("ArtikelUGS")
                i.AddFeldWithValue("ProgID", m_ProgID)
                i.AddFeldWithValue("BestellNr", m_Satz_A.ArtikelNummer)
                i.AddFeldWithValue("Menge", m_Satz_A.Menge)
                i.Execute()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the current A record cannot be tied to one dealer: its HKZ is blank, no
    ''' Händler row has that HKZ as Nummer, or no Artikel row has both that HKZ and that BestellNr.
    ''' UGSTabelleFuellen then searches across all dealers instead of just one.
    ''' </summary>
    Private Function HKZoderArtikel_NichtVorhanden() As Boolean
        Dim sArtikelNr As String
        Dim sHKZ As String
        If m_ErweitertesUGSFormat Then
            sHKZ = UtilString.NZ(m_Satz_Erweiter_A.HKZ)
            sArtikelNr = UtilString.NZ(m_Satz_Erweiter_A.ArtikelNummer)
        Else
            sHKZ = UtilString.NZ(m_Satz_A.HKZ)
            sArtikelNr = UtilString.NZ(m_Satz_A.ArtikelNummer)
        End If

        If IsStringLeer(sHKZ) Then
            Return True 'Wenn kein HKZ vorhanden ist, dann darauf eingehen (als ob die Zuordnung nicht vorhanden wäre)
        End If

        ' OrElse skips the Artikel lookup once the dealer lookup has already come back empty; both
        ' values are quote-escaped.
        Dim Zuordnung_Fehlt As Boolean = IsStringLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & Replace(sHKZ, "'", "''") & "'")) _
            OrElse IsStringLeer(SqlConnector.DLookUp("Bestellnr", "Artikel", "HKZ='" & Replace(sHKZ, "'", "''") & "' AND BestellNr='" & Replace(sArtikelNr, "'", "''") & "'"))
        If Zuordnung_Fehlt Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Imports a UGS file into ArtikelUGS. It opens the file and reads the first line, both of
    ''' which must succeed, then clears ArtikelUGS through ArtikelSuche. For each later A record
    ''' with KZ A and a non-blank article number, it runs an exact search by order number, limited
    ''' to one hit, and transfers the record's values. Returns False if opening, the first read or a
    ''' later read fails, or on an exception. The reader stays open, so the caller must call Close.
    ''' </summary>
    Function UGSTabelleFuellen() As Boolean
        Dim ErgOK As Boolean = True
        Dim Suche As New ArtikelSuche
        Try
            If (Open()) AndAlso (ReadZeile()) Then
                ' The table is cleared only after the file opened and its first line was read, so
                ' a failed open leaves the existing rows in place.
                ArtikelUGS_Löschen()
                Suche.MaxAnzahlArtikel = 1
                Suche.UnscharfeSuche = False
                Suche.GefundeneZumUebernehmenMarkieren = True
                While Not EOF() 'UGS Schleife
                    If ReadZeile() Then
                        If m_ErweitertesUGSFormat Then
                            ' Option Compare Text makes the KZ comparison ignore case. Records
                            ' with another KZ or a blank number are skipped without a search.
                            If (m_Satz_Erweiter_A.KZ <> "A") Or (IsStringLeer(m_Satz_Erweiter_A.ArtikelNummer)) Then 'Eventuelle Sonder-A'S überspringen
                                Continue While
                            Else
                                If HKZoderArtikel_NichtVorhanden() Then
                                    ' With AlleHändler set and an empty HKZ, the search covers
                                    ' every dealer.
                                    Suche.AlleHändler = True : Suche.HKZ = ""
                                Else
                                    Suche.AlleHändler = False
                                    Suche.HKZ = UtilString.NZ(m_Satz_Erweiter_A.HKZ)
                                End If
                                ' The search term is the article number with a BN= prefix, so
                                ' article 4711 gives BN=4711.
                                Suche.SuchBegriff = "BN=" & UtilString.NZ(m_Satz_Erweiter_A.ArtikelNummer)
                            End If
                        Else
                            If (m_Satz_A.KZ <> "A") Or (IsStringLeer(m_Satz_A.ArtikelNummer)) Then 'Eventuelle Sonder-A'S überspringen
                                Continue While
                            Else
                                If HKZoderArtikel_NichtVorhanden() Then
                                    Suche.AlleHändler = True : Suche.HKZ = ""
                                Else
                                    Suche.AlleHändler = False
                                    Suche.HKZ = UtilString.NZ(m_Satz_A.HKZ)
                                End If
                                Suche.SuchBegriff = "BN=" & UtilString.NZ(m_Satz_A.ArtikelNummer)
                            End If
                        End If
                        ' Order matters here: the search runs first, then the record's quantity
                        ' and texts are written to the ArtikelUGS row found by BestellNr.
                        Suche.Artikel_UGSTabelleFüllen()
                        WerteAusUGSInArtikelUGSEintragen()
                    Else
                        ErgOK = False
                        Exit While
                    End If
                End While
            Else
                ErgOK = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ErgOK = False
        End Try
        Return ErgOK
    End Function
    ''' <summary>
    ''' Decides the layout from the file's second line, the first after the header. A standard A
    ''' record is 35 characters wide, so a line longer than 80 with non-blank content at zero-based
    ''' positions 42 to 121 marks the extended format. The flag is reset to False first, so any
    ''' failure leaves the standard layout. Substring(42, 80) needs 122 characters: a line of 81 to
    ''' 121 characters throws, and a one-line file makes ReadLine return Nothing. Both cases end in
    ''' the message box with the flag False.
    ''' </summary>
    Sub ErweitertChecken()
        m_ErweitertesUGSFormat = False
        Try
            Dim Reader As New System.IO.StreamReader(DateiName, System.Text.Encoding.GetEncoding(1252))
            Try
                If Not Reader.EndOfStream Then
                    Dim Zeile As String = Reader.ReadLine
                    Zeile = Space(201)
                    Zeile = Reader.ReadLine
                    If Zeile.Length > 80 AndAlso (IsStringLeer(Zeile.Substring(42, 80)) = False) Then
                        m_ErweitertesUGSFormat = True
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                Reader.Close()
            End Try
            Reader.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file named by DateiName for reading, and asks the user for one when it is empty.
    ''' ErweitertChecken runs before m_fs is created, so ReadZeile parses in the detected layout
    ''' from the first line on. Returns True only when the file has at least one line; an empty file
    ''' returns False with m_fs still assigned, which Close releases.
    ''' </summary>
    Function Open() As Boolean
        Try
            If IsStringLeer(DateiName) Then
                UGS_Datei_Suchen()
            End If
            If Not IsStringLeer(DateiName) Then
                ErweitertChecken()
                m_fs = New System.IO.StreamReader(DateiName, System.Text.Encoding.GetEncoding(1252))

                If Not m_fs.EndOfStream Then
                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each stream is closed and set to Nothing, so a second call does nothing, and EOF throws
    ''' afterwards.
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

    Public Sub ArtikelUGS_Löschen()
        Dim Suche As New ArtikelSuche
        Suche.ArtikelUGSLöschen(True)
    End Sub
    ''' <summary>
    ''' Called from the constructor: fixes the ProgID and clears the free fields. Frei and Frei2 are
    ''' written one character wide, so an empty string still produces one space. The Satz_A
    ''' constructor's single space is replaced by an empty string here, and both give the same
    ''' output.
    ''' </summary>
    Private Sub Init()
        m_ProgID = SharedFunktionen.GetProgId
        ArtikelUGSTabelleFuellen = False
        m_SatzErweitert_V.Frei = ""
        m_SatzErweitert_V.Frei2 = ""
        m_Satz_V.Frei = "" : m_Satz_V.Frei2 = ""
        m_Satz_Erweiter_A.Frei = "" : m_Satz_Erweiter_A.Frei2 = ""
        m_Satz_A.Frei = ""
    End Sub
    Sub New()
        Init()
    End Sub
#End Region


    ''' <summary>
    ''' Standard 35-character A record, with zero-based columns KZ 0, Frei 1, HKZ 2-5, ArtikelNummer
    ''' 6-22, quantity 23-30 and VKz 31-34. The alignment formats pad short values but do not cut
    ''' long ones, so an HKZ longer than 4 or a number longer than 17 characters shifts every later
    ''' column.
    ''' </summary>
    Public Class Satz_A
        Sub New()
            Me.Frei = " "
        End Sub
        Public Property KZ As String
        Public Property Frei As String
        Public Property HKZ As String
        Public Property ArtikelNummer As String
        Public Property Menge As Double

        ''' <summary>
        ''' Gives an eight-character quantity in thousandths: the value passes through UtilInt.NZ,
        ''' is multiplied by 1000, and gets a sign or 0 in front plus zero fill. Example: 5 gives
        ''' 5000, three fill zeros and 00005000. -5 gives -5000, five characters, two fill zeros and
        ''' -00-5000. Zero gives eight zeros. If the scaled value's text is longer than seven
        ''' characters, the fill count goes negative and New String throws.
        ''' </summary>
        Public ReadOnly Property MengeZumSchreiben As Object
            Get
                Dim MengenInt As Integer
                Dim Vorzeichen As String
                Dim Vornullen As String
                If UtilDouble.NZ(Menge) <> 0 Then
                    MengenInt = UtilInt.NZ(Menge) * 1000
                    If MengenInt < 0 Then
                        Vorzeichen = "-"
                    Else
                        Vorzeichen = "0"
                    End If
                    Vornullen = New String("0"c, 7 - Len(MengenInt.ToString))
                    Return (Vorzeichen & Vornullen & Format(MengenInt, "00"))
                Else
                    Dim dummy As String = New String("0"c, 8)
                    Return dummy
                End If

            End Get
        End Property
        Public Property VKz As String

        ''' <summary>
        ''' Forces KZ to A and writes each field at its fixed width; an empty VKz, as set by
        ''' UgsSchreiben, becomes four spaces.
        ''' </summary>
        Public Overridable Sub Schreiben(m_fs As System.IO.StreamWriter)
            Dim Zeile As String
            Dim strSpace As String = "0"
            KZ = "A"

            Zeile = _
                       String.Format("{0,-1:G}", KZ) _
                        & String.Format("{0,-1:G}", Frei) _
                        & String.Format("{0,-4:G}", HKZ) _
                        & String.Format("{0,-17:G}", ArtikelNummer) _
                        & MengeZumSchreiben _
                        & String.Format("{0,-4:G}", VKz)


            m_fs.WriteLine(Zeile)
        End Sub

        ''' <summary>
        ''' Appending 36 spaces keeps every Substring up to position 34 in range for short lines.
        ''' Any minus in the quantity field is replaced by zero, so -00-5000 parses as 5000; the
        ''' value is divided by 1000 when UtilDouble.IsDouble accepts it, then negated. A field that
        ''' does not parse leaves Menge at 0, since TryParse zeroes its output on failure. Frei is
        ''' not read back.
        ''' </summary>
        Public Overridable Sub Lesen(Zeile As String)
            Try
                Zeile = Zeile & Space(36)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                HKZ = Trim(UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(UtilString.NZ(Zeile.Substring(6, 17)))
                If InStr(1, Zeile.Substring(23, 8), "-") <> 0 Then
                    Dim dummy As String = Zeile.Substring(23, 8).Replace("-", "0")
                    Double.TryParse(UtilString.NZ(dummy), Menge)
                    If UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000
                    Menge = Menge * -1
                Else
                    Double.TryParse(UtilString.NZ(Zeile.Substring(23, 8)), Menge)
                    If UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000
                End If

                VKz = Trim(UtilString.NZ(Zeile.Substring(31, 4)))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

    End Class


    ''' <summary>
    ''' Extended 201-character A record: the 35 standard columns, then Frei2 at 35, MengenEinheit
    ''' 36-39, Kennung 40, HerstellerNr 41-120 and ArtikelText 121-200. As in the base, over-long
    ''' values shift later columns.
    ''' </summary>
    Public Class Satz_Erweitert_A
        Inherits UGS.Satz_A

        Property Frei2 As String
        Public Property MengenEinheit As String
        Public Property Kennung As String
        Public Property HerstellerNr As String
        Public Property ArtikelText As String
        Public Overrides Sub Schreiben(m_fs As System.IO.StreamWriter)
            Dim Zeile As String
            Dim strSpace As String = "0"
            KZ = "A"

            Zeile = String.Format("{0,-1:G}", KZ) _
                            & String.Format("{0,-1:G}", Frei) _
                            & String.Format("{0,-4:G}", HKZ) _
                            & String.Format("{0,-17:G}", ArtikelNummer) _
                            & MengeZumSchreiben _
                            & String.Format("{0,-4:G}", VKz) _
                            & String.Format("{0,-1:G}", Frei2) _
                            & String.Format("{0,-4:G}", MengenEinheit) _
                            & String.Format("{0,-1:G}", Kennung) _
                            & String.Format("{0,-80:G}", HerstellerNr) _
                            & String.Format("{0,-80:G}", ArtikelText)
            m_fs.WriteLine(Zeile)
        End Sub

        ''' <summary>
        ''' Padding by 202 spaces keeps Substring(121, 80) in range for short lines. Frei2 is not
        ''' read back. MengenEinheit and Kennung keep their spaces, while the other text fields are
        ''' trimmed.
        ''' </summary>
        Public Overrides Sub Lesen(Zeile As String)
            Try
                Zeile = Zeile & Space(202)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                HKZ = Trim(UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(UtilString.NZ(Zeile.Substring(6, 17)))
                If InStr(1, Zeile.Substring(23, 8), "-") <> 0 Then
                    Dim dummy As String = Zeile.Substring(23, 8).Replace("-", "0")
                    Double.TryParse(UtilString.NZ(dummy), Menge)
                    If UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000
                    Menge = Menge * -1
                Else
                    Double.TryParse(UtilString.NZ(Zeile.Substring(23, 8)), Menge)
                    If UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000
                End If
                VKz = Trim(UtilString.NZ(Zeile.Substring(31, 4)))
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
    ''' Standard V header record of 103 characters: KZ 0, Frei 1, date as YYMMDD at 2-7, Kommentar1
    ''' 8-47, Kommentar2 48-87 and Frei2 88-102.
    ''' </summary>
    Public Class Satz_V
        Public Property KZ As String
        Public Property Frei As String
        Public Property Datum As Date
        Public ReadOnly Property DatumZumSchreiben() As String
            Get
                Dim Zeile As String
                ' Adding 100 and keeping the last two digits zero-pads, so day 7 gives 107 and
                ' then 07; the year keeps only its last two digits.
                Dim Tag As String = UtilString.Right(CStr(100 + Datum.Day), 2)
                Dim Monat As String = UtilString.Right(CStr(100 + Datum.Month), 2)
                Dim Jahr As String = UtilString.Right(CStr(Datum.Year), 2)
                Zeile = String.Format("{0,-2:G}", Jahr) & String.Format("{0,-2:G}", Monat) & String.Format("{0,-2:G}", Tag) 'JJMMTT
                Return Zeile
            End Get
        End Property
        Public Property Kommentar1 As String
        Public Property Kommentar2 As String
        Public Overridable Property Frei2 As String
        Public Overridable Sub Schreiben(m_fs As System.IO.StreamWriter)
            Dim Zeile As String
            KZ = "V"

            Zeile = String.Format("{0,-1:G}", KZ) _
                        & String.Format("{0,-1:G}", Frei) _
                        & DatumZumSchreiben _
                        & String.Format("{0,-40:G}", Kommentar1) _
                        & String.Format("{0,-40:G}", Kommentar2) _
                        & String.Format("{0,-15:G}", Frei2)
            m_fs.WriteLine(Zeile)
        End Sub

        ''' <summary>
        ''' Rebuilds the YYMMDD field as DD.MM.YY and lets Date.TryParse interpret it with the
        ''' current culture; on failure Datum becomes Date.MinValue. Padding by 90 spaces keeps the
        ''' comment substrings in range. Frei and Frei2 are not read back.
        ''' </summary>
        Public Overridable Sub Lesen(Zeile As String)
            Try
                Zeile = Zeile & Space(90)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                Date.TryParse(UtilString.NZ(Zeile.Substring(6, 2)) & "." & UtilString.NZ(Zeile.Substring(4, 2)) & "." & UtilString.NZ(Zeile.Substring(2, 2)), Datum)
                Kommentar1 = Trim(UtilString.NZ(Zeile.Substring(8, 40)))
                Kommentar2 = Trim(UtilString.NZ(Zeile.Substring(48, 40)))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
    End Class


    ''' <summary>
    ''' Extended V record: after the 88 standard characters it writes LohnMinuten in 6,
    ''' Pauschalpreis in 9, Frei2 in 1, an eight-digit date at 104-111 and Uhrzeit in 6. That makes
    ''' 118 characters when no value overflows its width. The numbers use ToString, so their text
    ''' follows the current culture.
    ''' </summary>
    Public Class Satz_Erweitert_V
        Inherits UGS.Satz_V
        ''' <summary>
        ''' Numeric fields start at 0, so an unfilled record writes 0 in those columns.
        ''' </summary>
        Sub New()
            Me.LohnMinuten = 0 : Me.Pauschalpreis = 0 : Me.Frei2 = ""
        End Sub
        Public Overrides Sub Schreiben(m_fs As System.IO.StreamWriter)
            Dim Zeile As String
            KZ = "V"

            Zeile = String.Format("{0,-1:G}", KZ) _
                        & String.Format("{0,-1:G}", Frei) _
                        & DatumZumSchreiben _
                        & String.Format("{0,-40:G}", Kommentar1) _
                        & String.Format("{0,-40:G}", Kommentar2) _
                        & String.Format("{0,-6:G}", LohnMinuten.ToString) _
                        & String.Format("{0,-9:G}", Pauschalpreis.ToString) _
                        & String.Format("{0,-1:G}", Frei2) _
                        & Datum_8_ZumSchreiben _
                        & String.Format("{0,-6:G}", Uhrzeit)

            m_fs.WriteLine(Zeile)
        End Sub
        ''' <summary>
        ''' Padding by 120 spaces keeps reads up to position 117 in range. LohnMinuten and
        ''' Pauschalpreis are parsed as numbers and become 0 when their field does not parse.
        ''' Datum_8 is copied from the six-digit date instead of being read from the line, and
        ''' Uhrzeit is taken from position 111.
        ''' </summary>
        Public Overrides Sub Lesen(Zeile As String)
            Try
                Zeile = Zeile & Space(120)
                KZ = UtilString.NZ(Zeile.Substring(0, 1))
                Date.TryParse(UtilString.NZ(Zeile.Substring(6, 2)) & "." & UtilString.NZ(Zeile.Substring(4, 2)) & "." & UtilString.NZ(Zeile.Substring(2, 2)), Datum)
                Kommentar1 = Trim(UtilString.NZ(Zeile.Substring(8, 40)))
                Kommentar2 = Trim(UtilString.NZ(Zeile.Substring(48, 40)))
                'Sonderbehandlung LohnMinuten number und nicht string
                Double.TryParse(UtilString.NZ(Zeile.Substring(88, 6)), LohnMinuten)
                'Sonderbehandlung Pauschalpreis number und nicht string
                Double.TryParse(Zeile.Substring(94, 9), Pauschalpreis)
                Datum_8 = Datum
                Uhrzeit = Trim(Zeile.Substring(111, 6))
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
        Property LohnMinuten As Double
        Property Pauschalpreis As Double
        Public Overrides Property Frei2 As String
        Property Datum_8 As Date
        ''' <summary>
        ''' Formats Datum, not Datum_8, as YYYYMMDD with the full four-digit year; month and day use
        ''' the same add-100 padding as DatumZumSchreiben.
        ''' </summary>
        ReadOnly Property Datum_8_ZumSchreiben() As String
            Get
                Dim Zeile As String
                Dim Tag As String = UtilString.Right(CStr(100 + Datum.Day), 2)
                Dim Monat As String = UtilString.Right(CStr(100 + Datum.Month), 2)
                Dim Jahr As String = UtilString.Right(CStr(Datum.Year), 4)
                Zeile = String.Format("{0,-4:G}", Jahr) _
                    & String.Format("{0,-2:G}", Monat) _
                    & String.Format("{0,-2:G}", Tag) 'JJJJMMTT
                Return Zeile
            End Get

        End Property
        Property Uhrzeit As String
    End Class


End Class
